''' <summary>
''' Lets the user register a host or IP address from tb_ip as a ping sensor, or test it first.
''' Adding stores the address through CL_DB_PING, refreshes active pings through CL_Ping, reloads
''' Form1's grid and closes the form. Testing pings once and shows the result in lb_status.
''' </summary>
Public Class FR_PING
    Private Sub bt_close_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub bt_test_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub bt_add_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub lb_bezeichnung_Click(sender As Object, e As EventArgs) Handles lb_bezeichnung.Click

    End Sub

    Private Sub bt_add_Click_1(sender As Object, e As EventArgs) Handles bt_add.Click
        Dim DB_PING As New CL_DB_PING
        Dim ping As New CL_Ping

        ' The only check is that the text is non-empty, so the address is stored exactly as typed.
        If tb_ip.Text <> "" Then
            ' The sensor is stored before the refresh and the grid reload, so the new row can
            ' appear in Form1.
            DB_PING.Sensor_PING_eintragen(tb_ip.Text)

            ping.PING_aktualisieren_aktiv()

            Form1.DGV_einlesen()

            Me.Close()

        Else
            MsgBox("Please insert a valid domain name or IP address")

        End If




    End Sub

    Private Sub bt_close_Click_1(sender As Object, e As EventArgs) Handles bt_close.Click
        ' Closing returns the user to FR_Sensros.
        FR_Sensros.Show()
        Me.Close()

    End Sub

    Private Sub bt_test_Click_1(sender As Object, e As EventArgs) Handles bt_test.Click
        Dim ping As New CL_Ping
        Dim status As Double = 0

        ' With empty input lb_status keeps whatever it showed before.
        If tb_ip.Text <> "" Then
            status = ping.Pinger(tb_ip.Text)

            ' -100 from Pinger is treated as unreachable, and any other value is shown as
            ' milliseconds; for example, 12 becomes "12 ms" in green.
            If status = -100 Then
                lb_status.Text = "not available"
                lb_status.ForeColor = System.Drawing.Color.Red
            Else
                lb_status.Text = status & " ms"
                lb_status.ForeColor = System.Drawing.Color.Green

            End If

        End If


    End Sub
End Class
