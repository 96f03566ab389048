''' <summary>
''' Lets the user move from this form to the settings import form, the settings export form or back
''' to the settings form. Each switch shows the target form and then closes this one.
''' </summary>
Public Class FR_ImportExport
    Private Sub bt_close_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bt_import_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bt_import_Click_1(sender As Object, e As EventArgs) Handles bt_import.Click
        FR_Settings_Import.Show()
        Me.Close()
    End Sub

    Private Sub bt_export1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bt_close_Click_1(sender As Object, e As EventArgs) Handles bt_close.Click
        FR_Settings.Show()
        Me.Close()
    End Sub

    Private Sub bt_export_Click(sender As Object, e As EventArgs) Handles bt_export.Click
        FR_Settings_Export.Show()
        Me.Close()
    End Sub
End Class
