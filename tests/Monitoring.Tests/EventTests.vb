Imports System.Diagnostics

''' <summary>
''' Checks the event log sensor end to end: the selection form lists logs, the filter form stores
''' level, source and ID, the sensor class reads new matching entries and mails once, and the
''' analysis form lists the stored event. A second test writes one entry of each classic level and
''' checks that only the matching level box stores it.
''' </summary>
Public Class EventTests

    <Fact>
    Public Sub Matching_new_event_is_stored_mailed_once_and_listed()
        TestData.Fresh()
        Using host As New TestHost(), sink = Mailserver()
            EventLog.WriteEntry("Setup", "installed", EventLogEntryType.Information, 1)
            Hauptfenster()

            ' Add Sensor → Event Log: pick the log, then the level, source and ID.
            Dim auswahl As Form = Standard("FR_EventLog", True)
            auswahl.Show()
            Dim logs As DataGridView = Teil(auswahl, "dgv_events")
            Dim alle As CheckBox = Teil(auswahl, "tb_inactive")
            alle.Checked = True
            Assert.Equal({"Application"}, Zeilen(logs, 0))
            ' The main logs, read off the PowerShell table: a name with a space stays whole.
            Using log As New EventLog("Windows PowerShell", ".", "PowerShell")
                log.WriteEntry("Engine state is changed to Available.", EventLogEntryType.Information, 400)
            End Using
            ' Unchecking the box rebuilds the list, which now holds the log just written to.
            alle.Checked = False
            Assert.Equal({"Application", "Windows PowerShell"}, Zeilen(logs, 0))
            ' The first row, Application, is the log bt_next takes.
            logs.CurrentCell = logs(0, 0)
            Klick(auswahl, "bt_next")
            Dim filter As Form = Standard("FR_Settings_Events")
            Assert.Equal("Application", Teil(filter, "lb_eventlog").Text)
            ' Without a level the form says so and stays open for the choice.
            Assert.Equal({"Please choose an event level"}, Klick(filter, "bt_next"))
            Assert.False(filter.IsDisposed)
            CType(Teil(filter, "cb_error"), CheckBox).Checked = True
            Teil(filter, "tb_source").Text = "Application Error"
            Teil(filter, "tb_id").Text = "1000"
            Klick(filter, "bt_next")

            Dim db As New CL_DB_Events
            db.Sensor_Events_auslesen()
            Assert.Equal(1, db.Event_Counter)
            ' The stored row holds the log, the error flag 1 beside three level flags 0, the
            ' source and the ID 1000.
            Assert.Equal({"Application", "1", "0", "0", "0", "Application Error", "0", "1000", "0"}, Enumerable.Range(1, 9).Select(Function(c) db.Events(0, c)))

            Dim sensor As New CL_Eventlog
            sensor.events_auslesen_aktiv()
            ' With no matching entry read yet, the last-event cell shows -1.
            Assert.Equal("-1", Sensorzeile("event1").Cells(8).Value)

            EventLog.WriteEntry("Application Error", "disk full", EventLogEntryType.Error, 1000)
            EventLog.WriteEntry("Application Error", "low space", EventLogEntryType.Warning, 1000)
            ' Both entries match source and ID, but only the error one matches the chosen level;
            ' updating and reading twice checks that the stored event is mailed just once.
            sensor.events_aktualisieren_aktiv()
            sensor.events_aktualisieren_aktiv()
            sensor.events_auslesen_aktiv()
            sensor.events_auslesen_aktiv()

            Dim mail = Assert.Single(sink.Messages)
            Assert.Equal({"admin@example.com"}, mail.To)
            Assert.Contains("1000", mail.Body)
            Assert.Equal("Last Event: 1000", Sensorzeile("event1").Cells(8).Value)

            Dim analyse = Standard("FR_Analyse_Events", True)
            ' Event_ID is set to sensor ID 1 before Show, so the form loads that sensor's events.
            analyse.GetType().GetField("Event_ID").SetValue(analyse, 1)
            analyse.Show()
            ' The warning with the same ID is not listed.
            Assert.Equal({"1000 Application Application Error"}, Zeilen(Teil(analyse, "dgv_data"), 1, 2, 3))
            analyse.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Each_level_box_takes_only_events_of_its_Windows_level()
        ' The boxes in Ereignisse_auslesen's order: error, critical, warning, information. Windows'
        ' level 1 is critical and 2 error; a classic entry has no critical level.
        Dim box_der_art As New Dictionary(Of EventLogEntryType, Integer) From {{EventLogEntryType.Error, 0}, {EventLogEntryType.Warning, 2}, {EventLogEntryType.Information, 3}}
        ' For each entry type and each of the four boxes: a fresh data folder, one entry and one
        ' read with only that box set; one row is stored just where box and type match, so the
        ' critical box, 1, never takes a classic entry.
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
