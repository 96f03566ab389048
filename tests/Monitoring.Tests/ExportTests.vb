''' <summary>
''' Moves sensors from one data folder into a fresh one, once through the export and import forms
''' and once through backup and restore, and checks the main grid and, for export, that each
''' recipient follows its sensor. Form_mit_Datei opens a fresh form and puts the file path into its
''' lb_save label.
''' </summary>
Public Class ExportTests

    Private Shared Function Form_mit_Datei(name As String, datei As String) As Form
        Dim form = Standard(name, True)
        form.Show()
        Teil(form, "lb_save").Text = datei
        Return form
    End Function

    <Fact>
    Public Sub Sensors_with_own_recipients_go_through_an_export_file_into_a_fresh_data_folder()
        Dim datei As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".export")
        ' The import's refresh asks the host for the services.
        Using host As New TestHost("services", "Spooler|Print Spooler|Running")
            TestData.Fresh()
            ' The ping sensor keeps ID 2 here and gets ID 1 on import; new sensors have no Interval.
            Dim ping As New CL_DB_PING, dienste As New CL_DB_Services
            ping.Sensor_PING_eintragen("127.0.0.9")
            ping.Sensor_PING_eintragen("127.0.0.1")
            ping.Sensor_Loeschen("1")
            ping.Mail_To_Add(2, "ping@example.test")
            dienste.Sensor_Service_eintragen("Spooler", "Print Spooler")
            dienste.Mail_To_Add(1, "spooler@example.test")

            Dim export = Standard("FR_Settings_Export", True)
            export.Show()
            CType(Teil(export, "cb_ping"), CheckBox).Checked = True
            CType(Teil(export, "cb_service"), CheckBox).Checked = True
            Klick(export, "bt_export")
            Assert.Equal({"Export successful"}, Klick(Form_mit_Datei("FR_SETTINGS_Export_Save", datei), "bt_export"))

            TestData.Fresh()
            Dim main = Hauptfenster()
            Assert.Equal("Import successful!", Klick(Form_mit_Datei("FR_Settings_Import", datei), "bt_import").Last())
            ' Column 0 is the type prefix with the new ID and column 3 the name; the service row
            ' comes before the ping row.
            Assert.Equal({"service1 Print Spooler", "ping1 PING - 127.0.0.1"}, Zeilen(Teil(main, "dgv_sensor"), 0, 3))
            ping.Get_All_Mail_To(1)
            ' The recipient stored for ping ID 2 now belongs to ID 1.
            Assert.Equal({"ping@example.test"}, ping.MailTo.Take(ping.MailTo_Counter))
            dienste.Get_All_Mail_To(1)
            Assert.Equal({"spooler@example.test"}, dienste.MailTo.Take(dienste.MailTo_Counter))
        End Using
        File.Delete(datei)
    End Sub

    <Fact>
    Public Sub Backup_over_an_existing_archive_restores_the_sensors()
        Dim datei As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".backup")
        Try
            TestData.Fresh()
            ' This first backup, with its messages unchecked, creates the archive, so the second
            ' one writes over an existing file.
            Klick(Form_mit_Datei("FR_Settings_Backup_Restore_Backup", datei), "bt_import")
            Dim ping As New CL_DB_PING
            ping.Sensor_PING_eintragen("127.0.0.1")
            Assert.Equal({"Backup successful"}, Klick(Form_mit_Datei("FR_Settings_Backup_Restore_Backup", datei), "bt_import"))

            TestData.Fresh()
            Using New TestHost()
                Dim main = Hauptfenster()
                ' Restoring into the empty folder brings back the ping sensor added between the
                ' two backups.
                Assert.Equal({"Restore successful"}, Klick(Form_mit_Datei("FR_Settings_Backup_Restore_Restore", datei), "bt_import"))
                Assert.Equal({"PING - 127.0.0.1"}, Zeilen(Teil(main, "dgv_sensor"), 3))
            End Using
        Finally
            File.Delete(datei)
        End Try
    End Sub
End Class
