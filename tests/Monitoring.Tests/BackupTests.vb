Public Class BackupTests

    ' One backup run in the host's backup log, as Windows Server Backup writes it: ID 1 at the start.
    Private Shared Sub Sicherung(ende As Integer)
        Using log As New Diagnostics.EventLog("Microsoft-Windows-Backup", ".", "Microsoft-Windows-Backup")
            log.WriteEntry("The backup operation has started.", Diagnostics.EventLogEntryType.Information, 1)
            log.WriteEntry("The backup operation has ended.", If(ende = 4, Diagnostics.EventLogEntryType.Information, Diagnostics.EventLogEntryType.Error), ende)
        End Using
    End Sub

    <Fact>
    Public Sub Failed_backup_raises_the_alarm_and_mails()
        TestData.Fresh()
        Using host As New TestHost(), sink = Mailserver()
            Dim db As New CL_DB_Backup
            db.Sensor_Backup_eintragen()
            Hauptfenster()

            Sicherung(4)
            Call New CL_Backup().Ereignisse_auslesen(True)
            Call New CL_Backup().backups_auslesen_aktiv()
            Assert.Equal("Backup Successful", db.Backup_Status_Auslesen("1"))
            Assert.Empty(sink.Messages)

            Sicherung(5)
            Call New CL_Backup().Ereignisse_auslesen(True)
            Call New CL_Backup().backups_auslesen_aktiv()
            Assert.StartsWith("ALARM", db.Backup_Status_Auslesen("1"))
            Assert.Equal("Backup failed", Sensorzeile("backup1").Cells(5).Value)
            Dim mail = Assert.Single(sink.Messages)
            Assert.Equal(Environment.MachineName & ": backup Backup failed", mail.Subject)
            Assert.Equal({"admin@example.com"}, mail.To)
        End Using
    End Sub
End Class
