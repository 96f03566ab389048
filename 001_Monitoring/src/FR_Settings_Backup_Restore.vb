''' <summary>
''' Navigation screen for the backup and restore settings, where each button opens the settings,
''' restore or backup form and then closes this one.
''' </summary>
Public Class FR_Settings_Backup_Restore


    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        FR_Settings.Show()
        Me.Close()
    End Sub

    Private Sub bt_restore_Click(sender As Object, e As EventArgs) Handles bt_restore.Click
        FR_Settings_Backup_Restore_Restore.Show()
        Me.Close()
    End Sub

    Private Sub bt_backup_Click(sender As Object, e As EventArgs) Handles bt_backup.Click
        FR_Settings_Backup_Restore_Backup.Show()
        Me.Close()
    End Sub
End Class
