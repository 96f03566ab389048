''' <summary>
''' Activates a licence key by asking a remote server whether the key is valid and not used too
''' often. On success it stores the key with this machine's hardware ID, sets the licence flag on
''' Form1 and rechecks the SMTP settings. The load handler sets the same control visibility from
''' that flag, so the form looks the same whether activation just happened or happened earlier.
''' </summary>
Public Class FR_Lizenz

    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        FR_Settings.Show()
        Me.Close()
    End Sub

    Private Sub bt_activate_Click(sender As Object, e As EventArgs) Handles bt_activate.Click
        Dim DB_Lizenz As CL_Lizenz = New CL_Lizenz
        Dim CL_dbset As CL_DB_Settings = New CL_DB_Settings
        ' SMTP data is read before the download so that smtp_server can be checked once activation
        ' succeeds.
        CL_dbset.SMTP_Daten_auslesen()

        Dim zipfile As String

        Try
            zipfile = My.Computer.FileSystem.GetTempFileName
            ' The temp file is deleted so the download writes to a fresh path, because
            ' DownloadFile without overwrite throws if the file already exists.
            My.Computer.FileSystem.DeleteFile(zipfile)
            My.Computer.Network.DownloadFile("https://vendor.example/nanticopykeys.php?app=YOUR_APP_ID&key=" + Uri.EscapeDataString(tb_key.Text), zipfile)
            Dim keyid As String
            keyid = My.Computer.FileSystem.ReadAllText(zipfile)
            ' The reply should hold two numbers split by ";". For example, "1;3" succeeds, "1;0"
            ' means the key was used too often, and "0;…" means the key is invalid. Text that is
            ' not a number, or a reply with fewer than two fields, throws and is reported as an
            ' unreachable server.
            Dim keyid_array = keyid.Split({";"c})
            If CInt(keyid_array(0)) > 0 Then
                If CInt(keyid_array(1)) > 0 Then
                    MsgBox("Activation was successful!")
                    DB_Lizenz.Lizenz_in_DB_eintragen(DB_Lizenz.HardwareID(), tb_key.Text)
                    Form1.Lizenz_Status = True
                    tb_key.Visible = False
                    bt_activate.Visible = False
                    lb_licensing.Visible = False
                    lb_activ.Visible = True

                    ' A placeholder host or an empty host counts as an unconfigured mail server
                    ' and shows a warning on Form1.
                    If CL_dbset.smtp_server = "smtp.server.com" Or CL_dbset.smtp_server = "" Then
                        Form1.Status_Mail_Server = False
                        Form1.lb_demo.Text = "CHECK SMTP Server Settings"
                    Else
                        Form1.Status_Mail_Server = True
                        Form1.lb_demo.Text = ""
                    End If
                Else
                    MsgBox("Activation was unsuccessful! Key has been used too often. Please contact support.", MsgBoxStyle.Exclamation)
                End If

            Else
                MsgBox("Activation was unsuccessful! Please check the key!", MsgBoxStyle.Critical)
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Activation server not reachable!", MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub FR_Lizenz_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Form1.Lizenz_Status = True Then
            tb_key.Visible = False
            bt_activate.Visible = False
            lb_licensing.Visible = False
            lb_activ.Visible = True
        Else
            tb_key.Visible = True
            bt_activate.Visible = True
            lb_licensing.Visible = True
            lb_activ.Visible = False
        End If
    End Sub

End Class
