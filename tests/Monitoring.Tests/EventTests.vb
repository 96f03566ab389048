Imports System.Reflection
Imports System.Diagnostics

Public Class EventTests

    ' A new default Form1 with its grid as Form1_Load builds it: the columns, then DGV_einlesen.
    Private Shared Function Hauptfenster_mit_Sensoren() As DataGridView
        Dim main As Form1 = Fenster.Standard("Form1", True)
        For Each c In {"ID", " ", "Sensor", "Details", "Alarm", "Actually", "Notification", "Last-Check", "Status", "Active"}
            main.ds_sensors.Columns.Add(c)
        Next
        main.DGV_einlesen()
        Return Fenster.Teil(main, "dgv_sensor")
    End Function

    <Fact>
    Public Sub Matching_new_event_is_stored_mailed_once_and_listed()
        TestData.Fresh()
        Using host As New TestHost(), sink As New SmtpSink()
            Dim settings As New CL_DB_Settings
            settings.SMTP_Daten_auslesen()
            settings.SMTP_Daten_Update(settings.smtp_id, "127.0.0.1", "monitor@example.com", "", "", "", 0, sink.Port, 0)
            settings.To_Mail_Eintragen("admin@example.com")
            EventLog.WriteEntry("Setup", "installed", EventLogEntryType.Information, 1)

            Dim grid = Hauptfenster_mit_Sensoren()

            ' Add Sensor → Event Log: pick the log, then the level, source and ID.
            Dim auswahl As Form = Fenster.Standard("FR_EventLog", True)
            auswahl.Show()
            Dim logs As DataGridView = Fenster.Teil(auswahl, "dgv_events")
            Dim alle As CheckBox = Fenster.Teil(auswahl, "tb_inactive")
            alle.Checked = True
            Assert.Equal({"Application"}, logs.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
            alle.Checked = False
            logs.CurrentCell = logs.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value) = "Application").Cells(0)
            CType(Fenster.Teil(auswahl, "bt_next"), Button).PerformClick()
            Dim filter As Form = Fenster.Standard("FR_Settings_Events")
            Assert.Equal("Application", Fenster.Teil(filter, "lb_eventlog").Text)
            CType(Fenster.Teil(filter, "cb_error"), CheckBox).Checked = True
            Fenster.Teil(filter, "tb_source").Text = "Application Error"
            Fenster.Teil(filter, "tb_id").Text = "1000"
            CType(Fenster.Teil(filter, "bt_next"), Button).PerformClick()

            Dim db As New CL_DB_Events
            db.Sensor_Events_auslesen()
            Assert.Equal(1, db.Event_Counter)
            Assert.Equal({"Application", "1", "0", "0", "0", "Application Error", "0", "1000", "0"}, Enumerable.Range(1, 9).Select(Function(c) db.Events(0, c)))

            Dim sensor As New CL_Eventlog
            sensor.events_auslesen_aktiv()
            Assert.Equal("-1", grid.Rows(0).Cells(8).Value)

            EventLog.WriteEntry("Application Error", "disk full", EventLogEntryType.Error, 1000)
            EventLog.WriteEntry("Application Error", "low space", EventLogEntryType.Warning, 1000)
            sensor.events_aktualisieren_aktiv()
            sensor.events_aktualisieren_aktiv()
            sensor.events_auslesen_aktiv()
            sensor.events_auslesen_aktiv()

            Dim mail = Assert.Single(sink.Messages)
            Assert.Equal({"admin@example.com"}, mail.To)
            Assert.Contains("1000", mail.Body)
            Assert.Equal("Last Event: 1000", grid.Rows(0).Cells(8).Value)

            Dim analyse = Fenster.Standard("FR_Analyse_Events", True)
            analyse.GetType().GetField("Event_ID").SetValue(analyse, 1)
            analyse.Show()
            Dim liste As DataGridView = Fenster.Teil(analyse, "dgv_data")
            Assert.Equal({"1000", "Application", "Application Error"}, Enumerable.Range(1, 3).Select(Function(c) CStr(liste.Rows(0).Cells(c).Value)))
            Assert.Equal(1, liste.Rows.Count)
            analyse.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Each_level_box_takes_only_events_of_its_Windows_level()
        ' The boxes in Ereignisse_auslesen's order: error, critical, warning, information. Windows'
        ' level 1 is critical and 2 error; a classic entry has no critical level.
        Dim box_der_art As New Dictionary(Of EventLogEntryType, Integer) From {{EventLogEntryType.Error, 0}, {EventLogEntryType.Warning, 2}, {EventLogEntryType.Information, 3}}
        For Each art In box_der_art.Keys
            For box = 0 To 3
                TestData.Fresh()
                Using New TestHost()
                    EventLog.WriteEntry("Application Error", "entry", art, 1000)
                    Call New CL_Eventlog().Ereignisse_auslesen(True, "Application", "1", "all", "all", box = 0, box = 1, box = 2, box = 3)
                    Dim db As New CL_DB_Events
                    db.Sensor_Analyse_Events_auslesen("1")
                    Assert.Equal(If(box = box_der_art(art), 1, 0), db.Events_Analyse_Counter)
                End Using
            Next
        Next
    End Sub
End Class
