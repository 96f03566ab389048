''' <summary>
''' Shows one event sensor, chosen by Event_ID, and lets the user manage it: switch its active and
''' mail flags on or off, reset its alarm, delete it, list its analysed events in dgv_data and chart
''' its event counts on GunaChart1. Each handler creates its own CL_DB_Events instance, so no
''' database state is shared between calls. On load the button captions are set from the database
''' and today's 24-hour chart is drawn. The day buttons redraw the chart per hour or per day. The
''' change flag records edits so that closing the form reloads Form1's grid.
''' </summary>
Public Class FR_Analyse_Events
    ''' <summary>
    ''' The caller must set this before the form loads. Every database call passes it through CStr,
    ''' except Get_Alarm_Status, which takes the Integer.
    ''' </summary>
    Public Event_ID As Integer
    ''' <summary>
    ''' Cleared on load and set by the toggle and alarm-reset handlers. Delete reloads Form1
    ''' directly instead of setting this flag.
    ''' </summary>
    Public change As Boolean
    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        If change = True Then Form1.DGV_einlesen()
        Me.Close()
    End Sub
    Private Sub bt_sensor_delete_Click(sender As Object, e As EventArgs) Handles bt_sensor_delete.Click
        Dim db As CL_DB_Events = New CL_DB_Events
        db.Sensor_Loeschen(CStr(Event_ID))
        MsgBox("sensor successfully deleted")
        Form1.DGV_einlesen()
        Me.Close()
    End Sub

    Private Sub bt_sensor_aktiv_Click(sender As Object, e As EventArgs) Handles bt_sensor_aktiv.Click
        Dim db As CL_DB_Events = New CL_DB_Events
        ' Writes the inverse of the stored flag (active gives 0, inactive gives 1). The next line
        ' reads the flag again, so the caption shows what was actually stored.
        If db.Sensor_Status_aktiv(CStr(Event_ID)) Then db.Sensor_Aktiv_Status_Update(CStr(Event_ID), 0) Else db.Sensor_Aktiv_Status_Update(CStr(Event_ID), 1)
        If db.Sensor_Status_aktiv(CStr(Event_ID)) Then bt_sensor_aktiv.Text = "Disable Sensor" Else bt_sensor_aktiv.Text = "Enable Sensor"
        change = True
    End Sub

    Private Sub bt_mail_aktiv_Click(sender As Object, e As EventArgs) Handles bt_mail_aktiv.Click
        Dim db As CL_DB_Events = New CL_DB_Events
        ' The same read-invert-reread pattern as the sensor toggle, applied to the mail flag.
        If db.Mail_aktiv(CStr(Event_ID)) Then db.Mail_Aktiv_Update(CStr(Event_ID), 0) Else db.Mail_Aktiv_Update(CStr(Event_ID), 1)
        If db.Mail_aktiv(CStr(Event_ID)) Then bt_mail_aktiv.Text = "Disable Mail Notification" Else bt_mail_aktiv.Text = "Enable Mail Notification"
        change = True
    End Sub

    Private Sub FR_Analyse_Events_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim db As CL_DB_Events = New CL_DB_Events
        Dim Anz As Integer = 0
        Dim Summe As Double = 0
        Dim Name As String = ""
        Dim event_log As CL_Eventlog = New CL_Eventlog
        change = False
        dgv_data.GridColor = Color.WhiteSmoke
        If db.Mail_aktiv(CStr(Event_ID)) Then bt_mail_aktiv.Text = "Disable Mail Notification" Else bt_mail_aktiv.Text = "Enable Mail Notification"
        If db.Sensor_Status_aktiv(CStr(Event_ID)) Then bt_sensor_aktiv.Text = "Disable Sensor" Else bt_sensor_aktiv.Text = "Enable Sensor"
        ' The reset button is shown only while the stored alarm status is True.
        If db.Get_Alarm_Status(Event_ID) = True Then bt_reset_alarm.Visible = True Else bt_reset_alarm.Visible = False
        dtp_1day.Value = Date.Now
        graphen24(dtp_1day.Value)
        dtp_1day.Visible = True
        bt_refresh1.Visible = True
        ' The light blue marks the selected range button and the darker blue marks the others.
        ' Every range handler repeats this pattern.
        bt_day1.BackColor = Color.FromArgb(179, 230, 251)
        bt_day7.BackColor = Color.FromArgb(3, 169, 243)
        bt_day30.BackColor = Color.FromArgb(3, 169, 243)
        bt_day100.BackColor = Color.FromArgb(3, 169, 243)
    End Sub

    Private Sub graphen(Tage As Integer)
        Dim db As CL_DB_Events = New CL_DB_Events
        Dim Anz As Integer = 0
        Dim Summe As Double = 0
        Dim Name As String = ""
        Dim event_log As CL_Eventlog = New CL_Eventlog

        db.Sensor_Events_auslesen()

        ' The event list is refilled before each chart redraw, so the grid and the graph reflect
        ' the same read.
        events_anzeigen()
        Name = "number"

        grap_erstellen(Tage, Name)

    End Sub

    Sub graphen24(datum As Date)
        Dim db As CL_DB_HDD = New CL_DB_HDD
        Dim Anz As Integer = 0
        Dim Summe As Double = 0
        Dim Name As String = ""
        Dim Auswertung As Sensor_HDD = New Sensor_HDD

        db.Sensor_Volume_auslesen()

        events_anzeigen()
        Name = "number"

        ' The round trip through ToShortDateString drops the time of day. For example, 14:35 on a
        ' date becomes 00:00 of that date before the hourly queries run.
        grap_erstellen_24h(CDate(datum.ToShortDateString()), Name)


    End Sub

    Private Sub events_anzeigen()
        Dim db As CL_DB_Events = New CL_DB_Events
        dgv_data.Rows.Clear()
        db.Sensor_Analyse_Events_auslesen(CStr(Event_ID))
        For i = 0 To db.Events_Analyse_Counter - 1
            ' Grid columns 0 to 5 take analysis fields 0, 5, 3, 4, 6 and 7. The double-click
            ' handler relies on this order.
            dgv_data.Rows.Add(db.Events_Analyse(i, 0), db.Events_Analyse(i, 5), db.Events_Analyse(i, 3), db.Events_Analyse(i, 4), db.Events_Analyse(i, 6), db.Events_Analyse(i, 7))
        Next
    End Sub

    Private Sub grap_erstellen_24h(datum As Date, Einheit As String)
        Dim db As CL_DB_Events = New CL_DB_Events
        Dim i As Integer = 0
        Dim Summe As Double = 0
        Dim Durchschnitt As Double = 0
        Dim Diff As Double = 0
        Dim x As Double = 0
        Dim X_Achse As Double = 1

        GunaSplineDataset1.DataPoints.Clear()
        ' Adds one point per hour, 0 to 23, labelled with the hour number. Each query reloads
        ' Events_numbers for that hour only.
        For i = 0 To 23 Step 1
            db.Sensor_graph_Volume_auslesen24(CStr(Event_ID), datum, i)
            GunaSplineDataset1.DataPoints.Add(CStr(i), CDbl(db.Events_numbers))
        Next

        GunaChart1.Refresh()
    End Sub

    Private Sub grap_erstellen(tage As Integer, Einheit As String)
        Dim db As CL_DB_Events = New CL_DB_Events
        Dim i As Integer = 0
        Dim Datum As Date
        Dim Summe As Double = 0
        Dim Durchschnitt As Double = 0
        Dim x As Double = 0
        Dim Diff As Double = 0
        Dim X_Achse As Double = 1

        GunaSplineDataset1.DataPoints.Clear()
        For i = 0 To tage - 1 Step 1
            ' x counts down from tage to 1, so the points run from tage days ago up to yesterday.
            ' For tage = 10 they cover Today-10 through Today-1, and today is not plotted.
            x = (tage - i)
            Datum = Date.Today.AddDays(x * -1)
            db.Sensor_graph_Volume_auslesen(CStr(Event_ID), Datum)
            ' The label is the culture-formatted date string, with the time part at midnight.
            GunaSplineDataset1.DataPoints.Add(CStr(Datum), CDbl(db.Events_numbers))
        Next

        GunaChart1.Refresh()
    End Sub

    Private Sub bt_day1_Click(sender As Object, e As EventArgs) Handles bt_day1.Click
        graphen24(dtp_1day.Value)
        dtp_1day.Visible = True
        bt_refresh1.Visible = True
        bt_day1.BackColor = Color.FromArgb(179, 230, 251)
        bt_day7.BackColor = Color.FromArgb(3, 169, 243)
        bt_day30.BackColor = Color.FromArgb(3, 169, 243)
        bt_day100.BackColor = Color.FromArgb(3, 169, 243)
    End Sub

    Private Sub bt_day7_Click(sender As Object, e As EventArgs) Handles bt_day7.Click
        ' This button plots 10 days, not 7.
        graphen(10)
        dtp_1day.Visible = False
        bt_refresh1.Visible = False
        bt_day7.BackColor = Color.FromArgb(179, 230, 251)
        bt_day1.BackColor = Color.FromArgb(3, 169, 243)
        bt_day30.BackColor = Color.FromArgb(3, 169, 243)
        bt_day100.BackColor = Color.FromArgb(3, 169, 243)
    End Sub

    Private Sub bt_day30_Click(sender As Object, e As EventArgs) Handles bt_day30.Click
        graphen(30)
        dtp_1day.Visible = False
        bt_refresh1.Visible = False
        bt_day30.BackColor = Color.FromArgb(179, 230, 251)
        bt_day7.BackColor = Color.FromArgb(3, 169, 243)
        bt_day1.BackColor = Color.FromArgb(3, 169, 243)
        bt_day100.BackColor = Color.FromArgb(3, 169, 243)
    End Sub

    Private Sub bt_day100_Click(sender As Object, e As EventArgs) Handles bt_day100.Click
        graphen(100)
        dtp_1day.Visible = False
        bt_refresh1.Visible = False
        bt_day100.BackColor = Color.FromArgb(179, 230, 251)
        bt_day7.BackColor = Color.FromArgb(3, 169, 243)
        bt_day1.BackColor = Color.FromArgb(3, 169, 243)
        bt_day30.BackColor = Color.FromArgb(3, 169, 243)
    End Sub

    Private Sub bt_refresh1_Click(sender As Object, e As EventArgs) Handles bt_refresh1.Click
        graphen24(dtp_1day.Value)
    End Sub

    Private Sub dgv_data_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_data.CellDoubleClick
        Dim rows As Integer = dgv_data.CurrentRow.Index
        Dim str As String = ""
        str = CStr(dgv_data.Item(0, rows).Value())
        ' CStr of an empty cell gives "", so rows without a first-column value open nothing.
        If Not str = "" Then
            ' Fills the default instance of the details form from grid columns 5, 2, 1, 4 and 3.
            ' If that form is already open, its fields are overwritten.
            FR_Analyse_Events_Details.tb_date.Text = CStr(dgv_data.Item(5, rows).Value())
            FR_Analyse_Events_Details.tb_event.Text = CStr(dgv_data.Item(2, rows).Value())
            FR_Analyse_Events_Details.tb_eventid.Text = CStr(dgv_data.Item(1, rows).Value())
            FR_Analyse_Events_Details.tb_message.Text = CStr(dgv_data.Item(4, rows).Value())
            FR_Analyse_Events_Details.tb_source.Text = CStr(dgv_data.Item(3, rows).Value())
            FR_Analyse_Events_Details.Show()
        End If
    End Sub

    Private Sub bt_settings_Click(sender As Object, e As EventArgs) Handles bt_settings.Click
        ' The id is assigned before Show so the settings form has it when it loads.
        FR_Settings_Events.event_id = Event_ID
        FR_Settings_Events.Show()
    End Sub
    Private Sub bt_reset_alarm_Click(sender As Object, e As EventArgs) Handles bt_reset_alarm.Click
        Dim db As CL_DB_Events = New CL_DB_Events
        db.Alarm_Reset(CStr(Event_ID))
        MsgBox("Reset successful")
        ' Marks the form as changed so that closing it reloads Form1's grid with the cleared
        ' alarm.
        change = True
    End Sub


End Class
