' Stand-in for the Windows host the sensors read (Mono lacks or leaves unimplemented):
'   System.ServiceProcess.ServiceController            the host's services
'   System.Diagnostics.Eventing.Reader                  EventLogQuery, EventLogReader, EventRecord (event logs)
'   System.Management.Automation(.Runspaces)            Windows PowerShell: RunspaceFactory, Runspace, Pipeline, PSObject
' The host is the folder named by the environment variable LORRITRA_HOST. Its files are plain text, one entry a
' line, fields separated by "|"; empty lines and lines starting with "#" are skipped; a missing file has no entries.
'   services   name|display name|state           state is a ServiceControllerStatus name (Running, Stopped, Paused, ...)
'              name|display name|lock file|data folder|service exe
'                                                 a service run here under mono-service: Running while its lock file
'                                                 names a live process, else Stopped; Start runs
'                                                 "mono-service -d:<data folder> -l:<lock file> <service exe>",
'                                                 Stop sends SIGTERM to the pid in the lock file.
'                                                 Relative paths are taken from the host folder.
'   disks      model|serial number|status         answers wmic diskdrive get model / serialnumber / status
'   dhcp       one line: the free addresses       answers Get-DhcpServerv4Statistics (no file: no DHCP server cmdlets)
'   sessions   user|session name|id|state|idle time|logon time     answers quser; ">user" marks the current session
' The event logs are Mono's local event log store (MONO_EVENTLOG_TYPE=local:<folder>), written with
' System.Diagnostics.EventLog.WriteEntry. A query by .evtx file path reads the log named like the file ("%4" is "/").
' The runspace runs the scripts the code gives it (variables, "|" pipelines, echo) and knows only the commands the
' code runs; any other command throws, as PowerShell does for an unknown term.
Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Text.RegularExpressions

