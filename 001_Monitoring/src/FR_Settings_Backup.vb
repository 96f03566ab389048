''' <summary>
''' Lets the user change the polling interval of one monitored sensor and open the mail-template
''' editor for it. The caller must set Sensor_ID and sensor before the form is shown, because every
''' handler branches on those two fields. Load reads the stored interval and a heading through the
''' matching database class. The add button writes the edited interval back through the same class.
''' The mail button passes the sensor to the shared default instance of FR_Settings_Sensor_Mail,
''' rebuilds that form's placeholder grid and shows it.
''' </summary>
Public Class FR_Settings_Backup
    ''' <summary>
    ''' Key passed to every database call here and forwarded to the mail form as sensor_id; it stays
    ''' 0 if the caller never sets it.
    ''' </summary>
    Public Sensor_ID As Integer
    ''' <summary>
    ''' Must equal one of the nine literal keys used in the Select Case blocks. With any other value
    ''' no branch runs: Load leaves the textbox and label as designed, the add button still reports
    ''' success and closes, and the mail button shows the mail form without resetting it.
    ''' </summary>
    Public sensor As String
    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the edited interval for the current sensor, then confirms and closes. Empty or
    ''' non-numeric text does nothing at all: no message appears and the form stays open, so the
    ''' user gets no hint why nothing happened.
    ''' </summary>
    Private Sub bt_add_Click(sender As Object, e As EventArgs) Handles bt_add.Click
        ' Each click creates all nine database objects, though only the one picked by sensor is
        ' used.
        Dim db_backup As New CL_DB_Backup
        Dim db_dhcp As New CL_DB_DHCP
        Dim db_event As New CL_DB_Events
        Dim db_hdd As New CL_DB_HDD
        Dim db_ping As New CL_DB_PING
        Dim db_user As New CL_DB_User
        Dim db_service As New CL_DB_Services
        Dim db_smart As New CL_DB_Smart
        Dim db_snmp As New CL_DB_SNMP

        ' IsNumeric also accepts text such as "1.5" or " 10 ". The text is handed on as typed, so
        ' any conversion to a number happens in the Interval_Update methods, not here.
        If tb_interval.Text <> "" Then
            If IsNumeric(tb_interval.Text) = True Then
                Select Case sensor
                    Case "backup"
                        db_backup.Interval_Update(Sensor_ID, tb_interval.Text)
                    Case "dhcp_service"
                        ' The dhcp sensor has its own method name, Interval_Update_Service. This
                        ' must stay paired with Get_Update_Interval_services in Load, or the value
                        ' read and the value written would come from different places.
                        db_dhcp.Interval_Update_Service(Sensor_ID, tb_interval.Text)
                    Case "event"
                        db_event.Interval_Update(Sensor_ID, tb_interval.Text)
                    Case "hdd"
                        db_hdd.Interval_Update(Sensor_ID, tb_interval.Text)
                    Case "ping"
                        db_ping.Interval_Update(Sensor_ID, tb_interval.Text)
                    Case "rds_service"
                        ' rds_service is stored through CL_DB_User, not a class named after the
                        ' sensor; Load reads it from the same class.
                        db_user.Interval_Update(Sensor_ID, tb_interval.Text)
                    Case "service"
                        db_service.Interval_Update(Sensor_ID, tb_interval.Text)
                    Case "smart"
                        db_smart.Interval_Update(Sensor_ID, tb_interval.Text)
                    Case "snmp"
                        db_snmp.Interval_Update(Sensor_ID, tb_interval.Text)
                End Select
                ' Runs after the Select whether or not a Case matched. It cannot tell whether the
                ' update really changed a row.
                MsgBox("Update sucessful.")
                Me.Close()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs once when the form is first shown, so the public fields set afterwards have no effect
    ''' on what is displayed. Fills the textbox with the stored interval and the label with a
    ''' heading for the sensor type.
    ''' </summary>
    Private Sub FR_Settings_Backup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim db_backup As New CL_DB_Backup
        Dim db_dhcp As New CL_DB_DHCP
        Dim db_event As New CL_DB_Events
        Dim db_hdd As New CL_DB_HDD
        Dim db_ping As New CL_DB_PING
        Dim db_user As New CL_DB_User
        Dim db_service As New CL_DB_Services
        Dim db_smart As New CL_DB_Smart
        Dim db_snmp As New CL_DB_SNMP
        Select Case sensor
            Case "backup"
                ' The returned interval goes straight into the textbox. Whatever the getter
                ' returns for a sensor with no stored interval is what the user sees and edits.
                tb_interval.Text = db_backup.Get_Update_Interval(Sensor_ID)
                lb_bezeichnung.Text = "WINDOWS BACKUP"
            Case "dhcp_service"
                ' Uses the dhcp-specific getter, matching Interval_Update_Service in the add
                ' handler.
                tb_interval.Text = db_dhcp.Get_Update_Interval_services(Sensor_ID)
                lb_bezeichnung.Text = "DHCP SERVICE"
            Case "event"
                tb_interval.Text = db_event.Get_Update_Interval(Sensor_ID)
                lb_bezeichnung.Text = "EVENTS"
            Case "hdd"
                tb_interval.Text = db_hdd.Get_Update_Interval(Sensor_ID)
                lb_bezeichnung.Text = "FREE SPACE"
            Case "ping"
                tb_interval.Text = db_ping.Get_Update_Interval(Sensor_ID)
                lb_bezeichnung.Text = "PING"
            Case "rds_service"
                ' Read from CL_DB_User, the same class the add handler writes the rds_service
                ' interval to.
                tb_interval.Text = db_user.Get_Update_Interval(Sensor_ID)
                lb_bezeichnung.Text = "RDS SERVICES"
            Case "service"
                tb_interval.Text = db_service.Get_Update_Interval(Sensor_ID)
                lb_bezeichnung.Text = "SERVICES"
            Case "smart"
                tb_interval.Text = db_smart.Get_Update_Interval(Sensor_ID)
                lb_bezeichnung.Text = "HDD SMART STATUS"
            Case "snmp"
                tb_interval.Text = db_snmp.Get_Update_Interval(Sensor_ID)
                lb_bezeichnung.Text = "SNMP"
        End Select
    End Sub

    ''' <summary>
    ''' Prepares the shared default instance of FR_Settings_Sensor_Mail for the current sensor. It
    ''' sets sensorname and sensor_id, then fills the placeholder grid with rows of token and
    ''' description. Each token is listed with an example value between dashes, so the user can see
    ''' what it will be replaced by in the mail text.
    ''' </summary>
    Private Sub bt_mail_Click(sender As Object, e As EventArgs) Handles bt_mail.Click
        Select Case sensor
            Case "backup"
                FR_Settings_Sensor_Mail.sensorname = "backup"
                FR_Settings_Sensor_Mail.sensor_id = Sensor_ID
                ' The default instance keeps its grid rows between openings. Clearing first stops
                ' a second click, or a switch to another sensor, from stacking old tokens under
                ' the new ones.
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Clear()
                ' $computername is the first row in every branch. The other tokens carry a
                ' sensor-specific prefix such as backup, dhcp or ping.
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$computername", "this will be replaced by the name of this machine example -SRV01-")
                ' Date.Now is read when the button is clicked and formatted by the current
                ' culture. The example therefore shows the local time of the click, and
                ' $backupstart and $backupend show nearly the same value.
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$backupstart", "this will be replaced by the start date & time of the backup -" & Date.Now & "-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$backupend", "this will be replaced by the end date & time of the backup -" & Date.Now & "-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$backupstatus", "this will be replaced by the backup status of the backup -Backup Successful-")

            Case "dhcp_service"
                FR_Settings_Sensor_Mail.sensorname = "dhcp_service"
                FR_Settings_Sensor_Mail.sensor_id = Sensor_ID
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Clear()
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$computername", "this will be replaced by the name of this machine example -SRV01-")
                ' The dhcp branch gets four rows: machine name, trigger time, service status and
                ' service name.
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$dhcptime", "this will be replaced by the date & time when the sensor is triggered -" & Date.Now & "-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$dhcpstatus", "this will be replaced by the status of the service -stopped-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$dhcpservice", "this will be replaced by the name of the service -dhcpsc-")
            Case "event"
                FR_Settings_Sensor_Mail.sensorname = "event"
                FR_Settings_Sensor_Mail.sensor_id = Sensor_ID
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Clear()
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$computername", "this will be replaced by the name of this machine example -SRV01-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$eventtime", "this will be replaced by the date & time when the sensor is triggered -" & Date.Now & "-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$eventid", "this will be replaced by the EventID -6000-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$eventprotocol", "this will be replaced by the name of the protocol -Application-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$eventsource", "this will be replaced by the name of the source -Micorsoft-Windows-Winlogon-")
                ' The event branch lists six tokens; $eventdetails is only filled when the event
                ' supplies details.
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$eventdetails", "this will be replaced by the detailed infos of this event (if available) -More Detailed infos about the reason for this event-")
            Case "hdd"
                FR_Settings_Sensor_Mail.sensorname = "hdd"
                FR_Settings_Sensor_Mail.sensor_id = Sensor_ID
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Clear()
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$computername", "this will be replaced by the name of this machine example -SRV01-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$fstime", "this will be replaced by the date & time when the sensor is triggered -" & Date.Now & "-")
                ' Unlike the other hdd tokens, this one has no fs prefix, so it must be spelled
                ' $status in templates.
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$status", "this will be replaced by the value when the sensor is triggered -99-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$fsvolume", "letter of the volume -C:\-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$fsdescription", "description of the volume -system-")
                ' $fslimit, $fsunit and $fscompare echo the threshold setup of the free-space
                ' sensor, for example 100, GB and more than. The hdd branch has the largest set,
                ' eight rows.
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$fslimit", "this will be replaced by the value choosen in the sensor setup -100-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$fsunit", "this will be replaced by the choosen unit in the sensor setup -GB-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$fscompare", "this will be replaced by the choosen comparision in the sensor setup -more than-")
            Case "ping"
                FR_Settings_Sensor_Mail.sensorname = "ping"
                FR_Settings_Sensor_Mail.sensor_id = Sensor_ID
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Clear()
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$computername", "this will be replaced by the name of this machine example -SRV01-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$pingtime", "this will be replaced by the date & time when the sensor is triggered -" & Date.Now & "-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$pingstatus", "this will be replaced by the value when the sensor is triggered -is unavailable-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$pingfor", "this will be replaced by the ip address or dns name of the destination -www.google.de-")
            Case "rds_service"
                FR_Settings_Sensor_Mail.sensorname = "rds_service"
                FR_Settings_Sensor_Mail.sensor_id = Sensor_ID
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Clear()
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$computername", "this will be replaced by the name of this machine example -SRV01-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$rdstime", "this will be replaced by the date & time when the sensor is triggered -" & Date.Now & "-")
                ' rds_service offers only three tokens: machine name, trigger time and service
                ' name.
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$rdsservice", "this will be replaced by the name of the service that is triggered -remote desktop service-")

            Case "service"
                FR_Settings_Sensor_Mail.sensorname = "service"
                FR_Settings_Sensor_Mail.sensor_id = Sensor_ID
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Clear()
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$computername", "this will be replaced by the name of this machine example -SRV01-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$servicetime", "this will be replaced by the date & time when the sensor is triggered -" & Date.Now & "-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$service", "this will be replaced by the name of the service that is triggered -Audiosrv-")
                ' $service is the short service name and $service_name the friendly name, for
                ' example Audiosrv and Windows-Audio.
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$service_name", "this will be replaced by the friendly name of the service that is triggered -Windows-Audio-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$servicestatus", "this will be replaced by the status of the service that is triggered -stopped-")
            Case "smart"
                FR_Settings_Sensor_Mail.sensorname = "smart"
                FR_Settings_Sensor_Mail.sensor_id = Sensor_ID
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Clear()
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$computername", "this will be replaced by the name of this machine example -SRV01-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$smarttime", "this will be replaced by the date & time when the sensor is triggered -" & Date.Now & "-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$smartmodel", "this will be replaced by the model name of the hard disk that is triggered -Samsung SSD 970 EVO Plus 1TB-")
                ' The example value shown for $smartserial is the same text as the friendly
                ' service name in the service branch.
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$smartserial", "this will be replaced by the serial number of the hard diskname that triggered the alarm -Windows-Audio-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$smartstatus", "this will be replaced by the status of the hard disk that is triggered -failed-")
            Case "snmp"
                FR_Settings_Sensor_Mail.sensorname = "snmp"
                FR_Settings_Sensor_Mail.sensor_id = Sensor_ID
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Clear()
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$computername", "this will be replaced by the name of this machine example -SRV01-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$snmptime", "this will be replaced by the date & time when the sensor is triggered -" & Date.Now & "-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$snmpip", "this will be replaced by the ip or dns name of the destinitation that is triggered -192.168.1.1-")
                ' The snmp branch adds seven rows. $snmpoid and $snmpdesc come from the sensor
                ' settings, and $snmpvalue and $snmpcompare describe the check that fired.
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$snmpoid", "this will be replaced by the oid number that is defined in the settings of the sensor that triggered the alarm -.1.3.6.1.4.1.24681.1.2.10.0-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$snmpdesc", "this will be replaced by the description that is defined in the settings of the sensor that triggered the alarm -QNAP HDD1-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$snmpvalue", "this will be replaced by the value of the snmp get that is triggered -GOOD-")
                FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$snmpcompare", "this will be replaced by the choosen comparision in the sensor setup -Is Not-")
        End Select

        ' Show is not modal, so this form stays open behind the mail form. It is called even when
        ' no Case matched, and then the mail form keeps whatever sensorname, sensor_id and rows it
        ' held before.
        FR_Settings_Sensor_Mail.Show()
    End Sub


End Class
