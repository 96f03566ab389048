' Sends a single test email from a dialog and reports the outcome in lb_status. The caller sets
' the public SMTP fields, Subject and Body before showing the form. On send, the address is
' checked with CL_Mail. The mail is then sent either with those fields or, when no real server was
' supplied, with the settings CL_Mail reads itself.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class FR_Testmail

    ''' <summary>
    ''' Fields filled by the caller before sending; port stays text until the send button converts
    ''' it.
    ''' </summary>
    Public smtp_server As String
    Public smtp_user As String
    Public smtp_password As String
    Public from_name As String
    Public from_mail As String
    Public port As String
    Public ssl As Integer
    Public Body As String
    Public Subject As String
    Public db_update As Integer
    Public Update_ID As Integer

    Public tls As Integer

    Private Sub bt_close_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub bt_send_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub FR_Testmail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lb_status.BackColor = Color.White
    End Sub

    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        Me.Close()
    End Sub

    Private Sub bt_send_Click_1(sender As Object, e As EventArgs) Handles bt_send.Click
        Dim intern_mail As New CL_Mail
        Dim dbsetting As New CL_DB_Settings

        If tb_mail.Text <> "" Then

            If intern_mail.CheckMail(tb_mail.Text) Then

                ' An empty server or the placeholder host counts as no server, so CL_Mail loads
                ' its own SMTP data instead of these fields.
                If smtp_server = "" Or smtp_server = "smtp.server.com" Then
                    intern_mail.SMTP_Daten_Einlesen()
                Else
                    intern_mail.smtp_server = smtp_server
                    intern_mail.smtp_user = smtp_user
                    intern_mail.smtp_password = smtp_password
                    intern_mail.from_name = from_name
                    intern_mail.from_mail = from_mail
                    ' CInt throws if port is empty or not numeric, so a caller passing a server
                    ' must also pass a numeric port.
                    intern_mail.port = CInt(port)
                    intern_mail.ssl = ssl
                    intern_mail.tls = tls
                End If

                ' The counter and slot 0 together set exactly one recipient, the typed address.
                intern_mail.to_mail_counter = 1
                intern_mail.to_mail(0) = tb_mail.Text

                If intern_mail.SMTP_Mail_Send(Subject, Body, "", False) Then
                    ' Green means success and salmon means failure, set the same way for both
                    ' failed address checks below.
                    lb_status.BackColor = Color.LightGreen
                    lb_status.Text = "Mail was sent successfully!"
                Else
                    lb_status.BackColor = Color.LightSalmon
                    lb_status.Text = "Error while sending!"
                End If

            Else
                lb_status.Text = "Please check the E-Mail address!"
                lb_status.BackColor = Color.LightSalmon
            End If
        Else
            lb_status.Text = "Please check the E-Mail address!"
            lb_status.BackColor = Color.LightSalmon
        End If

    End Sub

    Private Sub tb_mail_Click(sender As Object, e As EventArgs) Handles tb_mail.Click
        ' Clears the placeholder address on first click so the user can type straight away.
        If tb_mail.Text = "mail@domain.com" Then tb_mail.Text = ""
    End Sub
End Class
