''' <summary>
''' Acts as a menu where each button opens another form (FR_Sensros, FR_Storage_Available or
''' FR_Smart) and then closes this one.
''' </summary>
Public Class FR_Storage

    Private Sub bt_close_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bt_storage_status_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bt_space_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bt_close_Click_1(sender As Object, e As EventArgs) Handles bt_close.Click
        ' FR_Sensros is shown before Me.Close, so closing this form hands the user back to it.
        FR_Sensros.Show()
        Me.Close()
    End Sub

    Private Sub bt_space_Click_1(sender As Object, e As EventArgs) Handles bt_space.Click
        FR_Storage_Available.Show()
        Me.Close()
    End Sub

    Private Sub bt_storage_status_Click_1(sender As Object, e As EventArgs) Handles bt_storage_status.Click
        FR_Smart.Show()
        Me.Close()
    End Sub
End Class