Namespace Global.WindowsHost
    Friend Module HostFolder
        Friend Function FullPath(name As String) As String
            Return Path.Combine(Environment.GetEnvironmentVariable("LORRITRA_HOST"), name)
        End Function

        Friend Function Entries(file As String) As List(Of String())
            Dim list As New List(Of String())
            If Not IO.File.Exists(FullPath(file)) Then Return list
            For Each line In IO.File.ReadAllLines(FullPath(file))
                If line.Trim <> "" AndAlso Not line.StartsWith("#") Then list.Add(Array.ConvertAll(line.Split("|"c), Function(f) f.Trim))
            Next
            Return list
        End Function

        ''' <summary>The host's event logs, oldest entry first, as Mono's event log store holds them.</summary>
        Friend Function ReadLog(logName As String) As List(Of Global.System.Diagnostics.Eventing.Reader.EventRecord)
            Dim list As New List(Of Global.System.Diagnostics.Eventing.Reader.EventRecord)
            For Each entry As EventLogEntry In New EventLog(logName).Entries
                list.Add(New Global.System.Diagnostics.Eventing.Reader.EventRecord(entry, logName))
            Next
            Return list
        End Function

        Friend Function LogNames() As List(Of String)
            Dim names = EventLog.GetEventLogs().Select(Function(l) l.Log).ToList
            names.Sort(StringComparer.OrdinalIgnoreCase)
            Return names
        End Function
    End Module
End Namespace

Namespace Global.System.ServiceProcess
    Public Class ServiceController : Inherits ComponentModel.Component
        Public ReadOnly Property ServiceName As String

        Public Sub New(name As String)
            ServiceName = name
        End Sub

        Public Shared Function GetServices() As ServiceController()
            Return WindowsHost.Entries("services").Select(Function(f) New ServiceController(f(0))).ToArray
        End Function

        Public Shared Function GetServices(machineName As String) As ServiceController()
            Return GetServices()
        End Function

        ''' <summary>The host's line of this service; Windows throws the same for a service not installed.</summary>
        Private Function Entry() As String()
            For Each f In WindowsHost.Entries("services")
                If String.Equals(f(0), ServiceName, StringComparison.OrdinalIgnoreCase) Then Return f
            Next
            Throw New InvalidOperationException("Service " & ServiceName & " was not found on computer '.'.")
        End Function

        Public ReadOnly Property DisplayName As String
            Get
                Return Entry()(1)
            End Get
        End Property

        Public ReadOnly Property Status As ServiceControllerStatus
            Get
                Dim f = Entry()
                If f.Length = 3 Then Return [Enum].Parse(GetType(ServiceControllerStatus), f(2), True)
                Dim lockFile = WindowsHost.FullPath(f(2))
                If Not File.Exists(lockFile) Then Return ServiceControllerStatus.Stopped
                Try
                    If Process.GetProcessById(CInt(File.ReadAllText(lockFile).Trim)).HasExited Then Return ServiceControllerStatus.Stopped
                    Return ServiceControllerStatus.Running
                Catch ex As Exception
                    Return ServiceControllerStatus.Stopped
                End Try
            End Get
        End Property

        Public Sub Start()
            Dim f = Entry()
            If f.Length = 3 Then Throw New InvalidOperationException("Cannot start service " & ServiceName & " on computer '.'.")
            Dim info As New ProcessStartInfo("mono-service", "-d:""" & WindowsHost.FullPath(f(3)) & """ -l:""" & WindowsHost.FullPath(f(2)) & """ """ & WindowsHost.FullPath(f(4)) & """")
            info.UseShellExecute = False
            Process.Start(info).WaitForExit()
        End Sub

        ''' <summary>Ends a mono-service service the way mono-service is stopped: SIGTERM to the pid in its lock file.</summary>
        Public Sub [Stop]()
            Dim f = Entry()
            If f.Length = 3 Then Throw New InvalidOperationException("Cannot stop service " & ServiceName & " on computer '.'.")
            Dim info As New ProcessStartInfo("kill", File.ReadAllText(WindowsHost.FullPath(f(2))).Trim)
            info.UseShellExecute = False
            Process.Start(info).WaitForExit()
        End Sub
    End Class
End Namespace

Namespace Global.System.Diagnostics.Eventing.Reader
    Public Enum PathType
        LogName = 1
        FilePath = 2
    End Enum

    Public Class EventLogQuery
        Friend ReadOnly Path As String
        Friend ReadOnly Type As PathType
        Public Property ReverseDirection As Boolean

        Public Sub New(path As String, pathType As PathType)
            Me.Path = path
            Type = pathType
        End Sub
    End Class

    Public Class EventLogNotFoundException
        Inherits Exception

        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class EventLogReader : Implements IDisposable
        Private ReadOnly Records As List(Of EventRecord)
        Private Position As Integer

        Public Sub New(eventQuery As EventLogQuery)
            Dim logName = eventQuery.Path
            If eventQuery.Type = PathType.FilePath Then logName = Regex.Replace(logName.Split("\"c, "/"c).Last, "\.evtx$", "", RegexOptions.IgnoreCase).Replace("%4", "/")
            If Not EventLog.Exists(logName) Then Throw New EventLogNotFoundException("The specified channel could not be found.")
            Records = WindowsHost.ReadLog(logName)
            If eventQuery.ReverseDirection Then Records.Reverse()
        End Sub

        ''' <summary>The next record, Nothing after the last.</summary>
        Public Function ReadEvent() As EventRecord
            If Position = Records.Count Then Return Nothing
            Position += 1
            Return Records(Position - 1)
        End Function

        ''' <summary>The records are read into memory at the start, so nothing is held open.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>An entry of the local event log store, as Windows reports a classic event.</summary>
    Public Class EventRecord : Implements IDisposable
        Public ReadOnly Property RecordId As Long?
        Public ReadOnly Property ProviderName As String
        Public ReadOnly Property Id As Integer
        ''' <summary>2 error, 3 warning, 4 information; audit entries carry level 0.</summary>
        Public ReadOnly Property Level As Byte?
        Public ReadOnly Property TimeCreated As Date?
        Friend ReadOnly LogName As String
        Friend ReadOnly Message As String

        Friend Sub New(entry As EventLogEntry, logName As String)
            RecordId = entry.Index
            ProviderName = entry.Source
            Id = CInt(entry.InstanceId And &HFFFF)
            Select Case entry.EntryType
                Case EventLogEntryType.Error
                    Level = 2
                Case EventLogEntryType.Warning
                    Level = 3
                Case EventLogEntryType.Information
                    Level = 4
                Case Else
                    Level = 0
            End Select
            TimeCreated = entry.TimeGenerated
            Me.LogName = logName
            Message = entry.Message
        End Sub

        Public Function ToXml() As String
            Return String.Format("<Event><System><Provider Name=""{0}""/><EventID>{1}</EventID><Level>{2}</Level><TimeCreated SystemTime=""{3:o}""/><EventRecordID>{4}</EventRecordID><Channel>{5}</Channel><Computer>{6}</Computer></System><EventData><Data>{7}</Data></EventData></Event>",
                                 Security.SecurityElement.Escape(ProviderName), Id, Level, TimeCreated.Value.ToUniversalTime, RecordId, Security.SecurityElement.Escape(LogName), Environment.MachineName, Security.SecurityElement.Escape(Message))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class EventRecordWrittenEventArgs
        Inherits EventArgs
        Public ReadOnly Property EventRecord As EventRecord
    End Class
End Namespace

Namespace Global.System.Management.Automation
    Public Class PSObject
        Private ReadOnly Value As Object

        Friend Sub New(value As Object)
            Me.Value = value
        End Sub

        Public Overrides Function ToString() As String
            Return Value.ToString
        End Function
    End Class
End Namespace

Namespace Global.System.Management.Automation.Runspaces
    Public NotInheritable Class RunspaceFactory
        Public Shared Function CreateRunspace() As Runspace
            Return New Runspace
        End Function
    End Class

    ''' <summary>Holds the script variables; there is nothing to open or close on the stand-in host.</summary>
    Public Class Runspace
        Friend ReadOnly Variables As New Dictionary(Of String, List(Of Object))(StringComparer.OrdinalIgnoreCase)

        Public Sub Open()
        End Sub

        Public Sub Close()
        End Sub

        Public Function CreatePipeline() As Pipeline
            Return New Pipeline(Me)
        End Function
    End Class

    Public Class CommandCollection
        Friend ReadOnly Scripts As New List(Of String)
        Friend OutString As Boolean

        Public Sub AddScript(scriptContents As String)
            Scripts.Add(scriptContents)
        End Sub

        Public Sub Add(command As String)
            If Not String.Equals(command, "Out-String", StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException(NotRecognized(command))
            OutString = True
        End Sub

        Friend Shared Function NotRecognized(term As String) As String
            Return "The term '" & term & "' is not recognized as the name of a cmdlet, function, script file, or operable program."
        End Function
    End Class

    Public Class Pipeline
        Private ReadOnly Space As Runspace
        Public ReadOnly Property Commands As New CommandCollection

        Friend Sub New(space As Runspace)
            Me.Space = space
        End Sub

        ''' <summary>
        ''' Runs the scripts in order; as in PowerShell, a script that does not read its input drops it, so the
        ''' output is the last script's. Out-String makes one text of it, ending with CR LF as Windows prints.
        ''' </summary>
        Public Function Invoke() As Collection(Of PSObject)
            Dim output As New List(Of Object)
            For Each script In Commands.Scripts
                output = RunStatement(script)
            Next
            Dim result As New Collection(Of PSObject)
            If Commands.OutString Then
                ' Mono's StringBuilder.AppendLine, with which every caller joins the result, ends a line with LF
                ' alone; the text keeps the CR of the CR LF that AppendLine adds on Windows.
                result.Add(New PSObject(If(output.Count = 0, "", FormatText(output) & vbCr)))
            Else
                For Each item In output
                    result.Add(New PSObject(item))
                Next
            End If
            Return result
        End Function

        Private Function RunStatement(script As String) As List(Of Object)
            Dim m = Regex.Match(script, "^\s*\$(\w+)\s*=\s*(.+)$", RegexOptions.Singleline)
            If m.Success Then
                Space.Variables(m.Groups(1).Value) = RunPipeline(m.Groups(2).Value)
                Return New List(Of Object)
            End If
            m = Regex.Match(script, "^\s*(echo|Write-Output)\s+(.+)$", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
            If m.Success Then Return RunPipeline(m.Groups(2).Value)
            Return RunPipeline(script)
        End Function

        Private Function RunPipeline(text As String) As List(Of Object)
            Dim items As New List(Of Object)
            For Each stage In Split(text, "|"c)
                Dim args = Split(stage, " "c).Where(Function(a) a <> "").Select(AddressOf Unquote).ToList
                Dim name = args(0).ToLowerInvariant
                If name.StartsWith("$") Then
                    items = If(Space.Variables.ContainsKey(name.Substring(1)), Space.Variables(name.Substring(1)), New List(Of Object))
                ElseIf name = "quser" AndAlso args.Count = 1 Then
                    items = Quser()
                ElseIf name = "wmic" AndAlso args.Count = 4 AndAlso args(1).ToLower = "diskdrive" AndAlso args(2).ToLower = "get" Then
                    items = Wmic(args(3))
                ElseIf name = "wevtutil" AndAlso args.Count = 2 AndAlso args(1).ToLower = "el" Then
                    items = WindowsHost.LogNames.Cast(Of Object).ToList
                ElseIf name = "wevtutil" AndAlso args.Count > 2 AndAlso args(1).ToLower = "qe" Then
                    items = WevtutilQuery(args)
                ElseIf name = "get-eventlog" AndAlso args.Count = 2 AndAlso args(1).ToLower = "-list" Then
                    items = WindowsHost.LogNames.Select(Function(l) CObj(Properties("Log", l))).ToList
                ElseIf name = "get-dhcpserverv4statistics" Then
                    If Not File.Exists(WindowsHost.FullPath("dhcp")) Then Throw New InvalidOperationException(CommandCollection.NotRecognized(args(0)))
                    items = New List(Of Object) From {Properties("AddressesAvailable", CLng(WindowsHost.Entries("dhcp")(0)(0)))}
                ElseIf (name = "ft" OrElse name = "format-table" OrElse name = "select-object") AndAlso args.Count = 3 AndAlso args(1).ToLower = "-property" Then
                    items = items.Select(Function(o) CObj(Properties(args(2), CType(o, Dictionary(Of String, Object))(args(2))))).ToList
                ElseIf name = "foreach-object" AndAlso args.Count = 3 AndAlso args(1).ToLower = "-process" Then
                    Dim block = Regex.Match(args(2), "^\{\s*\$_\s+-replace\s+'((?:[^']|'')*)'\s*,\s*'((?:[^']|'')*)'\s*\}$")
                    If Not block.Success Then Throw New InvalidOperationException("Script block not supported here: " & args(2))
                    items = items.Select(Function(o) CObj(Regex.Replace(o.ToString, block.Groups(1).Value.Replace("''", "'"), block.Groups(2).Value.Replace("''", "'"), RegexOptions.IgnoreCase))).ToList
                Else
                    Throw New InvalidOperationException(CommandCollection.NotRecognized(stage.Trim))
                End If
            Next
            Return items
        End Function

        ''' <summary>Splits at the separator outside single quotes and braces.</summary>
        Private Shared Function Split(text As String, separator As Char) As List(Of String)
            Dim parts As New List(Of String)
            Dim part As New Text.StringBuilder
            Dim quoted As Boolean
            Dim braces As Integer
            For Each c In text
                If c = "'"c Then quoted = Not quoted
                If Not quoted And c = "{"c Then braces += 1
                If Not quoted And c = "}"c Then braces -= 1
                If c = separator And Not quoted And braces = 0 Then
                    parts.Add(part.ToString)
                    part.Clear()
                Else
                    part.Append(c)
                End If
            Next
            parts.Add(part.ToString)
            Return parts
        End Function

        Private Shared Function Unquote(arg As String) As String
            If arg.Length > 1 And arg.StartsWith("'") And arg.EndsWith("'") Then Return arg.Substring(1, arg.Length - 2).Replace("''", "'")
            Return arg
        End Function

        Private Shared Function Properties(name As String, value As Object) As Dictionary(Of String, Object)
            Return New Dictionary(Of String, Object) From {{name, value}}
        End Function

        ''' <summary>
        ''' Out-String: strings one a line; objects as PowerShell's table (blank line, header, dashes, rows, two
        ''' blank lines), each column as wide as its widest value, numbers right-aligned.
        ''' </summary>
        Private Shared Function FormatText(items As List(Of Object)) As String
            Dim lines As New List(Of String)
            If TypeOf items(0) Is Dictionary(Of String, Object) Then
                Dim name = CType(items(0), Dictionary(Of String, Object)).Keys.First
                Dim values = items.Select(Function(o) CType(o, Dictionary(Of String, Object))(name)).ToList
                Dim width = Math.Max(name.Length, values.Max(Function(v) v.ToString.Length))
                Dim align As Func(Of String, String) = If(TypeOf values(0) Is String, Function(s As String) s.PadRight(width), Function(s As String) s.PadLeft(width))
                lines.Add("")
                lines.Add(align(name))
                lines.Add(align(New String("-"c, name.Length)))
                lines.AddRange(values.Select(Function(v) align(v.ToString)))
                lines.Add("")
                lines.Add("")
            Else
                lines.AddRange(items.Select(Function(o) o.ToString))
            End If
            Return String.Join(vbCrLf, lines) & vbCrLf
        End Function

        ''' <summary>quser's columns; the -replace of the callers turns their runs of spaces into separators.</summary>
        Private Shared Function Quser() As List(Of Object)
            Dim lines As New List(Of Object) From {" USERNAME              SESSIONNAME        ID  STATE   IDLE TIME  LOGON TIME"}
            For Each f In WindowsHost.Entries("sessions")
                Dim user = If(f(0).StartsWith(">"), f(0), " " & f(0))
                lines.Add(user.PadRight(23) & f(1).PadRight(17) & f(2).PadLeft(4) & "  " & f(3).PadRight(6) & f(4).PadLeft(11) & "  " & f(5))
            Next
            Return lines
        End Function

        ''' <summary>
        ''' wmic pads each value to the widest plus two and ends its lines with CR CR LF, which PowerShell reads as
        ''' a line and an empty one; a blank line closes the list.
        ''' </summary>
        Private Shared Function Wmic(prop As String) As List(Of Object)
            Dim column = Array.IndexOf({"model", "serialnumber", "status"}, prop.ToLower)
            If column < 0 Then Throw New InvalidOperationException("Invalid query: wmic diskdrive get " & prop)
            Dim values As New List(Of String) From {{"Model", "SerialNumber", "Status"}(column)}
            values.AddRange(WindowsHost.Entries("disks").Select(Function(f) f(column)))
            Dim width = values.Max(Function(v) v.Length) + 2
            Dim lines As New List(Of Object)
            For Each v In values.Select(Function(s) s.PadRight(width)).Concat({""})
                lines.Add(v)
                lines.Add("")
            Next
            Return lines
        End Function

        ''' <summary>wevtutil qe LOG [/q:*[System[(EventID=N)]]] [/rd:true] [/c:N] /f:text</summary>
        Private Shared Function WevtutilQuery(args As List(Of String)) As List(Of Object)
            Dim logName = args(2)
            Dim eventId As Integer = -1
            Dim newestFirst As Boolean
            Dim count As Integer = Integer.MaxValue
            Dim text As Boolean
            For Each arg In args.Skip(3)
                Dim m = Regex.Match(arg, "^/q:\*\[System\[\(EventID=(\d+)\)\]\]$", RegexOptions.IgnoreCase)
                If m.Success Then
                    eventId = CInt(m.Groups(1).Value)
                ElseIf arg.ToLower = "/rd:true" Then
                    newestFirst = True
                ElseIf arg.ToLower.StartsWith("/c:") Then
                    count = CInt(arg.Substring(3))
                ElseIf arg.ToLower = "/f:text" Then
                    text = True
                Else
                    Throw New InvalidOperationException("wevtutil option not supported here: " & arg)
                End If
            Next
            If Not text Then Throw New InvalidOperationException("wevtutil is only answered with /f:text here")
            Dim lines As New List(Of Object)
            ' wevtutil reports a missing log on its error stream; the output stays empty.
            If Not EventLog.Exists(logName) Then Return lines
            Dim records = WindowsHost.ReadLog(logName).Where(Function(r) eventId < 0 Or r.Id = eventId).ToList
            If newestFirst Then records.Reverse()
            Dim levels = {"Information", "Critical", "Error", "Warning", "Information"}
            Dim number As Integer = 0
            For Each r In records.Take(count)
                lines.Add("Event[" & number & "]:")
                number += 1
                lines.Add("  Log Name: " & r.LogName)
                lines.Add("  Source: " & r.ProviderName)
                lines.Add("  Date: " & r.TimeCreated.Value.ToString("yyyy-MM-ddTHH:mm:ss.fff"))
                lines.Add("  Event ID: " & r.Id)
                lines.Add("  Task: N/A")
                lines.Add("  Level: " & levels(r.Level.Value))
                lines.Add("  Opcode: N/A")
                lines.Add("  Keyword: Classic")
                lines.Add("  User: N/A")
                lines.Add("  User Name: N/A")
                lines.Add("  Computer: " & Environment.MachineName)
                lines.Add("  Description: ")
                lines.AddRange(r.Message.Replace(vbCrLf, vbLf).Split(ChrW(10)))
                lines.Add("")
            Next
            Return lines
        End Function
    End Class
End Namespace
