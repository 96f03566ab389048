''' <summary>
''' Lets the user choose an import file and load its contents into the monitoring database,
''' replacing what is there. The picked path is kept in the lb_save label, and the import button
''' reads it back from there. After a Yes confirmation, a CL_DB_Import instance gets the path, runs
''' CLEAR_Import and then loads each sensor table followed by the mail settings. Each sensor class
''' then refreshes its active data, and Form1 reloads its grids. The form closes only after an
''' import finishes or through a close button.
''' </summary>
Public Class FR_Settings_Import

    Private Sub bt_close_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bt_close_Click_1(sender As Object, e As EventArgs)
        ' Shows the import/export form before closing, so the user goes back to it rather than to
        ' nothing.
        FR_ImportExport.Show()
        Me.Close()
    End Sub

    Private Sub Guna2Button2_Click(sender As Object, e As EventArgs) Handles Guna2Button2.Click
        ' Makes the dialog put the process's current directory back once it closes.
        odf.RestoreDirectory = True
        ' On Cancel the label is left as it was, so any earlier selection still holds.
        If odf.ShowDialog() <> DialogResult.Cancel Then
            lb_save.Text = odf.FileName
        End If
    End Sub

    Private Sub lb_save_Click(sender As Object, e As EventArgs) Handles lb_save.Click

    End Sub

    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        Me.Close()
    End Sub

    Private Sub bt_import_Click(sender As Object, e As EventArgs) Handles bt_import.Click
        ' These instances are created on every click, but they are only used in the Yes branch to
        ' reload the sensor data after the import.
        Dim cl_database_services_ As New CL_Services
        Dim cl_database_hdd_ As New CL_HDD
        Dim cl_database_backup_ As New CL_Backup
        Dim cl_database_snmp_ As New CL_SNMP
        Dim cl_database_eventlog_ As New CL_Eventlog
        Dim cl_database_cpu_ As New CL_CPU
        Dim cl_database_smart_ As New CL_Smart
        Dim cl_database_ping_ As New CL_Ping
        Dim cl_database_network_ As New CL_Network
        Dim cl_database_dhcpservices_ As New CL_DHCP
        Dim cl_database_user_ As New CL_User


        ' Both an empty label and its "..." placeholder count as no file chosen.
        If Not lb_save.Text = "" And Not lb_save.Text = "..." Then

            Dim Antwort = MessageBox.Show("All existing data will be overwritten. Do you want to continue?", "IMPORT", MessageBoxButtons.YesNo)

            Select Case Antwort

                Case DialogResult.Yes

                    ' The path must be set before CLEAR_Import and the export calls run, because
                    ' those calls read and write with it.
                    Dim cl_database_import_ As New CL_DB_Import

                    ' Temporären Pfad uebergeben!
                    cl_database_import_.locPathAndName2 = lb_save.Text

                    ' CLEAR DB
                    cl_database_import_.CLEAR_Import()

                    ' EINGELESENE DATEN WERDEN IN DIE TABELLEN DER DB EINGELESEN!
                    Call cl_database_import_.export_sensor_backup()
                    Call cl_database_import_.export_sensor_cpu()
                    Call cl_database_import_.export_sensor_events()
                    Call cl_database_import_.export_sensor_hdd()
                    Call cl_database_import_.export_sensor_mailto()
                    Call cl_database_import_.export_sensor_network()
                    Call cl_database_import_.export_sensor_ping()
                    Call cl_database_import_.export_sensor_Services()
                    Call cl_database_import_.export_sensor_Smart()
                    Call cl_database_import_.export_sensor_snmp()
                    Call cl_database_import_.export_sensor_Smtp()
                    Call cl_database_import_.export_sensor_dhcp()
                    Call cl_database_import_.export_sensor_dhcp_service()
                    Call cl_database_import_.export_sensor_rds()
                    Call cl_database_import_.export_mailbody()
                    Call cl_database_import_.export_mailsubject()
                    ' The recipients of the sensors, once all sensors are in.
                    Call cl_database_import_.Import_MailTo_Sensor()

                    '----------------------------------------------------------------------
                    'ALLE SENSOR DATEN VON DB IN DIE DATAGRIDVIEWS EINLESEN!!!
                    '----------------------------------------------------------------------
                    Call cl_database_cpu_.cpu_aktualisieren_aktiv()
                    ' This reloads each sensor type from the newly filled tables. The DHCP class
                    ' uses its own services_aktualisieren_aktiv, separate from the services class.
                    Call cl_database_eventlog_.events_aktualisieren_aktiv()
                    Call cl_database_network_.Network_aktualisieren_aktiv()
                    Call cl_database_ping_.PING_aktualisieren_aktiv()
                    Call cl_database_hdd_.hdd_aktualisieren_aktiv()
                    Call cl_database_services_.services_aktualisieren_aktiv()
                    Call cl_database_smart_.smart_aktualisieren_aktiv()
                    Call cl_database_snmp_.snmp_aktualisieren_aktiv()
                    Call cl_database_dhcpservices_.services_aktualisieren_aktiv()
                    Call cl_database_user_.aktualisieren_aktiv()

                    ' Runs after every sensor class has refreshed, so the main form's grids show
                    ' the imported data.
                    Call Form1.DGV_einlesen()

                    MsgBox("Import successful!")

                    Me.Close()

                ' Answering No does nothing, so the form stays open with the chosen path kept.
                Case DialogResult.No


            End Select

        Else
            MsgBox("No import file selected!")
        End If

    End Sub
End Class
