''' <summary>
''' The mail server settings. FR_Settings fills the fields and SMTP_ID from data1 before showing
''' the form.
''' </summary>
Public Class FR_Settings_Mail

    ''' <summary>
    ''' The ID of the [Smtp] row that Save overwrites.
    ''' </summary>
    Public SMTP_ID As Integer

    Private Sub bt_save_Click(sender As Object, e As EventArgs) Handles bt_save.Click
        Dim db As New CL_DB_Settings
        Dim ssl As Integer = 0

        If CB_SSL.Checked = True Then
            ssl = 1
        End If

        ' A port that is not a number is stored as 0, which FR_Settings shows as 25.
        db.SMTP_Daten_Update(SMTP_ID, TXB_SMTPServer.Text, TXB_FromMail.Text, TXB_FromName.Text, TXB_Username.Text, TXB_Password.Text, ssl, CInt(Val(TXB_Port.Text)), CB_TLS.SelectedIndex)

        ' An empty server or the placeholder "smtp.server.com" counts as not set up, as in
        ' Form1_Load. The text with its separator is removed first, as the recipient form does.
        If TXB_SMTPServer.Text = "smtp.server.com" Or TXB_SMTPServer.Text = "" Then
            Form1.Status_Mail_Server = False
        Else
            Form1.Status_Mail_Server = True
            Form1.lb_demo.Text = Replace(Form1.lb_demo.Text, "  |  CHECK MAIL SERVER SETTINGS", "")
            Form1.lb_demo.Text = Replace(Form1.lb_demo.Text, "CHECK MAIL SERVER SETTINGS  |  ", "")
            Form1.lb_demo.Text = Replace(Form1.lb_demo.Text, "CHECK MAIL SERVER SETTINGS", "")
        End If

        If Form1.Status_Mail_Server = False Then
            FR_Settings.bt_mail.FillColor = Color.Orange
        Else
            FR_Settings.bt_mail.FillColor = Color.FromArgb(3, 169, 243)
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' Sends a test mail with the values as they stand in the form, saved or not.
    ''' </summary>
    Private Sub bt_test_Click(sender As Object, e As EventArgs) Handles bt_test.Click
        Dim fr_mail As New FR_Testmail

        fr_mail.smtp_server = TXB_SMTPServer.Text
        fr_mail.smtp_user = TXB_Username.Text
        fr_mail.smtp_password = TXB_Password.Text
        fr_mail.from_name = TXB_FromName.Text
        fr_mail.from_mail = TXB_FromMail.Text
        fr_mail.port = TXB_Port.Text
        If CB_SSL.Checked = True Then
            fr_mail.ssl = 1
        Else
            fr_mail.ssl = 0
        End If
        fr_mail.tls = CB_TLS.SelectedIndex
        fr_mail.Subject = "Test Mail"
        fr_mail.Body = "This is a test mail of the mail server settings."

        fr_mail.ShowDialog()
    End Sub

    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub
End Class
