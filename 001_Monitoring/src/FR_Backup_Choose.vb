''' <summary>
''' Offers a choice between opening the backup form and returning to FR_Sensros, and closes itself
''' either way.
''' </summary>
Public Class FR_Backup_Choose
    Private Sub bt_backup_Click(sender As Object, e As EventArgs) Handles bt_backup.Click
        FR_Backup.Show()
        Me.Close()
    End Sub

    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        FR_Sensros.Show()
        Me.Close()
    End Sub
End Class
