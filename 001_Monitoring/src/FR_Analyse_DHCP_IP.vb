''' <summary>
''' Shows the recorded values of one DHCP sensor, picked by DHCP_ID, which the caller must set
''' before the form loads. On load it asks CL_DB_DHCP for the mail, sensor and alarm state to label
''' the buttons, then draws the hourly view for today. The range buttons switch between an hourly
''' chart for a chosen date and a daily chart over a count of days, and each one highlights itself.
''' The reset and toggle buttons write to the database and set change, so closing reloads Form1's
''' grid only after an edit.
''' </summary>
Public Class FR_Analyse_DHCP_IP
    ''' <summary>
    ''' Key for every database call on this form; it is empty unless the opener assigns it before
    ''' the form loads.
    ''' </summary>
    Public DHCP_ID As String
    ''' <summary>
    ''' Set by reset and toggle actions and read by bt_close_Click to decide whether Form1's grid
    ''' must be reloaded.
    ''' </summary>
    Public change As Boolean
    Private Sub FR_Analyse_DHCP_IP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim db As New CL_DB_DHCP
        Dim i As Integer = 0
        Dim last As Double = 0
        Dim volume As String = ""

        ' Cleared on each load, so only actions taken during this showing of the form trigger a
        ' reload on close.
        change = False

        'Settings einlesen
        'Mail aktive
        If db.Mail_aktiv_DHCP(Me.DHCP_ID) = True Then
            bt_mail_aktiv.Text = "Disable Mail Notification"
        Else
            bt_mail_aktiv.Text = "Enable Mail Notification"
        End If

        'Sensor aktive
        If db.Sensor_DHCP_Status_aktiv(Me.DHCP_ID) = True Then
            bt_sensor_aktiv.Text = "Disable Sensor"
        Else
            bt_sensor_aktiv.Text = "Enable Sensor"
        End If

        'Alarm reset
        If db.Get_Alarm_Status_DHCP(Me.DHCP_ID) = True Then
            bt_reset_alarm.Visible = True
        Else
            bt_reset_alarm.Visible = False
        End If

        dtp_1day.Value = Date.Now()
        graphen24(dtp_1day.Value)
        dtp_1day.Visible = True
        bt_refresh1.Visible = True
        ' The light colour marks the active range button and the darker blue marks the others;
        ' every range handler below uses the same pair.
        bt_day1.BackColor = Color.FromArgb(179, 230, 251)
        bt_day7.BackColor = Color.FromArgb(3, 169, 243)
        bt_day30.BackColor = Color.FromArgb(3, 169, 243)
        bt_day100.BackColor = Color.FromArgb(3, 169, 243)
    End Sub
    Public Sub graphen(Tage As Integer)
        Dim sensorIPs As New CL_DB_DHCP
        Dim i As Integer = 0
        Dim last As Double = 0
        Dim volume As String = ""

        'Sensor einlesen
        sensorIPs.Sensor_DHCP_auslesen()

        ' volume becomes "IPs" when any row's first column matches DHCP_ID, and stays empty
        ' otherwise; it is then passed on as the unit.
        For i = 0 To sensorIPs.DHCP_counter - 1
            If sensorIPs.DHCP(i, 0) = Me.DHCP_ID Then
                volume = "IPs"
            End If
        Next
        grap_erstellen(Tage, volume)
    End Sub
    Public Sub graphen24(datum As Date)
        Dim sensorIPs As New CL_DB_DHCP
        Dim i As Integer = 0
        Dim last As Double = 0
        Dim volume As String = ""

        'Sensor einlesen
        sensorIPs.Sensor_DHCP_auslesen()

        For i = 0 To sensorIPs.DHCP_counter - 1
            If sensorIPs.DHCP(i, 0) = Me.DHCP_ID Then
                volume = "IPs"
            End If
        Next
        ' Converting to a short date string and back to the Date parameter drops the time of day,
        ' so the hourly query gets the picked date at midnight.
        grap_erstellen_24h(datum.ToShortDateString(), volume)
    End Sub
    Private Sub grap_erstellen(tage As Integer, Einheit As String)
        Dim sensorIPs As New CL_DB_DHCP
        Dim i As Integer = 0
        Dim datum As DateTime
        Dim status As Double = 0
        Dim yuser As Double = 0
        Dim diff As Double = 0
        Dim diffb As Double = 0
        Dim diff_soll As Double = 1
        Dim schwellwert As Double = 0

        ' The threshold is read once and drawn as a flat second line next to the values.
        schwellwert = sensorIPs.Graop_Schwellwert_DHCP(Me.DHCP_ID)

        GunaSplineDataset1.DataPoints.Clear()
        GunaSplineDataset2.DataPoints.Clear()

        ' Builds the days oldest first and stops before today: with tage = 30, i = 0 gives diff 30
        ' (today minus 30 days) and i = 29 gives diff 1 (yesterday).
        For i = 0 To tage - 1
            diff = tage - i
            datum = Date.Today.AddDays(diff * -1)
            ' Each call refills sensorIPs.status, so the value must be read right after the call
            ' for the same date.
            sensorIPs.Sensor_graph_Volume_auslesen(Me.DHCP_ID, datum)

            GunaSplineDataset1.DataPoints.Add(datum, sensorIPs.status)
            GunaSplineDataset2.DataPoints.Add(datum, schwellwert)
        Next

        GunaChart1.Refresh()
    End Sub
    Private Sub grap_erstellen_24h(datum As Date, Einheit As String)
        Dim sensorIPs As New CL_DB_DHCP
        Dim i As Integer = 0
        Dim status As Double = 0
        Dim yuser As Double = 0
        Dim diff As Double = 0
        Dim diffb As Double = 0
        Dim diff_soll As Double = 1
        Dim schwellwert As Double = 0

        schwellwert = sensorIPs.Graop_Schwellwert_DHCP(Me.DHCP_ID)

        GunaSplineDataset1.DataPoints.Clear()
        GunaSplineDataset2.DataPoints.Clear()

        ' Plots one point per hour, 0 to 23, with the hour as the x value.
        For i = 0 To 23
            sensorIPs.Sensor_graph_Volume_auslesen24(Me.DHCP_ID, datum, i)

            GunaSplineDataset1.DataPoints.Add(i, sensorIPs.status)
            GunaSplineDataset2.DataPoints.Add(i, schwellwert)
        Next
    End Sub
    Private Sub bt_reset_alarm_Click(sender As Object, e As EventArgs) Handles bt_reset_alarm.Click
        Dim DB As New CL_DB_DHCP
        DB.Alarm_DHCP_Reset(Me.DHCP_ID)
        MsgBox("Reset successful")
        change = True
    End Sub
    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        ' The grid is reloaded only after a change, so closing without edits skips a database
        ' read.
        If Me.change = True Then
            Form1.DGV_einlesen()
        End If
        Me.Close()
    End Sub
    Private Sub bt_sensor_delete_Click(sender As Object, e As EventArgs) Handles bt_sensor_delete.Click
        Dim db As New CL_DB_DHCP
        db.Sensor_DHCP_Loeschen(Me.DHCP_ID)
        MsgBox("sensor successfully deleted")
        ' A delete always reloads the grid, since the sensor row has to disappear from Form1.
        Form1.DGV_einlesen()
        Me.Close()
    End Sub

    Private Sub bt_sensor_aktiv_Click(sender As Object, e As EventArgs) Handles bt_sensor_aktiv.Click
        Dim db As New CL_DB_DHCP
        ' The current state is read and its opposite written as 0 or 1. The label is then set from
        ' a second read, so it shows what the database holds.
        If db.Sensor_DHCP_Status_aktiv(Me.DHCP_ID) = True Then
            db.Sensor_DHCP_Aktiv_Status_Update(Me.DHCP_ID, 0)
        Else
            db.Sensor_DHCP_Aktiv_Status_Update(Me.DHCP_ID, 1)
        End If
        If db.Sensor_DHCP_Status_aktiv(Me.DHCP_ID) = True Then
            bt_sensor_aktiv.Text = "Disable Sensor"
        Else
            bt_sensor_aktiv.Text = "Enable Sensor"
        End If
        Me.change = True
    End Sub

    Private Sub bt_mail_aktiv_Click(sender As Object, e As EventArgs) Handles bt_mail_aktiv.Click
        Dim db As New CL_DB_DHCP
        If db.Mail_aktiv_DHCP(Me.DHCP_ID) = True Then
            db.Mail_Aktiv_DHCP_Update(Me.DHCP_ID, 0)
        Else
            db.Mail_Aktiv_DHCP_Update(Me.DHCP_ID, 1)
        End If
        If db.Mail_aktiv_DHCP(Me.DHCP_ID) = True Then
            bt_mail_aktiv.Text = "Disable Mail Notification"
        Else
            bt_mail_aktiv.Text = "Enable Mail Notification"
        End If
        Me.change = True
    End Sub

    Private Sub bt_settings_Click(sender As Object, e As EventArgs) Handles bt_settings.Click
        ' The ID is assigned before Show so the settings form's default instance has it when it
        ' opens.
        FR_Settings_DHCP.dhcp_id = Me.DHCP_ID
        FR_Settings_DHCP.Show()
    End Sub


    Private Sub bt_day1_Click(sender As Object, e As EventArgs) Handles bt_day1.Click
        ' Redraws the hourly view for the date picked in dtp_1day, and shows the picker and
        ' refresh button that only this view uses.
        graphen24(dtp_1day.Value)
        dtp_1day.Visible = True
        bt_refresh1.Visible = True
        bt_day1.BackColor = Color.FromArgb(179, 230, 251)
        bt_day7.BackColor = Color.FromArgb(3, 169, 243)
        bt_day30.BackColor = Color.FromArgb(3, 169, 243)
        bt_day100.BackColor = Color.FromArgb(3, 169, 243)
    End Sub

    Private Sub bt_day7_Click(sender As Object, e As EventArgs) Handles bt_day7.Click
        ' The daily views hide the date picker and refresh button because they always count back
        ' from today.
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
End Class
