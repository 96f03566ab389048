''' <summary>
''' Serves as a navigation hub where each button handler opens another form through its default
''' instance and then closes this form, so that only the chosen form stays open; bt_close just
''' closes it.
''' </summary>
Public Class FR_Sensros

    Private Sub bt_storage_Click_1(sender As Object, e As EventArgs) Handles bt_storage.Click
        ' Show is called before Close, so the next form is already open when this one goes away,
        ' and every handler below follows the same order.
        Call FR_Storage.Show()
        Call Me.Close()
    End Sub

    Private Sub bt_backup_Click_1(sender As Object, e As EventArgs) Handles bt_backup.Click
        Call FR_Backup.Show()
        Call Me.Close()
    End Sub

    Private Sub bt_services_Click_1(sender As Object, e As EventArgs) Handles bt_services.Click
        Call FR_Services.Show()
        Call Me.Close()
    End Sub

    Private Sub bt_eventlogs_Click_1(sender As Object, e As EventArgs) Handles bt_eventlogs.Click
        Call FR_EventLog.Show()
        Call Me.Close()
    End Sub

    Private Sub bt_snmp_Click_1(sender As Object, e As EventArgs) Handles bt_snmp.Click
        Call FR_SNMP.Show()
        Call Me.Close()
    End Sub

    ''' <summary>
    ''' Despite its name, this handles bt_cpu.Click and opens FR_CPU in the same way as the other
    ''' handlers.
    ''' </summary>
    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles bt_cpu.Click
        Call FR_CPU.Show()
        Call Me.Close()
    End Sub

    Private Sub bt_ping_Click_1(sender As Object, e As EventArgs) Handles bt_ping.Click
        Call FR_PING.Show()
        Call Me.Close()
    End Sub

    Private Sub bt_network_Click_1(sender As Object, e As EventArgs) Handles bt_network.Click
        Call FR_Network.Show()
        Call Me.Close()
    End Sub

    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        Call Me.Close()

    End Sub

    ''' <summary>
    ''' Unlike the others, this has no Handles clause, so it runs only when attached to an event
    ''' elsewhere; it opens FR_RDS.
    ''' </summary>
    Private Sub bt_user_Click(sender As Object, e As EventArgs)
        Call FR_RDS.Show()
        Call Me.Close()
    End Sub

    ''' <summary>
    ''' The button is named bt_roles, but it opens FR_Sensors_WindowsServer.
    ''' </summary>
    Private Sub bt_roles_Click(sender As Object, e As EventArgs) Handles bt_roles.Click
        Call FR_Sensors_WindowsServer.Show()
        Call Me.Close()
    End Sub
End Class
