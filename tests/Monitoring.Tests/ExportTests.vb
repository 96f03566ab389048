Imports System.Reflection

Public Class ExportTests

    ' Clicks the button; a timer in the message loop answers the program's message boxes (Yes where
    ' asked) and keeps their texts.
    Private Shared Function Klick(form As Form, knopf As String) As List(Of String)
        Dim texte As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                If box Is Nothing Then Return
                texte.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)))
                If texte.Last().EndsWith("?") Then box.GetType().GetMethod("YesClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, {box, EventArgs.Empty}) Else box.Close()
            End Sub
        timer.Start()
        CType(Fenster.Teil(form, knopf), Button).PerformClick()
        timer.Stop()
        Return texte
    End Function

    ' The default main window with the sensor table that Form1_Load builds; import and restore refill it.
    Private Shared Function Sensortabelle() As DataTable
        Dim main As Form1 = Fenster.Standard("Form1", True)
        For Each c In {"ID", " ", "Sensor", "Details", "Alarm", "Actually", "Notification", "Last-Check", "Status", "Active"}
            main.ds_sensors.Columns.Add(c)
        Next
        Return main.ds_sensors
    End Function

    Private Shared Function Form_mit_Datei(name As String, datei As String) As Form
        Dim form = Fenster.Standard(name, True)
        form.Show()
        Fenster.Teil(form, "lb_save").Text = datei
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

            Dim export = Fenster.Standard("FR_Settings_Export", True)
            export.Show()
            CType(Fenster.Teil(export, "cb_ping"), CheckBox).Checked = True
            CType(Fenster.Teil(export, "cb_service"), CheckBox).Checked = True
            Klick(export, "bt_export")
            Assert.Equal({"Export successful"}, Klick(Form_mit_Datei("FR_SETTINGS_Export_Save", datei), "bt_export"))

            TestData.Fresh()
            Dim tabelle = Sensortabelle()
            Assert.Equal("Import successful!", Klick(Form_mit_Datei("FR_Settings_Import", datei), "bt_import").Last())
            Assert.Equal({"service1 Print Spooler", "ping1 PING - 127.0.0.1"}, tabelle.Rows.Cast(Of Data.DataRow).Select(Function(r) r(0) & " " & r(3)))
            ping.Get_All_Mail_To(1)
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
            Klick(Form_mit_Datei("FR_Settings_Backup_Restore_Backup", datei), "bt_import")
            Dim ping As New CL_DB_PING
            ping.Sensor_PING_eintragen("127.0.0.1")
            Assert.Equal({"Backup successful"}, Klick(Form_mit_Datei("FR_Settings_Backup_Restore_Backup", datei), "bt_import"))

            TestData.Fresh()
            Dim tabelle = Sensortabelle()
            Assert.Equal({"Restore successful"}, Klick(Form_mit_Datei("FR_Settings_Backup_Restore_Restore", datei), "bt_import"))
            Assert.Equal("PING - 127.0.0.1", CStr(tabelle.Rows.Cast(Of Data.DataRow).Single()(3)))
        Finally
            File.Delete(datei)
        End Try
    End Sub
End Class
