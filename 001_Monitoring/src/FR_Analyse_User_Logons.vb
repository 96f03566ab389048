''' <summary>
''' Lists one user's logons and logoffs. The caller sets sensor_id and User (the user's id)
''' before showing the form.
''' </summary>
Public Class FR_Analyse_User_Logons
    Public sensor_id As String
    Public User As String

    Private Sub FR_Analyse_User_Logons_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim wmi As New CL_DB_User
        dgv_logons.Rows.Clear()
        wmi.Sensor_Analyse_Logons_auslesen_for_user(sensor_id, CInt(User))
        For i = 0 To wmi.logons_counter - 1
            dgv_logons.Rows.Add(New Object() {wmi.logons(i, 1), wmi.logons(i, 2), wmi.logons(i, 3)})
        Next
    End Sub

    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub
End Class
