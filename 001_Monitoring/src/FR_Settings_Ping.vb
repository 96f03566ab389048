''' <summary>
''' Edits a single ping sensor, identified by Ping_ID, which the caller sets before the form loads.
''' On load it reads the sensor's target and update interval from the database into the textboxes.
''' The test button pings the entered target and shows either the round-trip time or that the target
''' is unavailable. Saving writes the target and refreshes the main grid and the ping analysis view
''' to today's one-day range, then saves the interval if it is numeric. The mail button fills the
''' placeholder list of the sensor mail settings form and shows it.
''' </summary>
Public Class FR_Settings_Ping
    ''' <summary>
    ''' Key for every database call on this form; it keeps whatever value the caller assigns before
    ''' showing the form.
    ''' </summary>
    Public Ping_ID As Double

    Private Sub FR_Settings_Ping_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim _DB_Ping As New CL_DB_PING
        '--------------------------------------------------------------------------------------------- get sensor data and fill textboxes
        _DB_Ping.Sensor_auslesen_one(Ping_ID)

        ' Column 1 of the sensor row loaded in the previous step is shown as the target address.
        tb_ip.Text = _DB_Ping.Ping_One.Item(1)
        tb_interval.Text = _DB_Ping.Get_Update_Interval(Ping_ID)
    End Sub

    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub

    Private Sub bt_test_Click(sender As Object, e As EventArgs) Handles bt_test.Click
        Dim _Ping As New CL_Ping
        Dim ping_output As Double = 0
        '----------------------------------------------------------------------------------------- test connection to ping
        If tb_ip.Text <> "" Then
            ping_output = _Ping.Pinger(tb_ip.Text)
            ' Pinger returns -100 when there is no reply; any other value is shown as
            ' milliseconds, so a reply of 12 shows "12 ms" in green.
            If ping_output = -100 Then
                lb_status.Text = "not available"
                lb_status.ForeColor = Color.Red
            Else
                lb_status.Text = ping_output & " ms"
                lb_status.ForeColor = Color.Green
            End If
        End If
    End Sub

    Private Sub bt_add_Click(sender As Object, e As EventArgs) Handles bt_add.Click
        Dim _DB_Ping As New CL_DB_PING
        '----------------------------------------------------------------------------------------- check input and update sensor
        If tb_ip.Text <> "" Then
            _DB_Ping.PING_Sensor_Update(Ping_ID, tb_ip.Text)
            Form1.DGV_einlesen()
            ' Rebuilds the analysis chart for today and highlights only the one-day button, so the
            ' view matches the one-day range.
            FR_Analyse_Ping.graphen24(Date.Today)
            FR_Analyse_Ping.dtp_1day.Visible = True
            FR_Analyse_Ping.bt_refresh1.Visible = True
            FR_Analyse_Ping.bt_day1.BackColor = Color.FromArgb(179, 230, 251)
            FR_Analyse_Ping.bt_day7.BackColor = Color.FromArgb(3, 169, 243)
            FR_Analyse_Ping.bt_day30.BackColor = Color.FromArgb(3, 169, 243)
            FR_Analyse_Ping.bt_day100.BackColor = Color.FromArgb(3, 169, 243)
            Me.Close()
        Else
            MsgBox("Please insert a valid domain name or IP address")
            Exit Sub
        End If

        ' The interval is saved only when the field is non-empty and numeric; otherwise this step
        ' is skipped without a message.
        If tb_interval.Text <> "" Then

            If IsNumeric(tb_interval.Text) Then
                _DB_Ping.Interval_Update(Ping_ID, tb_interval.Text)
                MsgBox("Update sucessful.")
                Me.Close()
            End If
        End If
    End Sub

    Private Sub bt_mail_Click(sender As Object, e As EventArgs) Handles bt_mail.Click
        '----------------------------------------------------------------------------------------- fill placeholder datagrid
        FR_Settings_Sensor_Mail.sensorname = "ping"
        FR_Settings_Sensor_Mail.sensor_id = Ping_ID
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Clear()
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$computername", "this will be replaced by the name of this machine example -SRV01-")
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$pingtime", "this will be replaced by the date & time when the sensor is triggered -" & DateTime.Now & "-")
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$pingstatus", "this will be replaced by the value when the sensor is triggered -is unavailable-")
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$pingfor", "this will be replaced by the ip address or dns name of the destination -www.google.de-")
        FR_Settings_Sensor_Mail.Show()
    End Sub
End Class
