''' <summary>
''' Loads one DHCP sensor's settings into the form, with a count from 0 to 249 and an update
''' interval, and saves them back through CL_DB_DHCP on bt_add. After saving, it refreshes the main
''' grid and resets the analysis form to today's 24-hour view. It can also open the mail settings
''' form with this sensor's placeholders. dhcp_id must be set before the form loads, because Load
''' reads it.
''' </summary>
Public Class FR_Settings_DHCP

    ''' <summary>
    ''' Untyped, so it holds an Object; bt_mail converts it with CInt.
    ''' </summary>
    Public dhcp_id
    Private Sub FR_Settings_DHCP_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim clsql As New CL_DB_DHCP
        For i As Integer = 0 To 249
            cb_anzhal.Items.Add(i)
        Next

        clsql.Sensor_auslesen_one(dhcp_id)  'only values for one sensor


        cb_anzhal.StartIndex = clsql.DHCP_One(1)
        cb_anzhal.Text = clsql.DHCP_One(1)
        tb_interval.Text = clsql.Get_Update_Interval_dhcp(dhcp_id)
    End Sub

    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub

    Private Sub bt_add_Click(sender As Object, e As EventArgs) Handles bt_add.Click
        Dim clsql As New CL_DB_DHCP
        ' The count and the interval are saved in separate blocks, so a numeric interval is still
        ' saved and confirmed even when no count is chosen.
        If cb_anzhal.Text <> "" Then
            clsql.DHCP_Sensor_Update(dhcp_id, cb_anzhal.Text)

            Form1.DGV_einlesen()

            ' The day1 button gets the light highlight colour, and the other range buttons get the
            ' darker one.
            FR_Analyse_DHCP_IP.graphen24(System.DateTime.Today)
            FR_Analyse_DHCP_IP.dtp_1day.Visible = True
            FR_Analyse_DHCP_IP.bt_refresh1.Visible = True
            FR_Analyse_DHCP_IP.bt_day1.BackColor = Color.FromArgb(179, 230, 251)
            FR_Analyse_DHCP_IP.bt_day7.BackColor = Color.FromArgb(3, 169, 243)
            FR_Analyse_DHCP_IP.bt_day30.BackColor = Color.FromArgb(3, 169, 243)
            FR_Analyse_DHCP_IP.bt_day100.BackColor = Color.FromArgb(3, 169, 243)

            Me.Close()
        Else
            MsgBox("Please choose a number of available IPs")
        End If

        If tb_interval.Text <> "" Then
            ' Non-numeric text is skipped without a message, and CInt rounds decimals, so "2.5"
            ' becomes 2.
            If IsNumeric(tb_interval.Text) = True Then
                clsql.Interval_Update_DHCP(dhcp_id, CInt(tb_interval.Text))
                MsgBox("Update sucessful.")
                Me.Close()
            End If
        End If


    End Sub

    Private Sub bt_mail_Click(sender As Object, e As EventArgs) Handles bt_mail.Click
        FR_Settings_Sensor_Mail.sensorname = "dhcp_ip"
        FR_Settings_Sensor_Mail.sensor_id = CInt(dhcp_id)
        ' The rows are cleared first, so repeated clicks don't add the placeholders twice.
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Clear()
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$computername", "this will be replaced by the name of this machine example -SRV01-")
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$dhcptime", "this will be replaced by the date & time when the sensor is triggered -" & Date.Now & "-")
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$dhcpstatus", "this will be replaced by the count of free ip addresses -10-")

        FR_Settings_Sensor_Mail.Show()

    End Sub
End Class
