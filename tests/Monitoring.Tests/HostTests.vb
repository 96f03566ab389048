''' <summary>
''' A stand-in Windows host for one test: LORRITRA_HOST names a new folder holding the given files
''' (name, content, name, content, ...) and MONO_EVENTLOG_TYPE keeps its event logs in its eventlog
''' folder. Dispose restores both variables and deletes the folder.
''' </summary>
Public Class TestHost
    Implements IDisposable

    Public ReadOnly Folder As String = Neuer_Ordner("host")
    Private ReadOnly host As String = Environment.GetEnvironmentVariable("LORRITRA_HOST")
    Private ReadOnly logs As String = Environment.GetEnvironmentVariable("MONO_EVENTLOG_TYPE")

    Public Sub New(ParamArray files As String())
        For i = 0 To files.Length - 1 Step 2
            File.WriteAllText(Path.Combine(Folder, files(i)), files(i + 1))
        Next
        Environment.SetEnvironmentVariable("LORRITRA_HOST", Folder)
        Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", "local:" & Path.Combine(Folder, "eventlog"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("LORRITRA_HOST", host)
        Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", logs)
        Directory.Delete(Folder, True)
    End Sub
End Class
