''' <summary>
''' The RDS service history. FR_Analyse_RDS fills dgv_service before showing this form, so Load
''' leaves the grid as it is.
''' </summary>
Public Class FR_Analyse_RDS_Services

    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub
End Class
