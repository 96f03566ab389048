''' <summary>
''' Form for viewing and editing mail recipients, either for one sensor or for the global list. The
''' caller sets sensorname and sensor_id before the form loads, and the load handler calls
''' Mailto_einlesen to fill the grid. Add and delete both pick the data class from the same
''' sensorname strings as Mailto_einlesen, so a key must be spelled the same way in all three
''' places. After each change, the grid is reloaded and CL_Mail rereads the global recipient count.
''' That count then updates the "NO RECIPIENTS" marker on Form1 and the button colours on
''' FR_Settings.
''' </summary>
Public Class FR_Settings_Recipient

    ''' <summary>
    ''' An empty string selects the global list. Because VB string comparison treats Nothing like
    ''' "", an unset name also counts as global. A non-empty name that matches no known key gives an
    ''' empty grid with lb_info shown, and add or delete then store nothing.
    ''' </summary>
    Public sensorname As String
    ''' <summary>
    ''' Passed to the sensor-specific data class to pick that sensor's recipients. It is ignored
    ''' when sensorname is empty.
    ''' </summary>
    Public sensor_id As Integer

    Private Sub BT_Add_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch. It shows the chosen sensor's recipients, or the global list
    ''' when no sensor is named or the sensor has none. It is called on load and again after every
    ''' add or delete.
    ''' </summary>
    Private Sub Mailto_einlesen()

        Dim db_sensor As New CL_DB_Settings
        Dim db_hdd As New CL_DB_HDD
        Dim db_service As New CL_DB_Services
        Dim db_backup As New CL_DB_Backup
        Dim db_snmp As New CL_DB_SNMP
        Dim db_event As New CL_DB_Events
        Dim db_cpu As New CL_DB_CPU
        Dim db_Smart As New CL_DB_Smart
        Dim db_ping As New CL_DB_PING
        Dim db_net As New CL_DB_Network
        Dim db_dhcp As New CL_DB_DHCP
        Dim db_user As New CL_DB_User

        ' The global list is always loaded first because it is the fallback whenever use_global
        ' ends up True.
        db_sensor.To_Mails_auslesen()

        ' Clearing first keeps repeated calls after add or delete from duplicating rows.
        DGV_Mail_Addresses.Rows.Clear()
        Dim zaehler As Integer = 0


        Dim use_global As Boolean = False
        ' lb_info is shown whenever a sensor is named, even if the grid later falls back to the
        ' global addresses.
        If sensorname <> "" Then
            lb_info.Visible = True
        Else
            lb_info.Visible = False
            use_global = True
        End If

        zaehler = 0
        ' At most one of these name checks can match, so the blocks are mutually exclusive.
        ' zaehler is reset before each block because the For loop uses its current value as the
        ' start. With MailTo_Counter = 3, rows 0, 1 and 2 are added.
        If sensorname = "backup" Then
            db_backup.Get_All_Mail_To(sensor_id)

            ' A sensor with no recipients of its own shows the global list instead. A new address
            ' added here still goes to the sensor's own list, which replaces the fallback on the
            ' next reload.
            If db_backup.MailTo_Counter = 0 Then
                use_global = True
            Else

                For zaehler = zaehler To db_backup.MailTo_Counter - 1

                    DGV_Mail_Addresses.Rows.Add(db_backup.MailTo(zaehler))

                Next
            End If

        End If

        zaehler = 0
        If sensorname = "hdd" Then
            db_hdd.Get_All_Mail_To(sensor_id)

            If db_hdd.MailTo_Counter = 0 Then
                use_global = True
            Else

                For zaehler = zaehler To db_hdd.MailTo_Counter - 1

                    DGV_Mail_Addresses.Rows.Add(db_hdd.MailTo(zaehler))

                Next
            End If

        End If

        zaehler = 0
        If sensorname = "service" Then
            db_service.Get_All_Mail_To(sensor_id)

            If db_service.MailTo_Counter = 0 Then
                use_global = True
            Else

                For zaehler = zaehler To db_service.MailTo_Counter - 1
                    DGV_Mail_Addresses.Rows.Add(db_service.MailTo(zaehler))
                Next

            End If

        End If

        zaehler = 0
        If sensorname = "snmp" Then
            db_snmp.Get_All_Mail_To(sensor_id)

            If db_snmp.MailTo_Counter = 0 Then
                use_global = True
            Else

                For zaehler = zaehler To db_snmp.MailTo_Counter - 1

                    DGV_Mail_Addresses.Rows.Add(db_snmp.MailTo(zaehler))

                Next


            End If
        End If

        zaehler = 0
        If sensorname = "event" Then
            db_event.Get_All_Mail_To(sensor_id)
            If db_event.MailTo_Counter = 0 Then
                use_global = True
            Else

                For zaehler = zaehler To db_event.MailTo_Counter - 1

                    DGV_Mail_Addresses.Rows.Add(db_event.MailTo(zaehler))

                Next
            End If
        End If

        zaehler = 0
        If sensorname = "cpu" Then
            db_cpu.Get_All_Mail_To(sensor_id)
            If db_cpu.MailTo_Counter = 0 Then
                use_global = True
            Else

                For zaehler = zaehler To db_cpu.MailTo_Counter - 1

                    DGV_Mail_Addresses.Rows.Add(db_cpu.MailTo(zaehler))

                Next
            End If
        End If

        zaehler = 0
        If sensorname = "smart" Then
            db_Smart.Get_All_Mail_To(sensor_id)
            If db_Smart.MailTo_Counter = 0 Then
                use_global = True
            Else

                For zaehler = zaehler To db_Smart.MailTo_Counter - 1

                    DGV_Mail_Addresses.Rows.Add(db_Smart.MailTo(zaehler))

                Next
            End If
        End If
        zaehler = 0
        If sensorname = "ping" Then
            db_ping.Get_All_Mail_To(sensor_id)
            If db_ping.MailTo_Counter = 0 Then
                use_global = True
            Else

                For zaehler = zaehler To db_ping.MailTo_Counter - 1

                    DGV_Mail_Addresses.Rows.Add(db_ping.MailTo(zaehler))

                Next
            End If

        End If

        zaehler = 0
        If sensorname = "net" Then
            db_net.Get_All_Mail_To(sensor_id)
            If db_net.MailTo_Counter = 0 Then
                use_global = True
            Else

                For zaehler = zaehler To db_net.MailTo_Counter - 1

                    DGV_Mail_Addresses.Rows.Add(db_net.MailTo(zaehler))

                Next
            End If

        End If

        zaehler = 0
        ' CL_DB_DHCP holds two separate recipient lists, one for the service and one for the DHCP
        ' check. Each has its own Get, counter and indexer, chosen by the _Service or _DHCP
        ' suffix.
        If sensorname = "dhcp_service" Then
            db_dhcp.Get_All_Mail_To_Service(sensor_id)
            If db_dhcp.MailTo_Counter_Service = 0 Then
                use_global = True
            Else

                For zaehler = zaehler To db_dhcp.MailTo_Counter_Service - 1

                    DGV_Mail_Addresses.Rows.Add(db_dhcp.MailTo_Service(zaehler))

                Next
            End If
        End If

        zaehler = 0
        If sensorname = "dhcp_ip" Then
            db_dhcp.Get_All_Mail_To_DHCP(sensor_id)
            If db_dhcp.MailTo_Counter_DHCP = 0 Then
                use_global = True
            Else

                For zaehler = zaehler To db_dhcp.MailTo_Counter_DHCP - 1

                    DGV_Mail_Addresses.Rows.Add(db_dhcp.MailTo_DHCP(zaehler))

                Next
            End If
        End If

        zaehler = 0
        ' The rds_service key reads its recipients through CL_DB_User.
        If sensorname = "rds_service" Then
            db_user.Get_All_Mail_To(sensor_id)
            If db_user.MailTo_Counter = 0 Then
                use_global = True
            Else

                For zaehler = zaehler To db_user.MailTo_Counter - 1

                    DGV_Mail_Addresses.Rows.Add(db_user.MailTo(zaehler))

                Next
            End If
        End If


        zaehler = 0
        ' Appends the global addresses loaded at the start. This happens when no sensor is named,
        ' or when the named sensor's list had zero entries.
        If use_global = True Then
            For zaehler = zaehler To db_sensor.to_mail_counter - 1
                DGV_Mail_Addresses.Rows.Add(db_sensor.to_mail(zaehler))
            Next
        End If


    End Sub

    Private Sub BT_Delete_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bt_close_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub FR_Settings_Recipient_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Mailto_einlesen()

    End Sub

    Private Sub bt_close_Click_1(sender As Object, e As EventArgs) Handles bt_close.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Removes the address in the selected row from the list that matches sensorname, then
    ''' refreshes the grid and the main window's marker. If a sensor is showing global addresses as
    ''' a fallback, the address is passed to that sensor's delete method, not to the global one.
    ''' </summary>
    Private Sub BT_Delete_Click_1(sender As Object, e As EventArgs) Handles BT_Delete.Click

        Dim cl_mail As New CL_Mail
        Dim db_sensor As New CL_DB_Settings
        Dim db_hdd As New CL_DB_HDD
        Dim db_service As New CL_DB_Services
        Dim db_backup As New CL_DB_Backup
        Dim db_snmp As New CL_DB_SNMP
        Dim db_event As New CL_DB_Events
        Dim db_cpu As New CL_DB_CPU
        Dim db_Smart As New CL_DB_Smart
        Dim db_ping As New CL_DB_PING
        Dim db_net As New CL_DB_Network
        Dim db_dhcp As New CL_DB_DHCP
        Dim db_user As New CL_DB_User

        ' An empty grid or no selection leaves nothing to delete.
        If DGV_Mail_Addresses.CurrentRow Is Nothing Then Exit Sub

        Dim row As Integer = DGV_Mail_Addresses.CurrentRow.Index

        If DGV_Mail_Addresses.CurrentRow.Index >= 0 Then

            Dim mailaddress As String = DGV_Mail_Addresses.Rows(row).Cells(0).Value.ToString

            ' The cell text is passed as the key for deletion. An unrecognised name matches no
            ' case, so nothing is removed, but the grid is still reloaded below.
            Select Case sensorname

                Case "" 'globale Einstellung
                    db_sensor.To_Mail_loeschen(DGV_Mail_Addresses.Rows(row).Cells(0).Value.ToString)

                Case "hdd"
                    db_hdd.Mail_To_Delete(sensor_id, DGV_Mail_Addresses.Rows(row).Cells(0).Value.ToString)

                Case "service"
                    db_service.Mail_To_Delete(sensor_id, DGV_Mail_Addresses.Rows(row).Cells(0).Value.ToString)

                Case "backup"
                    db_backup.Mail_To_Delete(sensor_id, DGV_Mail_Addresses.Rows(row).Cells(0).Value.ToString)

                Case "snmp"
                    db_snmp.Mail_To_Delete(sensor_id, DGV_Mail_Addresses.Rows(row).Cells(0).Value.ToString)

                Case "event"
                    db_event.Mail_To_Delete(sensor_id, DGV_Mail_Addresses.Rows(row).Cells(0).Value.ToString)

                Case "cpu"
                    db_cpu.Mail_To_Delete(sensor_id, DGV_Mail_Addresses.Rows(row).Cells(0).Value.ToString)

                Case "smart"
                    db_Smart.Mail_To_Delete(sensor_id, DGV_Mail_Addresses.Rows(row).Cells(0).Value.ToString)
                Case "ping"
                    db_ping.Mail_To_Delete(sensor_id, DGV_Mail_Addresses.Rows(row).Cells(0).Value.ToString)

                Case "net"
                    db_net.Mail_To_Delete(sensor_id, DGV_Mail_Addresses.Rows(row).Cells(0).Value.ToString)

                Case "dhcp_service"
                    db_dhcp.Mail_To_Delete_Service(sensor_id, DGV_Mail_Addresses.Rows(row).Cells(0).Value.ToString)

                Case "dhcp_ip"
                    db_dhcp.Mail_To_Delete_DHCP(sensor_id, DGV_Mail_Addresses.Rows(row).Cells(0).Value.ToString)

                Case "rds_service"
                    db_user.Mail_To_Delete(sensor_id, DGV_Mail_Addresses.Rows(row).Cells(0).Value.ToString)

            End Select

            ' Reloads so the grid shows what the data class now holds. This may include the global
            ' fallback if the sensor's last address was just removed.
            Mailto_einlesen()

            ' Removing the last global recipient brings the main window's warning back.
            cl_mail.SMTP_Daten_Einlesen()
            ' The marker is added only while the mail server status is True, and only if it is not
            ' already present, which prevents duplicates. Because this uses And rather than
            ' AndAlso, all three parts are evaluated.
            If cl_mail.to_mail_counter < 1 And Form1.Status_Mail_Server = True And Not Form1.lb_demo.Text.Contains("NO RECIPIENTS") Then
                ' An empty label becomes just the marker; otherwise it is appended after a
                ' separator, so "X" becomes "X  |  NO RECIPIENTS".
                Form1.lb_demo.Text = If(Form1.lb_demo.Text = "", "NO RECIPIENTS", Form1.lb_demo.Text & "  |  NO RECIPIENTS")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Stores the typed address in the list chosen by sensorname, then refreshes the grid, the main
    ''' window's marker and the settings button colours.
    ''' </summary>
    Private Sub BT_Add_Click_1(sender As Object, e As EventArgs) Handles BT_Add.Click

        Dim cl_mail As New CL_Mail
        Dim db_sensor As New CL_DB_Settings
        Dim db_hdd As New CL_DB_HDD
        Dim db_service As New CL_DB_Services
        Dim db_backup As New CL_DB_Backup
        Dim db_snmp As New CL_DB_SNMP
        Dim db_event As New CL_DB_Events
        Dim db_cpu As New CL_DB_CPU
        Dim db_Smart As New CL_DB_Smart
        Dim db_ping As New CL_DB_PING
        Dim db_net As New CL_DB_Network
        Dim db_dhcp As New CL_DB_DHCP
        Dim db_user As New CL_DB_User

        ' Nothing is stored if the text is empty or CheckMail rejects it. The reload and status
        ' updates below still run in both cases.
        If TXB_Mail.Text <> "" Then
            If cl_mail.CheckMail(TXB_Mail.Text) = True Then
                Select Case sensorname

                    Case "" 'globale Einstellung
                        db_sensor.To_Mail_Eintragen(TXB_Mail.Text)

                    Case "hdd"
                        db_hdd.Mail_To_Add(sensor_id, TXB_Mail.Text)

                    Case "service"
                        db_service.Mail_To_Add(sensor_id, TXB_Mail.Text)

                    Case "backup"
                        db_backup.Mail_To_Add(sensor_id, TXB_Mail.Text)

                    Case "snmp"
                        db_snmp.Mail_To_Add(sensor_id, TXB_Mail.Text)

                    Case "event"
                        db_event.Mail_To_Add(sensor_id, TXB_Mail.Text)

                    Case "cpu"
                        db_cpu.Mail_To_Add(sensor_id, TXB_Mail.Text)

                    Case "smart"
                        db_Smart.Mail_To_Add(sensor_id, TXB_Mail.Text)
                    Case "ping"
                        db_ping.Mail_To_Add(sensor_id, TXB_Mail.Text)

                    Case "net"
                        db_net.Mail_To_Add(sensor_id, TXB_Mail.Text)

                    Case "dhcp_service"
                        db_dhcp.Mail_To_Add_Service(sensor_id, TXB_Mail.Text)

                    Case "dhcp_ip"
                        db_dhcp.Mail_To_Add_DHCP(sensor_id, TXB_Mail.Text)

                    Case "rds_service"
                        db_user.Mail_To_Add(sensor_id, TXB_Mail.Text)

                End Select

            End If
        End If
        ' Runs whether or not an address was stored, so the grid always reflects the current data.
        Mailto_einlesen()

        ' Rereads the global recipient count, which drives the marker and button colours below.
        cl_mail.SMTP_Daten_Einlesen()

        If cl_mail.to_mail_counter > 0 Then
            ' The separator form is removed first, so "X  |  NO RECIPIENTS" becomes "X". Doing the
            ' bare form first would leave "X  |  " behind.
            Form1.lb_demo.Text = Replace(Form1.lb_demo.Text, "  |  NO RECIPIENTS", "")
            Form1.lb_demo.Text = Replace(Form1.lb_demo.Text, "NO RECIPIENTS", "")
        End If

        ' The recipients button turns orange when the global list is empty and returns to the blue
        ' RGB 3,169,243 otherwise.
        If cl_mail.to_mail_counter < 1 Then
            FR_Settings.bt_recipient.FillColor = Color.Orange
        Else
            FR_Settings.bt_recipient.FillColor = Color.FromArgb(3, 169, 243)
        End If

        ' The mail button's colour follows Form1.Status_Mail_Server in the same orange/blue
        ' scheme.
        If Form1.Status_Mail_Server = False Then
            FR_Settings.bt_mail.FillColor = Color.Orange
        Else
            FR_Settings.bt_mail.FillColor = Color.FromArgb(3, 169, 243)
        End If


    End Sub

    Private Sub TXB_Mail_Click(sender As Object, e As EventArgs) Handles TXB_Mail.Click
        ' Clears the sample address on first click so the user can type without deleting it. Any
        ' other text is left as is.
        If TXB_Mail.Text = "mail@domain.com" Then TXB_Mail.Text = ""
    End Sub

End Class
