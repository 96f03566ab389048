''' <summary>
''' Writes a settings backup archive in two steps: the save dialog puts the chosen path in lb_save,
''' then bt_import zips a fixed set of data files to that path.
''' </summary>
Public Class FR_Settings_Backup_Restore_Backup

  
    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        FR_Settings_Backup_Restore.Show()
        Me.Close()
    End Sub

    Private Sub Guna2Button2_Click(sender As Object, e As EventArgs) Handles Guna2Button2.Click
        sfd.Filter = "BACKUP Files (*.backup*)|*.backup"
        ' Keeps the dialog from changing the current directory, which the relative file names in
        ' bt_import_Click depend on.
        sfd.RestoreDirectory = True
        If (sfd.ShowDialog() = DialogResult.OK) Then
            lb_save.Text = sfd.FileName
        End If
    End Sub

    Private Sub bt_import_Click(sender As Object, e As EventArgs) Handles bt_import.Click
        ' Goes on only once a path has been chosen; otherwise the click does nothing.
        If lb_save.Text <> "" And lb_save.Text <> "..." Then

            Dim zipFileName As String = lb_save.Text


            Try
                Using zip As Ionic.Zip.ZipFile = New Ionic.Zip.ZipFile()
                    ' Relative names resolve against the current directory, and a missing file
                    ' makes DotNetZip throw before Save, so no archive is written.
                    zip.AddFile("data1")
                    zip.AddFile("databackup")
                    zip.AddFile("datacpu")
                    zip.AddFile("datadhcp")
                    zip.AddFile("dataevent")
                    zip.AddFile("datahdd")
                    zip.AddFile("datanetwork")
                    zip.AddFile("dataping")
                    zip.AddFile("datards")
                    zip.AddFile("dataservices")
                    zip.AddFile("datasmart")
                    zip.AddFile("datasnmp")
                    zip.AddFile("export")


                    zip.Save(zipFileName)
                End Using
                MsgBox("Backup successful")

            Catch ex As Exception
                MessageBox.Show("ERROR while creating the backup " & vbCrLf & ex.Message)
            End Try


            ' Runs after success or failure and, unlike the back button, opens no other form.
            Me.Close()

        End If


    End Sub

    Private Sub FR_Settings_Backup_Restore_Backup_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
