Imports System.Reflection

Public Class ServicesTests

    ' A double-click on a cell's text raises both events, as WinForms does.
    Private Shared Sub Doppelklick(grid As DataGridView, zeile As Integer)
        grid.CurrentCell = grid(0, zeile)
        For Each ereignis In {"OnCellDoubleClick", "OnCellContentDoubleClick"}
            GetType(DataGridView).GetMethod(ereignis, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {New DataGridViewCellEventArgs(0, zeile)})
        Next
    End Sub

    <Fact>
    Public Sub Picked_services_are_collected_and_a_stopped_one_raises_the_alarm_and_a_mail()
        TestData.Fresh()
        Using host As New TestHost("services", "Spooler|Print Spooler|Running" & vbLf & "wuauserv|Windows Update|Stopped" & vbLf & "W32Time|Windows Time|Running"), sink As New SmtpSink()
            Dim settings As New CL_DB_Settings
            settings.SMTP_Daten_auslesen()
            settings.SMTP_Daten_Update(settings.smtp_id, "127.0.0.1", "monitor@example.com", "", "", "", 0, sink.Port, 0)
            settings.To_Mail_Eintragen("admin@example.com")
            ' The program's start: the main window, whose grid the add forms refresh.
            Dim main As Form1 = Standard("Form1", True)
            main.Show()
            main.Timer_All.Stop()
            Using auswahl As New FR_Services
                auswahl.Show()
                Dim liste As DataGridView = Teil(auswahl, "dgv_services")
                Dim zeilen = liste.Rows.Cast(Of DataGridViewRow).ToList
                Assert.Equal({"Print Spooler|running", "Windows Time|running", "Windows Update|stopped"}, zeilen.Select(Function(r) r.Cells(0).Value & "|" & r.Cells(1).Value))
                Doppelklick(liste, 0)
                Doppelklick(liste, 2)
                Assert.Equal({"selected", "", "selected"}, zeilen.Select(Function(r) CStr(r.Cells(2).Value)))
                CType(Teil(auswahl, "bt_next"), Button).PerformClick()
            End Using

            Call New CL_Services().services_auslesen_aktiv()
            sink.Stop()

            Dim grid As DataGridView = Teil(main, "dgv_sensor")
            Dim zeile = Function(id As String) grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value) = "service" & id)
            Assert.Equal({"running", "running"}, {zeile("1").Cells(5).Value, zeile("1").Cells(8).Value})
            Assert.Equal("stopped", zeile("2").Cells(5).Value)
            Assert.StartsWith("ALARM", CStr(zeile("2").Cells(8).Value))
            Dim db As New CL_DB_Services
            Assert.False(db.Get_Alarm_Status(1))
            Assert.True(db.Get_Alarm_Status(2))
            Dim mail = Assert.Single(sink.Messages)
            Assert.Equal(Environment.MachineName & ": service wuauserv stopped", mail.Subject)
            Assert.StartsWith("Service Windows Update (wuauserv) on " & Environment.MachineName & " is stopped (", mail.Body)
            main.Close()
        End Using
    End Sub

    <Fact>
    Public Sub History_shows_when_each_state_began()
        TestData.Fresh()
        Dim db As New CL_DB_Services
        db.Sensor_Service_eintragen("Spooler", "Print Spooler")
        For Each läuft In {True, True, False, False, True}
            db.Sensor_Service_Data_eintragen("1", läuft)
        Next

        Using verlauf As New FR_Analyse_Service With {.Service_ID = 1}
            verlauf.Show()
            Dim zeilen = CType(Teil(verlauf, "dgv_data"), DataGridView).Rows.Cast(Of DataGridViewRow).OrderBy(Function(r) CStr(r.Cells(0).Value))
            Assert.Equal({"1 running", "3 stopped", "5 running"}, zeilen.Select(Function(r) r.Cells(0).Value & " " & r.Cells(1).Value))
        End Using
    End Sub

    ' The program's own service, run under mono-service: running while its lock file names a live process.
    <Fact>
    Public Sub Service_page_shows_the_state_and_stops_the_running_service()
        Using host As New TestHost("services", "lorritra-standalone|lorritra standalone|lock|data|lorritraservice.exe")
            ' A shell stands in for the service manager: it runs the service and collects it when it ends.
            Dim verwalter = Process.Start(New ProcessStartInfo("sh", "-c ""sleep 60 & echo $!; wait""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            File.WriteAllText(Path.Combine(host.Folder, "lock"), verwalter.StandardOutput.ReadLine())
            Using seite As New FR_Settings_Service With {.Dienstname = "lorritra-standalone"}
                seite.Show()
                Dim status = Teil(seite, "tb_status")
                Assert.Equal("Service is running", status.Text)

                CType(Teil(seite, "bt_sc_stop"), Button).PerformClick()

                Assert.True(verwalter.WaitForExit(5000))
                Assert.Equal("Service stopped", status.Text)
            End Using
        End Using
    End Sub
End Class
