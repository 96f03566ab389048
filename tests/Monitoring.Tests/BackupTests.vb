Public Class BackupTests

    ' One backup run in the host's backup log, as Windows Server Backup writes it: ID 1 at the start.
    Private Shared Sub Sicherung(ende As Integer, meldung As String)
        Using log As New Diagnostics.EventLog("Microsoft-Windows-Backup", ".", "Microsoft-Windows-Backup")
            log.WriteEntry("The backup operation has started.", Diagnostics.EventLogEntryType.Information, 1)
            log.WriteEntry(meldung, If(ende = 4, Diagnostics.EventLogEntryType.Information, Diagnostics.EventLogEntryType.Error), ende)
        End Using
    End Sub

    <Fact>
    Public Sub Failed_backup_raises_the_alarm_and_mails()
        TestData.Fresh()
        Using host As New TestHost(), sink = Mailserver()
            Dim db As New CL_DB_Backup
            db.Sensor_Backup_eintragen()
            Hauptfenster()

            Sicherung(4, "The backup operation has completed.")
            Call New CL_Backup().Ereignisse_auslesen(True)
            Call New CL_Backup().backups_auslesen_aktiv()
            Assert.Equal("Backup Successful", db.Backup_Status_Auslesen("1"))
            Assert.Empty(sink.Messages)

            ' Timestamps are stored to the second: the second run starts in a later one. Its message
            ' goes on over lines, some of five characters, and the analysis shows the first one.
            Threading.Thread.Sleep(1100)
            Sicherung(5, String.Join(vbLf, {"Backup to /mnt/backup failed: disk full", "Volumes not copied:"}.Concat(Enumerable.Range(1, 8).Select(Function(i) "/srv" & i))))
            Call New CL_Backup().Ereignisse_auslesen(True)
            Call New CL_Backup().backups_auslesen_aktiv()
            Assert.StartsWith("ALARM", db.Backup_Status_Auslesen("1"))
            Assert.Equal("Backup failed", Sensorzeile("backup1").Cells(5).Value)
            Dim mail = Assert.Single(sink.Messages)
            Assert.Equal(Environment.MachineName & ": backup Backup failed", mail.Subject)
            Assert.Equal({"admin@example.com"}, mail.To)

            ' The analysis window lists each run with its own message, the newest first.
            Dim analyse = Standard("FR_Analyse_Backup", True)
            analyse.Show()
            Assert.Equal({"Backup failed Backup to /mnt/backup failed: disk full", "Backup Successful The backup operation has completed."}, Zeilen(Teil(analyse, "dgv_data"), 2, 5))
            analyse.Close()
        End Using
    End Sub
End Class
