''' <summary>
''' On load, enables the DHCP and RDS buttons only when CL_DHCP.DHCP_Exist and
''' CL_User.RDS_Service_exist return True, and otherwise disables each one and shows its label;
''' every button opens another form and then closes this one.
''' </summary>
Public Class FR_Sensors_WindowsServer
    Private Sub FR_Sensors_WindowsServer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim WMI As New CL_DHCP
        Dim User As New CL_User
        If WMI.DHCP_Exist = False Then
            bt_dhcp.Enabled = False
            lb_dhcp.Visible = True
        Else
            bt_dhcp.Enabled = True
            lb_dhcp.Visible = False
        End If
        If User.RDS_Service_exist = False Then
            bt_rds.Enabled = False
            lb_rds.Visible = True
        Else
            bt_rds.Enabled = True
            lb_rds.Visible = False
        End If
    End Sub

    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        ' The next form is shown before Me.Close, and the DHCP and RDS buttons follow the same
        ' order.
        FR_Sensros.Show()
        Me.Close()
    End Sub

    Private Sub bt_dhcp_Click(sender As Object, e As EventArgs) Handles bt_dhcp.Click
        FR_DHCP.Show()
        Me.Close()
    End Sub

    Private Sub bt_rds_Click(sender As Object, e As EventArgs) Handles bt_rds.Click
        FR_RDS.Show()
        Me.Close()
    End Sub

End Class
