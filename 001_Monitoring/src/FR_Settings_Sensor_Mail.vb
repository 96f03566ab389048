' Edits the alert mail subject and body for one sensor, picked by sensorname and sensor_id, which
' the caller must set before the form loads. On load, the sensor's stored texts are read through
' the database class that matches its kind. Any empty text is replaced by a default that
' CL_DB_Settings reads first. Saving writes both boxes back through the same class and closes the
' form. The test button copies SMTP settings and the current texts into a test-mail dialog, and a
' placeholder grid shows the description of the selected row.
Imports JR.Utils.GUI.Forms

Public Class FR_Settings_Sensor_Mail

    ''' <summary>
    ''' Must equal one of the Case strings below exactly, such as "backup" or "dhcp_ip". Any other
    ''' value loads no text, and saving then writes nothing but still closes the form.
    ''' </summary>
    Public sensorname As String
    ''' <summary>
    ''' Key passed to every Get_ and Update_ call, so it chooses which stored row of the chosen
    ''' sensor kind is read or changed.
    ''' </summary>
    Public sensor_id As Integer

    ''' <summary>
    ''' Fills the subject and body boxes when the form opens. Each sensor's own text comes first,
    ''' and the default is used only when that text is empty.
    ''' </summary>
    Private Sub FR_Settings_Sensor_Mail_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim currentrow As Integer = 0

        Dim db_hdd As New CL_DB_HDD
        Dim db_service As New CL_DB_Services
        Dim db_backup As New CL_DB_Backup
        Dim db_snmp As New CL_DB_SNMP
        Dim db_event As New CL_DB_Events
        Dim db_cpu As New CL_DB_CPU
        Dim db_smart As New CL_DB_Smart
        Dim db_ping As New CL_DB_PING
        Dim db_network As New CL_DB_Network
        Dim db_dhcp As New CL_DB_DHCP
        Dim db_rds As New CL_DB_User
        Dim db As New CL_DB_Settings

        ' The defaults must be read before the Select, because every fallback below reads the
        ' mail_subject_ and mail_body_ fields these calls fill.
        db.Mail_subject_auslesen()
        db.Mail_body_auslesen()

        Select Case sensorname
            Case "backup"
                tb_subject.Text = db_backup.Get_Mail_Subject(sensor_id)
                tb_body.Text = db_backup.Get_Mail_Body(sensor_id)
                ' An empty stored subject shows the default instead. Since saving writes the box
                ' contents, accepting the form stores that default as the sensor's own text.
                If tb_subject.Text = "" Then
                    tb_subject.Text = db.mail_subject_backup
                End If
                If tb_body.Text = "" Then
                    tb_body.Text = db.mail_body_backup
                End If

            Case "hdd"
                tb_subject.Text = db_hdd.Get_Mail_Subject(sensor_id)
                tb_body.Text = db_hdd.Get_Mail_Body(sensor_id)
                If tb_subject.Text = "" Then
                    tb_subject.Text = db.mail_subject_hdd
                End If
                If tb_body.Text = "" Then
                    tb_body.Text = db.mail_body_hdd
                End If

            Case "service"
                tb_subject.Text = db_service.Get_Mail_Subject(sensor_id)
                tb_body.Text = db_service.Get_Mail_Body(sensor_id)
                If tb_subject.Text = "" Then
                    tb_subject.Text = db.mail_subject_services
                End If
                If tb_body.Text = "" Then
                    tb_body.Text = db.mail_body_services
                End If

            Case "snmp"
                tb_subject.Text = db_snmp.Get_Mail_Subject(sensor_id)
                tb_body.Text = db_snmp.Get_Mail_Body(sensor_id)
                If tb_subject.Text = "" Then
                    tb_subject.Text = db.mail_subject_snmp
                End If
                If tb_body.Text = "" Then
                    tb_body.Text = db.mail_body_snmp
                End If

            Case "event"
                tb_subject.Text = db_event.Get_Mail_Subject(sensor_id)
                tb_body.Text = db_event.Get_Mail_Body(sensor_id)
                If tb_subject.Text = "" Then
                    tb_subject.Text = db.mail_subject_event
                End If
                If tb_body.Text = "" Then
                    tb_body.Text = db.mail_body_event
                End If

            Case "cpu"
                tb_subject.Text = db_cpu.Get_Mail_Subject(sensor_id)
                tb_body.Text = db_cpu.Get_Mail_Body(sensor_id)
                If tb_subject.Text = "" Then
                    tb_subject.Text = db.mail_subject_cpu
                End If
                If tb_body.Text = "" Then
                    tb_body.Text = db.mail_body_cpu
                End If

            Case "smart"
                tb_subject.Text = db_smart.Get_Mail_Subject(sensor_id)
                tb_body.Text = db_smart.Get_Mail_Body(sensor_id)
                If tb_subject.Text = "" Then
                    tb_subject.Text = db.mail_subject_smart
                End If
                If tb_body.Text = "" Then
                    tb_body.Text = db.mail_body_smart
                End If

            Case "ping"
                tb_subject.Text = db_ping.Get_Mail_Subject(sensor_id)
                tb_body.Text = db_ping.Get_Mail_Body(sensor_id)
                If tb_subject.Text = "" Then
                    tb_subject.Text = db.mail_subject_ping
                End If
                If tb_body.Text = "" Then
                    tb_body.Text = db.mail_body_ping
                End If

            Case "net"
                tb_subject.Text = db_network.Get_Mail_Subject(sensor_id)
                tb_body.Text = db_network.Get_Mail_Body(sensor_id)
                If tb_subject.Text = "" Then
                    tb_subject.Text = db.mail_subject_network
                End If
                If tb_body.Text = "" Then
                    tb_body.Text = db.mail_body_network
                End If

            ' Both DHCP kinds use the same CL_DB_DHCP object but read separate Service and DHCP
            ' fields through their own methods. They fall back to the same dhcp defaults.
            Case "dhcp_service"
                tb_subject.Text = db_dhcp.Get_Mail_Subject_Service(sensor_id)
                tb_body.Text = db_dhcp.Get_Mail_Body_Service(sensor_id)
                If tb_subject.Text = "" Then
                    tb_subject.Text = db.mail_subject_dhcp
                End If
                If tb_body.Text = "" Then
                    tb_body.Text = db.mail_body_dhcp
                End If

            Case "dhcp_ip"
                tb_subject.Text = db_dhcp.Get_Mail_Subject_DHCP(sensor_id)
                tb_body.Text = db_dhcp.Get_Mail_Body_DHCP(sensor_id)
                If tb_subject.Text = "" Then
                    tb_subject.Text = db.mail_subject_dhcp
                End If
                If tb_body.Text = "" Then
                    tb_body.Text = db.mail_body_dhcp
                End If

            ' This kind is handled by the CL_DB_User instance and uses the rds defaults.
            Case "rds_service"
                tb_subject.Text = db_rds.Get_Mail_Subject(sensor_id)
                tb_body.Text = db_rds.Get_Mail_Body(sensor_id)
                If tb_subject.Text = "" Then
                    tb_subject.Text = db.mail_subject_rds
                End If
                If tb_body.Text = "" Then
                    tb_body.Text = db.mail_body_rds
                End If

        End Select

        ' The count check keeps the lookup off an empty grid. Column 1 of the current row supplies
        ' the description shown for the selected placeholder.
        If dgv_placeholder.RowCount > 0 Then
            currentrow = dgv_placeholder.CurrentRow.Index
            tb_description.Text = dgv_placeholder.Item(1, currentrow).Value
        End If
    End Sub

    ''' <summary>
    ''' Runs the same lookup as at load, so the description box follows each change of the
    ''' placeholder selection.
    ''' </summary>
    Private Sub dgv_services_SelectionChanged(sender As Object, e As EventArgs) Handles dgv_placeholder.SelectionChanged
        Dim currentrow As Integer = 0

        If dgv_placeholder.RowCount > 0 Then
            currentrow = dgv_placeholder.CurrentRow.Index
            tb_description.Text = dgv_placeholder.Item(1, currentrow).Value
        End If
    End Sub

    ''' <summary>
    ''' Hands the same sensor identity to the recipient form through its default instance. Show is
    ''' modeless, so this form stays open while recipients are edited.
    ''' </summary>
    Private Sub bt_recipient_Click(sender As Object, e As EventArgs) Handles bt_recipient.Click
        FR_Settings_Recipient.sensorname = sensorname
        FR_Settings_Recipient.sensor_id = sensor_id
        FR_Settings_Recipient.Show()
    End Sub

    ''' <summary>
    ''' Saves both boxes for the current sensor and closes the form. The subject is written before
    ''' the body in every branch.
    ''' </summary>
    Private Sub bt_add_Click(sender As Object, e As EventArgs) Handles bt_add.Click
        Dim db_hdd As New CL_DB_HDD
        Dim db_service As New CL_DB_Services
        Dim db_backup As New CL_DB_Backup
        Dim db_snmp As New CL_DB_SNMP
        Dim db_event As New CL_DB_Events
        Dim db_cpu As New CL_DB_CPU
        Dim db_smart As New CL_DB_Smart
        Dim db_ping As New CL_DB_PING
        Dim db_network As New CL_DB_Network
        Dim db_dhcp As New CL_DB_DHCP
        Dim db_rds As New CL_DB_User

        ' Each branch uses the same class and methods as its load branch, so a text read from one
        ' place is written back to the same place. An unlisted sensorname writes nothing.
        Select Case sensorname
            Case "backup"
                db_backup.Update_Mail_Subject(sensor_id, tb_subject.Text)
                db_backup.Update_Mail_Body(sensor_id, tb_body.Text)

            Case "hdd"
                db_hdd.Update_Mail_Subject(sensor_id, tb_subject.Text)
                db_hdd.Update_Mail_Body(sensor_id, tb_body.Text)

            Case "service"
                db_service.Update_Mail_Subject(sensor_id, tb_subject.Text)
                db_service.Update_Mail_Body(sensor_id, tb_body.Text)

            Case "snmp"
                db_snmp.Update_Mail_Subject(sensor_id, tb_subject.Text)
                db_snmp.Update_Mail_Body(sensor_id, tb_body.Text)

            Case "event"
                db_event.Update_Mail_Subject(sensor_id, tb_subject.Text)
                db_event.Update_Mail_Body(sensor_id, tb_body.Text)

            Case "cpu"
                db_cpu.Update_Mail_Subject(sensor_id, tb_subject.Text)
                db_cpu.Update_Mail_Body(sensor_id, tb_body.Text)

            Case "smart"
                db_smart.Update_Mail_Subject(sensor_id, tb_subject.Text)
                db_smart.Update_Mail_Body(sensor_id, tb_body.Text)

            Case "ping"
                db_ping.Update_Mail_Subject(sensor_id, tb_subject.Text)
                db_ping.Update_Mail_Body(sensor_id, tb_body.Text)

            Case "net"
                db_network.Update_Mail_Subject(sensor_id, tb_subject.Text)
                db_network.Update_Mail_Body(sensor_id, tb_body.Text)

            Case "dhcp_service"
                db_dhcp.Update_Mail_Subject_Service(sensor_id, tb_subject.Text)
                db_dhcp.Update_Mail_Body_Service(sensor_id, tb_body.Text)
            Case "dhcp_ip"
                db_dhcp.Update_Mail_Subject_DHCP(sensor_id, tb_subject.Text)
                db_dhcp.Update_Mail_Body_DHCP(sensor_id, tb_body.Text)

            Case "rds_service"
                db_rds.Update_Mail_Subject(sensor_id, tb_subject.Text)
                db_rds.Update_Mail_Body(sensor_id, tb_body.Text)


        End Select

        ' Reached whatever branch ran, so the form closes even when nothing was saved.
        Me.Close()
    End Sub

    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sends nothing itself. It gathers the SMTP settings and the unsaved box contents and opens
    ''' FR_Testmail with them.
    ''' </summary>
    Private Sub bt_send_Click(sender As Object, e As EventArgs) Handles bt_send.Click
        Dim fr_mail As New FR_Testmail
        Dim db As New CL_DB_Settings

        ' Must run before the copies below, because it fills the ssl, smtp_, from_, tls and port
        ' fields they read.
        db.SMTP_Daten_auslesen()

        ' Turns the stored flag into exactly 1 or 0, so any value other than 1, such as 2, reaches
        ' the dialog as 0.
        If db.ssl = 1 Then
            fr_mail.ssl = 1
        Else
            fr_mail.ssl = 0
        End If
        fr_mail.smtp_server = db.smtp_server
        fr_mail.smtp_user = db.smtp_user
        fr_mail.smtp_password = db.smtp_password
        fr_mail.from_name = db.from_name
        fr_mail.from_mail = db.from_mail
        ' Replacing vbNewLine with vbNewLine leaves the subject unchanged.
        fr_mail.Subject = Replace(tb_subject.Text, vbNewLine, vbNewLine)
        ' Line breaks typed in the box become <br> tags. For example, "Disk full" and "Host A" on
        ' two lines become "Disk full<br>Host A".
        fr_mail.Body = Replace(tb_body.Text, vbNewLine, "<br>")
        fr_mail.tls = db.tls
        ' A port equal to Nothing (zero for a numeric field) is replaced by 25, so a missing port
        ' still gives the dialog a value.
        If db.port <> Nothing Then
            fr_mail.port = db.port
        Else
            fr_mail.port = 25
        End If

        ' Opened modally, so this form waits until the test dialog is closed.
        fr_mail.ShowDialog()

    End Sub
End Class
