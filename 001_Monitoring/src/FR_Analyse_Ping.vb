''' <summary>
''' Shows one ping sensor's chart and lets the user toggle its sensor and mail flags, reset its
''' alarm, delete it or open its settings. Ping_ID must be set before the form loads, because every
''' handler passes it to a freshly created CL_DB_PING. Load reads the three database flags to set
''' the button captions and the reset button's visibility, then draws the 24-hour view for today.
''' The day buttons switch between the hourly view (graphen24 then grap_erstellen_24h) and the
''' multi-day views (graphen then grap_erstellen), light-highlighting the chosen button. The change
''' flag records edits so that closing the form reloads Form1's grid.
''' </summary>
Public Class FR_Analyse_Ping
    ''' <summary>
    ''' Key of the sensor shown here; it is compared with the first column of each sensor_ping row
    ''' and passed to every database call.
    ''' </summary>
    Public Ping_ID As Double

    ''' <summary>
    ''' Cleared on Load and set by the toggles and the alarm reset; bt_close reads it to decide
    ''' whether Form1.DGV_einlesen runs.
    ''' </summary>
    Public change As Boolean

    Private Sub FR_Analyse_Ping_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Db_ping As New CL_DB_PING
        Dim einheit As String = ""

        change = False

        If Db_ping.Mail_aktiv(Ping_ID) = True Then
            bt_mail_aktiv.Text = "Disable Mail Notification"
        Else
            bt_mail_aktiv.Text = "Enable Mail Notification"
        End If

        If Db_ping.Sensor_Status_aktiv(Ping_ID) = True Then
            bt_sensor_aktiv.Text = "Disable Sensor"
        Else
            bt_sensor_aktiv.Text = "Enable Sensor"
        End If

        ' The reset button shows only while the alarm status is true; clicking it does not hide it
        ' again.
        If Db_ping.Get_Alarm_Status(Ping_ID) = True Then
            bt_reset_alarm.Visible = True
        Else
            bt_reset_alarm.Visible = False
        End If

        dtp_1day.Value = Date.Now

        graphen24(dtp_1day.Value)

        dtp_1day.Visible = True
        bt_refresh1.Visible = True

        ' The light colour marks the selected range and the darker one the others; each day button
        ' handler repeats this pattern for its own button.
        bt_day1.BackColor = Color.FromArgb(179, 230, 251)
        bt_day7.BackColor = Color.FromArgb(3, 169, 243)
        bt_day30.BackColor = Color.FromArgb(3, 169, 243)
        bt_day100.BackColor = Color.FromArgb(3, 169, 243)
    End Sub


    Private Sub graphen(Tage As Integer)
        Dim Db_ping As New CL_DB_PING
        Dim i As Integer
        Dim einheit As String = ""

        Db_ping.Sensor_PING_auslesen()

        ' Scans every loaded ping sensor; if any row's first column equals Ping_ID the unit
        ' becomes "ms", otherwise it stays empty.
        Do Until i >= Db_ping.Sensor_PING_Counter
            If CDbl(Db_ping.sensor_ping(i, 0)) = Ping_ID Then
                einheit = "ms"
            End If
            i += 1
        Loop

        grap_erstellen(Tage, einheit)
    End Sub
    Public Sub graphen24(datum As Date)
        Dim Db_ping As New CL_DB_PING
        Dim i As Integer
        Dim einheit As String = ""

        Db_ping.Sensor_PING_auslesen()

        Do Until i >= Db_ping.Sensor_PING_Counter
            If CDbl(Db_ping.sensor_ping(i, 0)) = Ping_ID Then
                einheit = "ms"
            End If
            i += 1
        Loop

        grap_erstellen_24h(datum.ToShortDateString, einheit)
    End Sub
    Private Sub grap_erstellen(tage As Integer, Einheit As String)
        Dim Db_ping As New CL_DB_PING
        Dim i As Integer
        Dim tag As Date
        Dim j As Double
        Dim zaehler As Double
        Dim wert As Double

        zaehler = 1

        wert = -50

        GunaSplineDataset1.DataPoints.Clear()
        GunaSplineDataset2.DataPoints.Clear()

        ' Runs from oldest to newest: with tage = 3, i = 0, 1, 2 gives j = 3, 2, 1, so the points
        ' are today minus 3, 2 and 1 days, and today itself is not plotted.
        Do Until i >= tage
            j = tage - i
            tag = Date.Today.AddDays(j * -1)
            ' This call leaves that day's value in Db_ping.Status, which is read on the next line.
            Db_ping.Sensor_graph_Volume_auslesen(Ping_ID, tag)
            GunaSplineDataset1.DataPoints.Add(tag, Db_ping.Status)
            ' The second dataset is a flat line at -50 sharing the same x values as the readings.
            GunaSplineDataset2.DataPoints.Add(tag, wert)
            i += 1
        Loop

        GunaChart1.Refresh()
    End Sub

    Private Sub grap_erstellen_24h(datum As Date, Einheit As String)
        Dim Db_ping As New CL_DB_PING
        Dim i As Integer
        Dim zaehler As Double
        Dim wert As Double

        zaehler = 1

        wert = -50

        GunaSplineDataset1.DataPoints.Clear()
        GunaSplineDataset2.DataPoints.Clear()

        ' One point per hour index from 0 to 23, so the x axis holds the hour number rather than a
        ' date.
        Do Until i >= 24
            Db_ping.Sensor_graph_Volume_auslesen24(Ping_ID, datum, i)
            GunaSplineDataset1.DataPoints.Add(i, Db_ping.Status)
            GunaSplineDataset2.DataPoints.Add(i, wert)
            i += 1
        Loop
    End Sub

    Private Sub bt_close_Click_1(sender As Object, e As EventArgs) Handles bt_close.Click
        If change = True Then
            Form1.DGV_einlesen()
        End If

        Close()
    End Sub

    ''' <summary>
    ''' The sensor is deleted without confirmation, then Form1's grid is reloaded at once, so the
    ''' change flag is not needed here.
    ''' </summary>
    Private Sub bt_sensor_delete_Click(sender As Object, e As EventArgs) Handles bt_sensor_delete.Click
        Dim Db_ping As New CL_DB_PING

        Db_ping.Sensor_Loeschen(Ping_ID)
        MsgBox("sensor successfully deleted")
        Form1.DGV_einlesen()
        Close()
    End Sub

    ''' <summary>
    ''' Reads the flag, writes the opposite value as 0 or 1, then reads it again so the caption
    ''' matches what the database now holds.
    ''' </summary>
    Private Sub bt_sensor_aktiv_Click(sender As Object, e As EventArgs) Handles bt_sensor_aktiv.Click
        Dim Db_ping As New CL_DB_PING

        If Db_ping.Sensor_Status_aktiv(Ping_ID) = True Then
            Db_ping.Sensor_Aktiv_Status_Update(Ping_ID, 0)
        Else
            Db_ping.Sensor_Aktiv_Status_Update(Ping_ID, 1)
        End If

        If Db_ping.Sensor_Status_aktiv(Ping_ID) = True Then
            bt_sensor_aktiv.Text = "Disable Sensor"
        Else
            bt_sensor_aktiv.Text = "Enable Sensor"
        End If

        change = True
    End Sub

    Private Sub bt_mail_aktiv_Click(sender As Object, e As EventArgs) Handles bt_mail_aktiv.Click
        Dim Db_ping As New CL_DB_PING

        If Db_ping.Mail_aktiv(Ping_ID) = True Then
            Db_ping.Mail_Aktiv_Update(Ping_ID, 0)
        Else
            Db_ping.Mail_Aktiv_Update(Ping_ID, 1)
        End If

        If Db_ping.Mail_aktiv(Ping_ID) = True Then
            bt_mail_aktiv.Text = "Disable Mail Notification"
        Else
            bt_mail_aktiv.Text = "Enable Mail Notification"
        End If

        change = True
    End Sub

    Private Sub bt_settings_Click(sender As Object, e As EventArgs) Handles bt_settings.Click
        ' The default FR_Settings_Ping instance gets the ID before Show so it opens for this
        ' sensor.
        FR_Settings_Ping.Ping_ID = Ping_ID
        FR_Settings_Ping.Show()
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
        graphen(10)
        ' The date picker and refresh button only apply to the hourly view, so the multi-day views
        ' hide them.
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
        ' Changing the picker alone does not redraw; this redraws the hourly view for the picker's
        ' current date.
        graphen24(dtp_1day.Value)
    End Sub

    Private Sub bt_reset_alarm_Click(sender As Object, e As EventArgs) Handles bt_reset_alarm.Click
        Dim db_mem As New CL_DB_PING

        db_mem.Alarm_Reset(Ping_ID)

        MsgBox("Reset successful")
        change = True
    End Sub
End Class
