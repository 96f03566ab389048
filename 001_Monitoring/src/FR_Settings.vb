''' <summary>
''' Settings menu form. On load it colours the recipient and mail buttons orange when no recipient
''' was found or Form1 reports no mail server status, and blue otherwise. The mail button reads the
''' stored SMTP data into the mail settings form before showing it, and leaves this menu open. The
''' recipient button also leaves it open. The remaining buttons open their own form and then close
''' this one.
''' </summary>
Public Class FR_Settings
    Private Sub bt_close_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bt_mail_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bt_recipient_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bt_export_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bt_mail_Click_1(sender As Object, e As EventArgs) Handles bt_mail.Click

        ' The fields are read only after SMTP_Daten_auslesen has run, so the values copied below
        ' come from that read.
        Dim CL_Daten As New CL_DB_Settings

        CL_Daten.SMTP_Daten_auslesen()

        FR_Settings_Mail.TXB_FromName.Text = CL_Daten.from_name

        FR_Settings_Mail.TXB_FromMail.Text = CL_Daten.from_mail

        FR_Settings_Mail.TXB_SMTPServer.Text = CL_Daten.smtp_server

        FR_Settings_Mail.TXB_Username.Text = CL_Daten.smtp_user

        FR_Settings_Mail.TXB_Password.Text = CL_Daten.smtp_password

        ' A stored port of 0 counts as unset, so the field shows 25 instead of 0.
        If CL_Daten.port = 0 Then
            FR_Settings_Mail.TXB_Port.Text = CStr(25)
        Else
            FR_Settings_Mail.TXB_Port.Text = CStr(CL_Daten.port)
        End If

        ' The stored tls value is used directly as the list position, so it must lie within
        ' CB_TLS's items.
        FR_Settings_Mail.CB_TLS.SelectedIndex = CL_Daten.tls

        ' SMTP_ID is handed over so the mail form keeps the ID of the record it was filled from.
        FR_Settings_Mail.SMTP_ID = CL_Daten.smtp_id

        ' Only a value of exactly 1 ticks SSL; 0, 2 or any other number leaves it unticked.
        If CL_Daten.ssl = 1 Then
            FR_Settings_Mail.CB_SSL.Checked = True
        Else
            FR_Settings_Mail.CB_SSL.Checked = False
        End If


        ' Shown only after every field is filled, so it opens with the loaded values.
        FR_Settings_Mail.Show()

    End Sub

    Private Sub bt_recipient_Click_1(sender As Object, e As EventArgs) Handles bt_recipient.Click

        FR_Settings_Recipient.Show()

    End Sub

    Private Sub bt_export_Click_1(sender As Object, e As EventArgs) Handles bt_export.Click

        FR_ImportExport.Show()

        ' The target form is shown first and then this menu closes; the same order applies to the
        ' following buttons.
        Me.Close()

    End Sub

    Private Sub bt_close_Click_1(sender As Object, e As EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub

    Private Sub bt_licensing_Click(sender As Object, e As EventArgs) Handles bt_licensing.Click
        FR_Lizenz.Show()

        Me.Close()
    End Sub

    Private Sub bt_backup_Click(sender As Object, e As EventArgs) Handles bt_backup.Click
        FR_Settings_Backup_Restore.Show()

        Me.Close()
    End Sub

    Private Sub bt_info_Click(sender As Object, e As EventArgs) Handles bt_info.Click
        FR_Settings_Info.Show()

        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on each load, so the button colours reflect the recipient and mail server state at that
    ''' moment.
    ''' </summary>
    Private Sub FR_Settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '----------------------------------------------------------------------------------------------------------------------------------------------------
        'Beschreibung: Klasse deklarieren
        '-------------------------------------------------------------------------------------
        Dim CL_Mail As New CL_Mail
        '-------------------------------------------------------------------------------------
        'Empfänger auslesen
        '-------------------------------------------------------------------------------------
        CL_Mail.SMTP_Daten_Einlesen()
        '-------------------------------------------------------------------------------------
        'Abfrage ob ein Empfänger gefunden wurde
        '-------------------------------------------------------------------------------------
        If CL_Mail.to_mail_counter < 1 Then
            ' to_mail_counter below 1, for example 0, means no recipient, so the button is flagged
            ' orange.
            bt_recipient.FillColor = Color.Orange
        Else
            bt_recipient.FillColor = Color.FromArgb(3, 169, 243)
        End If
        '-------------------------------------------------------------------------------------
        'Abfrage ob Mailserver Einstellungen vorhanden sind
        '-------------------------------------------------------------------------------------
        If Not Form1.Status_Mail_Server Then
            ' The mail check uses the flag held by Form1 rather than reading the database here.
            bt_mail.FillColor = Color.Orange
        Else
            bt_mail.FillColor = Color.FromArgb(3, 169, 243)
        End If

    End Sub

    Private Sub bt_update_Click(sender As Object, e As EventArgs) Handles bt_update.Click
        FR_Settings_Update.Show()

        Me.Close()
    End Sub

    Private Sub bt_service_Click(sender As Object, e As EventArgs) Handles bt_service.Click
        FR_Settings_Service.Show()

        Me.Close()
    End Sub
End Class
