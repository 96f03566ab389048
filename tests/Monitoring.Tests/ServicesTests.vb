Public Class ServicesTests

    <Fact>
    Public Sub Picked_services_are_collected_and_a_stopped_one_raises_the_alarm_and_a_mail()
        TestData.Fresh()
        Using host As New TestHost("services", "Spooler|Print Spooler|Running" & vbLf & "wuauserv|Windows Update|Stopped" & vbLf & "W32Time|Windows Time|Running"), sink = Mailserver()
            Hauptfenster()
            Using auswahl As New FR_Services
                auswahl.Show()
                Dim liste As DataGridView = Teil(auswahl, "dgv_services")
                Assert.Equal({"Print Spooler running", "Windows Time running", "Windows Update stopped"}, Zeilen(liste, 0, 1))
                Doppelklick(liste(0, 0))
                Doppelklick(liste(0, 2))
                Assert.Equal({"selected", "", "selected"}, Zeilen(liste, 2))
                Klick(auswahl, "bt_next")
            End Using

            Call New CL_Services().services_auslesen_aktiv()
            sink.Stop()

            Assert.Equal({"running", "running"}, {Sensorzeile("service1").Cells(5).Value, Sensorzeile("service1").Cells(8).Value})
            Assert.Equal("stopped", Sensorzeile("service2").Cells(5).Value)
            Assert.StartsWith("ALARM", CStr(Sensorzeile("service2").Cells(8).Value))
            Dim db As New CL_DB_Services
            Assert.False(db.Get_Alarm_Status(1))
            Assert.True(db.Get_Alarm_Status(2))
            Dim mail = Assert.Single(sink.Messages)
            Assert.Equal(Environment.MachineName & ": service wuauserv stopped", mail.Subject)
            Assert.StartsWith("Service Windows Update (wuauserv) on " & Environment.MachineName & " is stopped (", mail.Body)
            ' A service the host does not have is not running (reading its state would throw).
            Assert.False(New CL_Services().Dienst_pruefen("TermService"))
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
            Assert.Equal({"1 running", "3 stopped", "5 running"}, Zeilen(Teil(verlauf, "dgv_data"), 0, 1).OrderBy(Function(z) z))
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

                Klick(seite, "bt_sc_stop")

                Assert.True(verwalter.WaitForExit(5000))
                Assert.Equal("Service stopped", status.Text)
            End Using
        End Using
    End Sub
End Class
