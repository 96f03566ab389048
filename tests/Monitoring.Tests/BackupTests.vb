Imports System.Reflection

Public Class BackupTests

    ' A new default Form1 with its grid as Form1_Load builds it: the columns, then DGV_einlesen.
    Private Shared Function Hauptfenster_mit_Sensoren() As DataGridView
        Dim forms = GetType(Form1).Assembly.GetType("Monitoring.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        forms.GetType().GetProperty("Form1").SetValue(forms, Nothing)
        Dim main As Form1 = forms.GetType().GetProperty("Form1").GetValue(forms)
        For Each c In {"ID", " ", "Sensor", "Details", "Alarm", "Actually", "Notification", "Last-Check", "Status", "Active"}
            main.ds_sensors.Columns.Add(c)
        Next
        main.DGV_einlesen()
        Return main.GetType().GetProperty("dgv_sensor", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(main)
    End Function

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
        Using host As New TestHost(), sink As New SmtpSink()
            Dim settings As New CL_DB_Settings
            settings.SMTP_Daten_auslesen()
            settings.SMTP_Daten_Update(settings.smtp_id, "127.0.0.1", "monitor@example.com", "", "", "", 0, sink.Port, 0)
            settings.To_Mail_Eintragen("admin@example.com")
            Dim db As New CL_DB_Backup
            db.Sensor_Backup_eintragen()
            Dim grid = Hauptfenster_mit_Sensoren()

            Sicherung(4)
            Call New CL_Backup().Ereignisse_auslesen(True)
            Call New CL_Backup().backups_auslesen_aktiv()
            Assert.Equal("Backup Successful", db.Backup_Status_Auslesen("1"))
            Assert.Empty(sink.Messages)

            Sicherung(5)
            Call New CL_Backup().Ereignisse_auslesen(True)
            Call New CL_Backup().backups_auslesen_aktiv()
            Assert.StartsWith("ALARM", db.Backup_Status_Auslesen("1"))
            Assert.Equal("Backup failed", grid.Rows(0).Cells(5).Value)
            Dim mail = Assert.Single(sink.Messages)
            Assert.Equal(Environment.MachineName & ": backup Backup failed", mail.Subject)
            Assert.Equal({"admin@example.com"}, mail.To)
        End Using
    End Sub
End Class
