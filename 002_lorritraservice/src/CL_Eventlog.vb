' Watches Windows event logs for sensors stored through CL_DB_Events and mails matching entries.
' events_aktualisieren_aktiv walks each sensor row and calls Ereignisse_auslesen, which reads the
' newest records of one log, filters them by level, provider and event ID, and hands recent unseen
' ones to the database. A message text fetched by Message_aus_Log through wevtutil goes with each
' one. events_auslesen_aktiv then reads back the events the database returns as active for each
' sensor, fills the mail templates and reports each event through Mail_Send_Update.
' Event_Logs_Auslesen separately lists the available log names into EventLogs; all PowerShell
' calls run through PS_Befehl.
Imports System
Imports System.Management.Automation
Imports System.Management.Automation.Runspaces
Imports System.Diagnostics.Eventing.Reader
Imports System.Collections.ObjectModel
Imports System.Text

Public Class CL_Eventlog
    ''' <summary>
    ''' Fixed buffer of log names filled by Event_Logs_Auslesen; only the first EventLogs_Counter
    ''' entries hold results of the latest call.
    ''' </summary>
    Public EventLogs(1000) As String
    Public EventLogs_Counter As Integer


    ''' <summary>
    ''' Lists log names from Get-EventLog -List formatted as a one-column table. The first three
    ''' lines (blank, header, dash underline) and empty lines are dropped. Padding is removed by
    ''' deleting each pair of spaces and then trimming trailing spaces. For example, Application
    ''' followed by 5 spaces loses two pairs and then its last space. A name that itself contains
    ''' two adjacent spaces loses them as well.
    ''' </summary>
    Sub Event_Logs_Auslesen()
        Dim EventLogs_Text As String = PS_Befehl("Get-EventLog -List | ft -Property Log")
        Dim EventLogs_Split() As String
        Dim Counter As Integer = 0
        Dim Write_Counter As Integer = 0

        ' Clears earlier results so names from a previous call do not linger beyond the new count.
        For Counter = 0 To 999 Step 1
            EventLogs(Counter) = ""
        Next

        Counter = 0

        EventLogs_Split = Split(EventLogs_Text, vbNewLine)

        While Counter < EventLogs_Split.Length
            If EventLogs_Split(Counter) <> "" AndAlso Counter > 2 Then
                EventLogs_Split(Counter) = Replace(EventLogs_Split(Counter), "  ", "")
                If Right(EventLogs_Split(Counter), 1) = " " Then
                    EventLogs_Split(Counter) = EventLogs_Split(Counter).TrimEnd(" "c)
                End If
                EventLogs(Write_Counter) = EventLogs_Split(Counter)
                Write_Counter = Write_Counter + 1
            End If
            Counter = Counter + 1
        End While

        EventLogs_Counter = Write_Counter
    End Sub

    ''' <summary>
    ''' For each event sensor, loads the events the database returns as active for it and sends one
    ''' mail per event. Templates come from the sensor first and from CL_DB_Settings when the
    ''' sensor's text is empty, and the settings are re-read for every event.
    ''' </summary>
    Sub events_auslesen_aktiv()
        Dim Counter As Integer = 0
        Dim Counter2 As Integer = 0
        Dim Event_Mail_Module As New CL_Mail
        Dim event_body As String = ""

        Dim Event_DB_Module As New CL_DB_Events

        Event_DB_Module.Sensor_Events_auslesen()

        Counter2 = 0
        While Counter < Event_DB_Module.Event_Counter
            'get current event data
            Event_DB_Module.Sensor_aktiv_Events_auslesen(Event_DB_Module.Events.GetValue(Counter, 0))
            Event_DB_Module.Sensor_aktiv_Events_auslesen_Last(Event_DB_Module.Events.GetValue(Counter, 0))

            Counter2 = 0
            While Counter2 < Event_DB_Module.Event_Counter_Aktiv
                Dim Event_Settings_Module As New CL_DB_Settings
                Dim Mail_subject_user As String = ""

                Event_Settings_Module.Mail_subject_auslesen()
                Event_Settings_Module.Mail_body_auslesen()

                Mail_subject_user = Event_DB_Module.Get_Mail_Subject(Event_DB_Module.Events.GetValue(Counter, 0))
                event_body = Event_DB_Module.Get_Mail_Body(Event_DB_Module.Events.GetValue(Counter, 0))

                If Mail_subject_user = "" Then
                    Mail_subject_user = Event_Settings_Module.mail_subject_event
                End If

                If event_body = "" Then
                    event_body = Event_Settings_Module.mail_body_event
                End If

                'Event Mail versenden
                event_body = Replace(event_body, "$computername", My.Computer.Name)
                ' Columns used from Events_aktiv: 7 time, 5 event ID, 3 log, 4 provider, 6
                ' message, 8 for $eventcategory; the subject receives the same replacements below.
                event_body = Replace(event_body, "$eventtime", Event_DB_Module.Events_aktiv.GetValue(Counter2, 7))
                event_body = Replace(event_body, "$eventid", Event_DB_Module.Events_aktiv.GetValue(Counter2, 5))
                event_body = Replace(event_body, "$eventprotocol", Event_DB_Module.Events_aktiv.GetValue(Counter2, 3))
                event_body = Replace(event_body, "$eventsource", Event_DB_Module.Events_aktiv.GetValue(Counter2, 4))
                event_body = Replace(event_body, "$eventdetails", Event_DB_Module.Events_aktiv.GetValue(Counter2, 6))
                event_body = Replace(event_body, "$eventcategory", Event_DB_Module.Events_aktiv.GetValue(Counter2, 8))

                Mail_subject_user = Replace(Mail_subject_user, "$computername", My.Computer.Name)
                Mail_subject_user = Replace(Mail_subject_user, "$eventtime", Event_DB_Module.Events_aktiv.GetValue(Counter2, 7))
                Mail_subject_user = Replace(Mail_subject_user, "$eventid", Event_DB_Module.Events_aktiv.GetValue(Counter2, 5))
                Mail_subject_user = Replace(Mail_subject_user, "$eventprotocol", Event_DB_Module.Events_aktiv.GetValue(Counter2, 3))
                Mail_subject_user = Replace(Mail_subject_user, "$eventsource", Event_DB_Module.Events_aktiv.GetValue(Counter2, 4))
                Mail_subject_user = Replace(Mail_subject_user, "$eventdetails", Event_DB_Module.Events_aktiv.GetValue(Counter2, 6))
                Mail_subject_user = Replace(Mail_subject_user, "$eventcategory", Event_DB_Module.Events_aktiv.GetValue(Counter2, 8))

                If Event_DB_Module.Mail_aktiv(Event_DB_Module.Events.GetValue(Counter, 0)) = True Then
                    Event_DB_Module.Get_All_Mail_To(Event_DB_Module.Events.GetValue(Counter, 0))
                    Event_Mail_Module.SMTP_Mail_Send(Mail_subject_user, event_body, "", True, Event_DB_Module.MailTo, Event_DB_Module.MailTo_Counter)
                End If

                ' Called for every active event whether or not mail is enabled for the sensor,
                ' keyed by the event's column 2.
                Event_DB_Module.Mail_Send_Update(Event_DB_Module.Events_aktiv.GetValue(Counter2, 2))

                Counter2 = Counter2 + 1
            End While

            Counter = Counter + 1
        End While
    End Sub

    ''' <summary>
    ''' Turns each sensor row into arguments for Ereignisse_auslesen. A value of 1 in column 7 sets
    ''' Event_ID to the wildcard all, and a value of 1 in column 9 does the same for Event_Source;
    ''' otherwise columns 6 and 8 give the concrete values. Column 1 is the log, column 0 the sensor
    ''' key, columns 2 to 5 go positionally to Level_Error, Level_Critical, Level_Warning and
    ''' Level_Info, and column 10 to Mail_aktiv.
    ''' </summary>
    Sub events_aktualisieren_aktiv()
        Dim counter As Integer = 0
        Dim Event_ID As String = ""
        Dim Event_Source As String = ""

        Dim Event_DB_Module As New CL_DB_Events

        Event_DB_Module.Sensor_Events_auslesen()

        While counter < Event_DB_Module.Event_Counter
            If Event_DB_Module.Events.GetValue(counter, 7) = 1 Then
                Event_ID = "all"
            Else
                Event_ID = Event_DB_Module.Events.GetValue(counter, 6)
            End If

            If Event_DB_Module.Events.GetValue(counter, 9) = 1 Then
                Event_Source = "all"
            Else
                Event_Source = Event_DB_Module.Events.GetValue(counter, 8)
            End If

            Call Ereignisse_auslesen(CBool(Event_DB_Module.Events.GetValue(counter, 10)), Event_DB_Module.Events.GetValue(counter, 1), Event_DB_Module.Events.GetValue(counter, 0), Event_ID, Event_Source, CBool(Event_DB_Module.Events.GetValue(counter, 2)), CBool(Event_DB_Module.Events.GetValue(counter, 3)), CBool(Event_DB_Module.Events.GetValue(counter, 4)), CBool(Event_DB_Module.Events.GetValue(counter, 5)))

            counter = counter + 1
        End While
    End Sub

    ''' <summary>
    ''' Scans at most the 100 newest records of one log and stores those that pass all filters.
    ''' ReverseDirection makes ReadEvent start from the newest record, so the cap covers the most
    ''' recent activity. Records whose RecordId the database already knows are skipped, which keeps
    ''' repeated runs from storing duplicates.
    ''' </summary>
    Public Sub Ereignisse_auslesen(ByVal Mail_aktiv As Boolean, ByVal Eventlog As String, ByVal SensorID As String, ByVal source As String, ByVal eventID As String, ByVal Level_Error As Boolean, ByVal Level_Critical As Boolean, ByVal Level_Warning As Boolean, ByVal Level_Info As Boolean)
        Dim LogName As String = Eventlog
        Dim ereignis_anzahl As Integer
        Dim Event_DB_Module As New CL_DB_Events
        'Variable erstellen Get Type of Log and Event ID
        'Variable zum Abfragen erstellen
        Dim logquery_objekt As EventLogQuery = New EventLogQuery(LogName, PathType.LogName)
        Dim EventMessage As String = ""
        Dim logreader_objekt As EventLogReader = Nothing
        Dim writeeventlog As Boolean = False
        Dim checkeventid As Boolean = False
        Dim checkeventsource As Boolean = False


        'Versuchen die Ereignisse aus dem Log auszulesen
        'Reverse Direction geht von ganz unten nach oben - für die Performancesachern
        Try
            logquery_objekt.ReverseDirection = True
            logreader_objekt = New EventLogReader(logquery_objekt)
        Catch ex As EventLogNotFoundException
        End Try

        ' A missing log raises EventLogNotFoundException while the reader is built; the reader
        ' then stays Nothing and the sensor is skipped without output.
        If logreader_objekt Is Nothing Then
            Exit Sub
        End If

        ereignis_anzahl = 0
        Dim current_event As EventRecord = logreader_objekt.ReadEvent()
        While current_event IsNot Nothing And ereignis_anzahl < 100
            If current_event.RecordId.ToString <> "" Then

                If Event_DB_Module.ID_vorhanden(current_event.RecordId.ToString) = False Then
                    'Daten in Tabelle eintragen

                    writeeventlog = False
                    checkeventid = False
                    checkeventsource = False

                    ' The provider filter is a case-sensitive substring match, so a source value
                    ' accepts every provider name containing it; the literal all accepts every
                    ' provider.
                    If current_event.ProviderName.Contains(source) Then
                        checkeventsource = True
                    End If

                    If source = "all" Then
                        checkeventsource = True
                    End If

                    ' A numeric eventID must equal the record's Id exactly; a non-numeric value
                    ' other than all never matches.
                    If IsNumeric(eventID) Then
                        If CDbl(eventID) = current_event.Id Then
                            checkeventid = True
                        End If
                    End If

                    If eventID = "all" Then
                        checkeventid = True
                    End If

                    ' Windows event levels are 1 critical, 2 error, 3 warning and 4 information;
                    ' any one enabled switch with a matching level is enough, and records at other
                    ' levels such as 0 or 5 are never stored.
                    If Level_Error = True AndAlso current_event.Level = 2 Then
                        writeeventlog = True
                    End If

                    If Level_Critical = True AndAlso current_event.Level = 1 Then
                        writeeventlog = True
                    End If

                    If Level_Warning = True AndAlso current_event.Level = 3 Then
                        writeeventlog = True
                    End If

                    If Level_Info = True AndAlso current_event.Level = 4 Then
                        writeeventlog = True
                    End If

                    ' Example: with only Level_Warning set, source all and eventID 7036, a level 3
                    ' record with Id 7036 passes, while a level 2 record with the same Id does
                    ' not.
                    If writeeventlog = True And checkeventid = True And checkeventsource = True Then

                        ' The message is looked up by Id and by the record's local date and time
                        ' strings. Only records created within the last two minutes are then
                        ' stored, so a matching record first seen later than that is never stored.
                        EventMessage = Message_aus_Log(current_event.Id.ToString, current_event.TimeCreated.Value.ToShortDateString, current_event.TimeCreated.Value.ToLongTimeString, Eventlog)

                        If current_event.TimeCreated > DateTime.Now.AddMinutes(-2) Then
                            Event_DB_Module.Event_erstellen(SensorID, Eventlog, current_event.RecordId.ToString, current_event.ProviderName, current_event.TimeCreated.Value, current_event.Id.ToString, EventMessage, current_event.Level)
                        End If

                    End If

                End If
            End If

            ' Counts every record read, matched or not, so the cap of 100 limits records scanned
            ' rather than records stored.
            ereignis_anzahl = ereignis_anzahl + 1

            ' Each record is disposed before the next read; after the loop, the record left over
            ' when the cap ends the scan is disposed too, along with the reader.
            current_event.Dispose()
            current_event = logreader_objekt.ReadEvent
        End While
        If current_event IsNot Nothing Then current_event.Dispose()
        logreader_objekt.Dispose()
    End Sub

    Sub watcher_EventRecordWritten(ByVal sender As Object, ByVal e As System.Diagnostics.Eventing.Reader.EventRecordWrittenEventArgs)
        ' Shows the full XML of a newly written record in a message box; the signature fits the
        ' EventRecordWritten event of an event log watcher.
        MsgBox(e.EventRecord.ToXml())
    End Sub

    ''' <summary>
    ''' Returns the text of a Data element by splitting at &gt; and taking the piece after one that
    ''' is exactly &lt;Data, minus its closing tag. For example, &lt;Data&gt;disk full&lt;/Data&gt;
    ''' splits into &lt;Data, disk full&lt;/Data and an empty piece, giving disk full. Data elements
    ''' with attributes do not match; with several matches the last one wins, and with none the
    ''' result is empty.
    ''' </summary>
    Public Function Message_aus_XML(ByVal XML As String) As String
        Dim XMLSPLIT() As String
        Dim Security_cc As Integer = 0
        Dim Messagetext As String = ""

        XMLSPLIT = Split(XML, ">")

        While Security_cc < XMLSPLIT.Length
            If XMLSPLIT(Security_cc) = "<Data" Then
                Messagetext = XMLSPLIT(Security_cc + 1)
                Messagetext = Replace(Messagetext, "</Data", "")
            End If

            Security_cc = Security_cc + 1
        End While

        Return Messagetext
    End Function

    ''' <summary>
    ''' Finds an event's description by reading up to 10 of the newest records with that ID from the
    ''' log as wevtutil text and matching date and time. Within each block starting with Event[,
    ''' only lines longer than four characters are counted. The 3rd counted line is parsed as the
    ''' date, the 4th reduced to the event ID, and the 13th taken as the message when both matched.
    ''' So only one line of a longer message is returned, a later matching block overwrites an
    ''' earlier one, and no match gives an empty string.
    ''' </summary>
    Public Function Message_aus_Log(ByVal EventID As String, ByVal Datum As String, ByVal Zeit As String, ByVal Logname As String) As String
        Dim Eventmessage_array(10000, 100) As String
        Dim EventMessage As String = ""
        Dim Event_security As Integer = 0
        Dim Event_blockcounter As Integer = 0
        Dim Eventtype_find As Boolean = False
        Dim EventID_find As Boolean = False
        Dim Eventmessage_day As String = ""
        Dim Eventmessage_date As String = ""
        Dim Eventmessage_linecounter As Double = 0

        ' The base UTC offset, plus 60 minutes while daylight saving time is in effect, gives the
        ' shift used for the second date comparison.
        Dim currentTimeZoneentry As TimeSpan = TimeZoneInfo.Local.BaseUtcOffset
        Dim adjustment As Integer = 0

        Dim operatorChar As String = "+"
        If currentTimeZoneentry.TotalMinutes < 0 Then operatorChar = ""
        Dim offset As String = String.Format("{0}{1:00}:{2:00}", operatorChar, currentTimeZoneentry.Hours, currentTimeZoneentry.Minutes)

        If TimeZoneInfo.Local.IsDaylightSavingTime(Now) Then
            adjustment = 60 ' it is one hour = 60 minutes
        End If


        ' Single quotes in the log name and ID are doubled so they stay inside the single-quoted
        ' PowerShell arguments; /rd:true lists newest first and /c:10 caps the output at 10
        ' events.
        Dim ar2 = Replace(PS_Befehl("wevtutil qe '" & Replace(Logname, "'", "''") & "' '/q:*[System[(EventID=" & Replace(EventID, "'", "''") & ")]]' /rd:true /c:10 /f:text"), vbLf, "").Split(vbCrLf)
        For Each ar2cc In ar2
            Eventmessage_linecounter = Eventmessage_linecounter + 1
            If ar2cc.Length > 4 Then

                If Left(ar2cc, 6) = "Event[" Then
                    Event_blockcounter = 0
                    Event_security = Event_security + 1
                    Eventmessage_array(Event_security - 1, Event_blockcounter) = ar2cc
                    Eventtype_find = False
                    EventID_find = False
                Else

                    Event_blockcounter = Event_blockcounter + 1

                    If Event_blockcounter = 3 Then
                        ar2cc = Replace(ar2cc, " Date: ", "")
                        ' Date and time are compared as formatted strings, first as printed and
                        ' then shifted back by the offset. Example: at UTC+1 in summer the shift
                        ' is 120 minutes, so a printed 14:30:00 also matches a requested 12:30:00
                        ' on the same day.
                        Eventmessage_day = CDate(ar2cc).ToShortDateString
                        Eventmessage_date = CDate(ar2cc).ToLongTimeString

                        If Eventmessage_day = Datum And Eventmessage_date = Zeit Then
                            Eventtype_find = True
                        End If

                        Eventmessage_day = CDate(ar2cc).AddMinutes((currentTimeZoneentry.TotalMinutes + adjustment) * -1).ToShortDateString
                        Eventmessage_date = CDate(ar2cc).AddMinutes((currentTimeZoneentry.TotalMinutes + adjustment) * -1).ToLongTimeString

                        If Eventmessage_day = Datum And Eventmessage_date = Zeit Then
                            Eventtype_find = True
                        End If

                    End If

                    If Event_blockcounter = 4 Then
                        ' Strips the label, bracket, colon and spaces, so a line such as Event ID:
                        ' 4625 becomes 4625 for an exact text comparison.
                        ar2cc = Replace(ar2cc, "Event ID", "")
                        ar2cc = Replace(ar2cc, "]", "")
                        ar2cc = Replace(ar2cc, ":", "")
                        ar2cc = Replace(ar2cc, " ", "")
                        If EventID = ar2cc Then
                            EventID_find = True
                        End If
                    End If

                    If Event_blockcounter = 13 Then
                        If Eventtype_find = True And EventID_find = True Then
                            EventMessage = ar2cc
                        End If

                    End If


                    ' Counted lines are also kept per block in Eventmessage_array; the bound check
                    ' stops writes beyond column 100 for very long blocks.
                    If Event_blockcounter <= Eventmessage_array.GetUpperBound(1) Then Eventmessage_array(Event_security - 1, Event_blockcounter) = ar2cc
                End If


            End If

        Next

        Return EventMessage
    End Function

    ''' <summary>
    ''' Runs a PowerShell script in a new runspace, renders its output through Out-String and joins
    ''' the resulting strings with line breaks.
    ''' </summary>
    Public Function PS_Befehl(ByVal Befehl As String) As String
        Dim Runspace As Runspace = RunspaceFactory.CreateRunspace()
        Runspace.Open()
        Dim Pipeline1 As Pipeline = Runspace.CreatePipeline()
        Pipeline1.Commands.AddScript(Befehl)
        Pipeline1.Commands.Add("Out-String")
        Dim Results As Collection(Of PSObject) = Pipeline1.Invoke()
        Runspace.Close()
        Dim stringbuilder As New StringBuilder()
        For Each obj As PSObject In Results
            stringbuilder.AppendLine(obj.ToString())
        Next
        PS_Befehl = stringbuilder.ToString()
    End Function
End Class
