''' <summary>
''' A stand-in Windows host for one test: LORRITRA_HOST names a new folder holding the given files
''' (name, content, name, content, ...) and MONO_EVENTLOG_TYPE keeps its event logs in its eventlog
''' folder. Dispose restores both variables and deletes the folder.
''' </summary>
Public Class TestHost
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "host-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly host As String = Environment.GetEnvironmentVariable("LORRITRA_HOST")
    Private ReadOnly logs As String = Environment.GetEnvironmentVariable("MONO_EVENTLOG_TYPE")

    Public Sub New(ParamArray files As String())
        Directory.CreateDirectory(Folder)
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

Public Class HostTests

    <Fact>
    Public Sub Services_are_listed_and_checked_as_the_host_runs_them()
        Using host As New TestHost("services", "Spooler|Print Spooler|Running" & vbLf & "wuauserv|Windows Update|Stopped" & vbLf &
                                   "lorritra-standalone|lorritra standalone|lock|data|lorritraservice.exe")
            Dim dienste As New CL_Services
            dienste.Services_auslesen()
            Assert.Equal(3, dienste.Services_Counter)
            Assert.Equal({"Print Spooler", "Spooler"}, {dienste.Services(0, 0), dienste.Services(0, 1)})

            Assert.True(dienste.Dienst_pruefen("Spooler"))
            Assert.False(dienste.Dienst_pruefen("wuauserv"))
            Assert.False(dienste.Dienst_pruefen("W32Time"))

            ' The service run under mono-service runs while its lock file names a live process.
            Assert.False(dienste.Dienst_pruefen("lorritra-standalone"))
            File.WriteAllText(Path.Combine(host.Folder, "lock"), Diagnostics.Process.GetCurrentProcess().Id.ToString())
            Assert.True(dienste.Dienst_pruefen("lorritra-standalone"))
            Dim beendet = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("true") With {.UseShellExecute = False})
            beendet.WaitForExit()
            File.WriteAllText(Path.Combine(host.Folder, "lock"), beendet.Id.ToString())
            Assert.False(dienste.Dienst_pruefen("lorritra-standalone"))
        End Using
    End Sub

    <Fact>
    Public Sub Event_log_list_names_the_logs_of_the_host()
        Using New TestHost()
            Diagnostics.EventLog.WriteEntry("Application Error", "report.exe stopped", Diagnostics.EventLogEntryType.Error, 1000)
            Using log As New Diagnostics.EventLog("Windows PowerShell", ".", "PowerShell")
                log.WriteEntry("Engine state is changed to Available.", Diagnostics.EventLogEntryType.Information, 400)
            End Using

            Dim logs As New CL_Eventlog
            logs.Event_Logs_Auslesen_Main()

            Assert.Equal({"Application", "Windows PowerShell"}, logs.EventLogs.Take(logs.EventLogs_Counter))
        End Using
    End Sub

    <Fact>
    Public Sub Disks_are_read_from_the_wmic_columns()
        Using New TestHost("disks", "Samsung SSD 860 EVO 500GB|S3Z1NB0K812345A|OK" & vbLf & "WDC WD10EZEX|WD-WCC6Y3XK1234|Pred Fail")
            Dim smart As New CL_Smart
            smart.Festplatten_daten_Auslesen()

            Assert.Equal(2, smart.Smart_Counter)
            Assert.Equal({"Samsung SSD 860 EVO 500GB", "S3Z1NB0K812345A", "OK"}, {smart.Smart(0, 0), smart.Smart(0, 1), smart.Smart(0, 2)})
            Assert.Equal({"WDC WD10EZEX", "WD-WCC6Y3XK1234", "Pred Fail"}, {smart.Smart(1, 0), smart.Smart(1, 1), smart.Smart(1, 2)})
        End Using
    End Sub
End Class
