' Sends plain-text or HTML mail over SMTP using settings copied from CL_DB_Settings.
' SMTP_Daten_Einlesen fills the public fields, and SMTP_Mail_Send calls it itself when no server
' is set, so a new instance can send at once. Callers may fill the CC, BCC and html fields, but
' the loader resets those counters and html, so anything set before the first load is lost.
' CheckMail guards only the sender address. MailAddressCollection checks each recipient as it is
' added, and one bad recipient makes the whole send fail.
Imports System.Net
Imports System.Net.Mail

Public Class CL_Mail
    Public smtp_user As String
    Public smtp_password As String
    Public smtp_server As String
    Public from_name As String
    Public from_mail As String
    ''' <summary>
    ''' Each array has indices 0 to 1000. When sending, only the leading entries up to the matching
    ''' counter are read.
    ''' </summary>
    Public to_mail(1000) As String
    Public cc_mail(1000) As String
    Public bcc_mail(1000) As String
    Public attach(1000) As String
    Public to_mail_counter As Integer
    Public cc_mail_counter As Integer
    Public bcc_mail_counter As Integer
    Public attach_mail_counter As Integer
    ''' <summary>
    ''' These are integer flags: ssl = 1 turns on EnableSsl, tls picks the protocol, and html = 1
    ''' sends an HTML body.
    ''' </summary>
    Public ssl As Integer
    Public tls As Integer
    Public port As Integer
    Public html As Integer

    ''' <summary>
    ''' Resets the CC, BCC and attachment counters and html to 0, so only the To list and the server
    ''' data come from the database.
    ''' </summary>
    Sub SMTP_Daten_Einlesen()
        Dim DB As New CL_DB_Settings
        to_mail_counter = 0
        cc_mail_counter = 0
        bcc_mail_counter = 0
        attach_mail_counter = 0
        DB.SMTP_Daten_auslesen()
        DB.To_Mails_auslesen()
        smtp_user = DB.smtp_user
        smtp_password = DB.smtp_password
        smtp_server = DB.smtp_server
        from_name = DB.from_name
        from_mail = DB.from_mail
        to_mail_counter = DB.to_mail_counter
        ssl = DB.ssl
        tls = DB.tls
        port = DB.port

        html = 0
        Dim counter As Integer = 0
        ' Copies the first to_mail_counter addresses. A count above 1001 overruns the array.
        While counter < to_mail_counter
            to_mail(counter) = DB.to_mail(counter)
            counter = counter + 1
        End While
    End Sub

    ''' <summary>
    ''' Returns True only after SmtpClient.Send finishes. It returns False when no server is
    ''' configured, when the sender fails CheckMail, or when any step in the Try throws; only that
    ''' last case shows a message box, and only when Silent is False.
    ''' </summary>
    Function SMTP_Mail_Send(ByVal MailBetreff As String, ByVal Mailbody As String, ByVal Anhang As String, ByVal Silent As Boolean, Optional ByVal MailTo As String() = Nothing, Optional ByVal MailTo_Counter As Integer = 0) As Boolean
        Dim ret As Boolean = False

        ' Settings load on first use. A later call reloads them only while the server field is
        ' still empty or equal to the checked literal; if the reload leaves it so, the second
        ' check below skips sending.
        If smtp_server = "" Or smtp_server = "smtp.server.com" Then
            'Keine Daten eingetragen
            SMTP_Daten_Einlesen()
        End If
        ' A sensor passes its own recipients (its store's MailTo and MailTo_Counter). Without any,
        ' the To list above is used, which SMTP_Daten_Einlesen fills with the global recipients.
        Dim empfaenger As String() = to_mail
        Dim empfaenger_counter As Integer = to_mail_counter
        If MailTo_Counter > 0 Then
            empfaenger = MailTo
            empfaenger_counter = MailTo_Counter
        End If

        Dim MyMailMessage As New MailMessage
        Dim SMTPUserInfo As New System.Net.NetworkCredential
        SMTPUserInfo.UserName = smtp_user
        SMTPUserInfo.Password = smtp_password
        Dim index As Integer = 0
        Dim x As Integer = 0

        If smtp_server = "" Or smtp_server = "smtp.server.com" Then

        Else

            'Mail verschicken
            MyMailMessage.IsBodyHtml = False
            Dim SmtpMail As New SmtpClient
            ' SecurityProtocol is a process-wide static, so tls values 0 to 2 change the protocol
            ' for every later TLS connection in the program. EnableSsl is turned on whenever
            ' ssl = 1.
            If ssl = 1 Then
                SmtpMail.EnableSsl = True
                If tls = 0 Then System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls
                If tls = 1 Then System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls11
                If tls = 2 Then System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
            Else
                SmtpMail.EnableSsl = False
            End If

            If IsNumeric(port) Then

                SmtpMail.Host = smtp_server
                SmtpMail.Port = port
                SmtpMail.UseDefaultCredentials = False
                SmtpMail.Credentials = SMTPUserInfo

                ' A malformed sender ends the call with False and no message box, even when Silent
                ' is False.
                If CheckMail(from_mail) = True Then

                    Try
                        If from_name <> "" Then
                            MyMailMessage.From() = New MailAddress(from_mail, from_name)
                        Else
                            MyMailMessage.From() = New MailAddress(from_mail)
                        End If

                        index = 0
                        If empfaenger_counter > 0 Then
                            While index < empfaenger_counter
                                ' Add throws for a malformed or empty address, which jumps to
                                ' Catch, so one bad recipient stops the whole mail.
                                MyMailMessage.[To].Add(empfaenger(index))
                                index = index + 1
                            End While
                        End If

                        index = 0
                        If cc_mail_counter > 0 Then
                            While index < cc_mail_counter
                                MyMailMessage.CC.Add(cc_mail(index))
                                index = index + 1
                            End While
                        End If

                        index = 0
                        index = 0
                        If bcc_mail_counter > 0 Then
                            While index < bcc_mail_counter
                                MyMailMessage.Bcc.Add(bcc_mail(index))
                                index = index + 1
                            End While
                        End If

                        index = 0
                        index = 0

                        MyMailMessage.Subject = MailBetreff
                        If Anhang <> "" Then
                            ' A missing file makes the Attachment constructor throw, so no mail
                            ' goes out and False is returned.
                            MyMailMessage.Attachments.Add(New System.Net.Mail.Attachment(Anhang))
                        End If
                        If html = 1 Then
                            MyMailMessage.IsBodyHtml = True
                            ' Converts line breaks for HTML, so "a" & vbNewLine & "b" becomes
                            ' "a<br>b". html is 1 here only if it was set after
                            ' SMTP_Daten_Einlesen ran.
                            Mailbody = Replace(Mailbody, vbNewLine, "<br>")
                        Else
                            MyMailMessage.IsBodyHtml = False
                        End If

                        MyMailMessage.Body = Mailbody

                        SmtpMail.Send(MyMailMessage)
                        ' Success is reported for silent and non-silent calls alike.
                        ret = True

                    Catch ex As Exception
                        If Silent = False Then
                            MsgBox("Error! Code " & ex.Message)
                        End If

                        ' Finally still runs after this Return, so the message and the client are
                        ' disposed on failure too.
                        Return ret

                    Finally
                        MyMailMessage.Dispose()
                        SmtpMail.Dispose()
                    End Try
                Else
                    Return ret
                End If
            Else
                'Ungültiger Port
            End If
        End If

        Return ret
    End Function

    Function CheckMail(ByVal MailAdress As String) As Boolean
        Dim mailparts As String()
        mailparts = MailAdress.Split(New Char() {"@"c})

        If mailparts.Length <> 2 Then
            Return False
        Else

            If mailparts(0) = "" Or mailparts(1) = "" Then
                Return False
            Else

                Dim server As String() = mailparts(1).Split(New Char() {"."c})
                If server.Length < 2 Then 'Einen Punkt muss die Domain mindestens haben
                    Return False
                Else
                    Return True
                End If
            End If
        End If
    End Function
End Class
