''' <summary>
''' A settings-export form that lets the user tick which groups of settings to export. The export
''' button builds one CL_DB_Export and calls its CLEAR_EXPORT first. It then works through the check
''' boxes in a fixed order, from mail through RDS, whatever order they were ticked in. For each
''' ticked group it calls that group's export methods. Finally it opens FR_SETTINGS_Export_Save and
''' closes itself, while the close button returns to FR_ImportExport instead.
''' </summary>
Public Class FR_Settings_Export
    Private Sub bt_close_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub bt_close_Click_1(sender As Object, e As EventArgs) Handles bt_close.Click
        ' The import/export form is shown before this one closes, so the user always lands back on
        ' it.
        FR_ImportExport.Show()
        Me.Close()
    End Sub

    Private Sub bt_export_Click(sender As Object, e As EventArgs) Handles bt_export.Click


        Dim export As New CL_DB_Export
        Dim compteur As Integer = 0
        ' CLEAR_EXPORT runs exactly once, before any export call below, no matter which boxes are
        ' checked.
        export.CLEAR_EXPORT()
        ' export setting mail
        If cb_mail.Checked Then
            ' The mail group makes four exports and, unlike every sensor group, makes no
            ' Export_MailTo_Sensor call.
            export.export_sensor_mailto()
            export.export_sensor_Smtp()
            export.export_mail_body()
            export.export_mail_subject()
            compteur = compteur + 1
        End If
        ' export sensor - backup
        If cb_backup.Checked Then
            export.export_sensor_backup()
            ' Each sensor group passes Export_MailTo_Sensor a sensor name and a data name, here
            ' "backup" and "databackup".
            export.Export_MailTo_Sensor("backup", "databackup")
            compteur = compteur + 1
        End If
        ' export sensor - cpu
        If cb_cpu.Checked Then
            export.export_sensor_cpu()
            export.Export_MailTo_Sensor("cpu", "datacpu")
            compteur = compteur + 1
        End If
        ' export sensor  event
        If cb_event.Checked Then
            export.export_sensor_events()
            export.Export_MailTo_Sensor("event", "dataevent")
            compteur = compteur + 1
        End If
        ' export sensor hdd
        If cb_hdd.Checked Then
            export.export_sensor_hdd()
            export.Export_MailTo_Sensor("hdd", "datahdd")
            compteur = compteur + 1
        End If

        ' export sensor network
        If cb_network.Checked Then
            export.export_sensor_network()
            export.Export_MailTo_Sensor("network", "datanetwork")
            compteur = compteur + 1
        End If
        ' export sensor ping
        If cb_ping.Checked Then
            export.export_sensor_ping()
            export.Export_MailTo_Sensor("ping", "dataping")
            compteur = compteur + 1
        End If
        ' export sensor services
        If cb_service.Checked Then

            export.export_sensor_Services()
            export.Export_MailTo_Sensor("services", "dataservices")
            compteur = compteur + 1
        End If
        ' export sensor smart
        If cb_smart.Checked Then
            export.export_sensor_Smart()
            export.Export_MailTo_Sensor("smart", "datasmart")
            compteur = compteur + 1
        End If
        ' export sensor snmp
        If cb_snmp.Checked Then
            export.export_sensor_snmp()
            export.Export_MailTo_Sensor("snmp", "datasnmp")
            compteur = compteur + 1
        End If

        If cb_dhcp.Checked Then
            export.export_sensor_dhcp()
            ' DHCP is the only group with two sensor exports, and both of its mail calls use the
            ' same data name "datadhcp".
            export.export_sensor_dhcp_Service()
            export.Export_MailTo_Sensor("dhcp", "datadhcp")
            export.Export_MailTo_Sensor("dhcp_service", "datadhcp")
            compteur = compteur + 1
        End If
        If cb_rds.Checked Then
            export.export_sensor_rds()
            export.Export_MailTo_Sensor("rds", "datards")
            compteur = compteur + 1
        End If

        ' The save form opens even if no box was ticked, so it follows an export that only ran
        ' CLEAR_EXPORT.
        FR_SETTINGS_Export_Save.Show()
        Me.Close()
    End Sub
End Class
