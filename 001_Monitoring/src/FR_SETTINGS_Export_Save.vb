''' <summary>
''' Lets the user pick a destination with the save dialog, which puts the path in lb_save, then
''' copies a local file named "export" there.
''' </summary>
Public Class FR_SETTINGS_Export_Save
    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        FR_Settings_Export.Show()
        Me.Close()
    End Sub

    Private Sub bt_export_Click(sender As Object, e As EventArgs) Handles bt_export.Click
        ' Runs only after a path has been chosen; a label reading "..." counts as no choice.
        If Not lb_save.Text = "" And Not lb_save.Text = "..." Then
            ' Overwrites any existing file at the destination.
            IO.File.Copy("export", lb_save.Text, True)
            MsgBox("Export successful")
            Me.Close()
        End If
    End Sub

    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        sfd.Filter = "EXPORT Files (*.export*)|*.export"
        sfd.RestoreDirectory = True

        If sfd.ShowDialog() = DialogResult.OK Then
            lb_save.Text = sfd.FileName
        End If
    End Sub

    Private Sub FR_SETTINGS_Export_Save_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
