''' <summary>
''' Closes this window when the bt_close button raises its Click event.
''' </summary>
Public Class FR_Analyse_Events_Details

    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub
End Class
