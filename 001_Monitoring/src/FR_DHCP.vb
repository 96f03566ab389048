' Shows whether the DHCP service is running and lets the user register service and free-IP sensors
' for it. On load it places the count box and fills it with choices, and shows the free-address
' count only when the service runs. On add it stores the ticked sensors, then refreshes services
' and the main form's grid before closing.
Imports System.ServiceProcess
Imports System.Windows.Forms.DataVisualization.Charting
Imports Guna.Charts
Imports Guna.Charts.WinForms
Public Class FR_DHCP
    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        FR_Sensors_WindowsServer.Show()
        Me.Close()
    End Sub

    Private Sub FR_DHCP_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim DHCPklasse As New CL_DHCP
        Dim lbright As Double = 0
        ' The box's X is Label3's width plus 130 pixels, so a 100-pixel label puts it at 230.
        lbright = Label3.Width + 130
        cb_anzhal.Location = New Point(CInt(lbright), 38)
        If DHCPklasse.DHCP_running() Then
            lb_sc.Text = "Service status: running"
            lb_sc.ForeColor = Color.Green
            lb_free.Text = "Free IP Addresses: " & DHCPklasse.Free_IPs()
        Else
            lb_sc.Text = "Service status: stopped"
            lb_sc.ForeColor = Color.Red
        End If


        ' Offers 250 thresholds, 0 through 249.
        For i As Integer = 0 To 249
            cb_anzhal.Items.Add(i)
        Next
    End Sub

    Private Sub bt_add_Click(sender As Object, e As EventArgs) Handles bt_add.Click
        Dim DHCPdbklasse As New CL_DB_DHCP
        Dim DHCPklasse As New CL_DHCP
        Dim enteropfinfo As Integer = 0
        If cb_service.Checked Then
            DHCPdbklasse.Sensor_Service_eintragen()
        End If
        If cb_ip.Checked Then

            If cb_anzhal.Text <> "" Then

                DHCPdbklasse.Sensor_DHCP_eintragen(cb_anzhal.Text)
            Else
                ' Setting the flag keeps the form open so a count can still be chosen.
                enteropfinfo = 1
                MsgBox("Please choose a number of available IPs")
            End If
        End If
        If enteropfinfo = 0 Then
            DHCPklasse.services_aktualisieren_aktiv()
            Form1.DGV_einlesen()

            Me.Close()
        End If
    End Sub

    Private Sub FR_DHCP_Shown(sender As Object, e As EventArgs) Handles Me.Shown

    End Sub
End Class
