' Restores saved data from a zip archive the user picks into the current working directory, then
' reloads the main form's grid. The browse button puts the chosen path in lb_save, and the import
' button reads it from there. Import does nothing while lb_save is empty or still shows "...". The
' back button reopens the backup form and closes this one.
Imports System.Management.Automation
Imports System.Management.Automation.Runspaces
Imports Ionic.Zip

Public Class FR_Settings_Backup_Restore_Restore

    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        FR_Settings_Backup_Restore.Show()
        Me.Close()
    End Sub
    Private Sub Guna2Button2_Click(sender As Object, e As EventArgs) Handles Guna2Button2.Click
        Dim create As DialogResult
        odf.RestoreDirectory = True
        create = odf.ShowDialog()
        ' A cancelled dialog leaves lb_save with its previous value.
        If create = DialogResult.Cancel Then

        Else
            lb_save.Text = odf.FileName
        End If
    End Sub
    Private Sub bt_import_Click(sender As Object, e As EventArgs) Handles bt_import.Click
        If lb_save.Text <> "" And lb_save.Text <> "..." Then
            Dim zipFile As String
            zipFile = lb_save.Text
            Try
                Using zip As ZipFile = Ionic.Zip.ZipFile.Read(zipFile)
                    Dim zpEntry As ZipEntry
                    Dim basePath As String = System.IO.Path.GetFullPath(Environment.CurrentDirectory)
                    ' The trailing separator keeps the prefix check honest: base "C:\app" would
                    ' otherwise accept a target like "C:\app2\x".
                    If Not basePath.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString()) Then
                        basePath &= System.IO.Path.DirectorySeparatorChar
                    End If
                    ' Every entry is checked before any is extracted, so one entry resolving
                    ' outside the data folder aborts the restore before a file is overwritten.
                    For Each zpEntry In zip
                        Dim targetPath As String = System.IO.Path.GetFullPath(System.IO.Path.Combine(basePath, zpEntry.FileName))
                        If Not targetPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase) Then
                            Throw New InvalidOperationException("Invalid entry path in archive: " & zpEntry.FileName)
                        End If
                    Next
                    For Each zpEntry In zip
                        ' Entries are extracted under the current directory, and existing files
                        ' are overwritten without prompting.
                        zpEntry.Extract(Environment.CurrentDirectory, ExtractExistingFileAction.OverwriteSilently)
                    Next
                End Using
                ' The grid is reloaded only after extraction completes without an exception.
                Form1.DGV_einlesen()
                MsgBox("Restore successful")
            Catch ex As Exception
                MessageBox.Show("ERROR while restoring data" & ex.Message)
            End Try
            ' The form closes whether the restore succeeded or failed.
            Me.Close()
        End If


    End Sub
End Class
