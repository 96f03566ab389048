' Form1 is the main monitoring window. On load it works out the license, demo and mail state and
' writes warnings into lb_demo. It then loads every configured sensor from its per-type store into
' ds_sensors: one row per sensor, keyed by a type prefix plus the stored ID. The grid shows those
' rows through a DataView filtered on the Active column. Readings are refreshed on two paths: the
' status timer and the refresh button run the same list of collectors while Lizenz_check passes,
' and the one-minute Timer_All runs a gated subset. Colouring, double-click windows, the text
' filter and the enabled/disabled toggle all work from the ID prefix in hidden column 0 and the
' Status text in column 8.
Imports System.Data.SqlClient
Imports System
Imports Microsoft.Win32
Imports System.Security.Permissions
Imports Lextm.SharpSnmpLib
Imports Lextm.SharpSnmpLib.Messaging
Imports Microsoft.VisualBasic
Imports System.Threading
Imports System.Management
Imports System.Management.Automation
Imports System.ServiceProcess


Public Class Form1

    ''' <summary>
    ''' Form1_Load sets this to False when the SMTP server setting is empty or still the literal
    ''' "smtp.server.com", and to True otherwise. The "NO RECIPIENTS" warning is only added while it
    ''' is True.
    ''' </summary>
    Public Status_Mail_Server As Boolean
    ''' <summary>
    ''' Holds one row per configured sensor in ten untyped columns with a fixed order: ID, colour
    ''' cell, Sensor, Details, Alarm, Actually, Notification, Last-Check, Status, Active. The grid
    ''' reaches columns by index: 0 is the ID, 5 Actually, 8 Status and 9 Active. Adding or
    ''' reordering columns means changing every index in this class. Columns are added once in
    ''' Form1_Load, and DGV_einlesen only clears and refills rows.
    ''' </summary>
    Public ds_sensors As New DataTable
    ''' <summary>
    ''' True when a license entry is stored for this machine's HardwareID. Form1_Load uses it to
    ''' decide whether the demo text stays in lb_demo or the mail warning starts the label.
    ''' </summary>
    Public Lizenz_Status As Boolean
    ''' <summary>
    ''' Set only when no license is stored. It is True while the demo still has at least one day
    ''' left (rest_days &gt; 0) and False once it has run out.
    ''' </summary>
    Public Demo_Status As Boolean
    ''' <summary>
    ''' The assembly's version string, shown in the window title.
    ''' </summary>
    Public Version As String
    ''' <summary>
    ''' A System.Timers.Timer, so its Elapsed handler runs on a thread-pool thread, not the UI
    ''' thread. MyTickHandler_Timer_All therefore only calls collectors and must not touch
    ''' dgv_sensor or lb_demo.
    ''' </summary>
    Public Timer_All As Timers.Timer
    ''' <summary>
    ''' Maps a sensor type key ("storage" or "backup") to the time Faellig last returned True for
    ''' it. It is empty at start, so the first minute tick runs each gated type once.
    ''' </summary>
    Private letzter_Lauf As New Dictionary(Of String, Date)
    ''' <summary>
    ''' Service name set in Form1_Load. Status_ausgabe passes it to Dienst_pruefen to decide whether
    ''' the stopped-service warning shows.
    ''' </summary>
    Public Dienstname As String


    Private Sub bt_add_sensor_Click(sender As Object, e As EventArgs)
        FR_Sensros.Show()
    End Sub

    Private Sub bt_settings_Click(sender As Object, e As EventArgs)
        FR_Settings.Show()
    End Sub
    ''' <summary>
    ''' Measures the display DPI through a Graphics made from a throwaway 1x1 bitmap. Width receives
    ''' the horizontal value and Height the vertical one, for example 96 and 96 at standard scaling.
    ''' The Using block releases the Graphics before the bitmap it was drawn from is disposed.
    ''' </summary>
    Public Function GetScreenDPI() As SizeF
        Dim dpi As New SizeF
        Dim bmp As New Bitmap(1, 1)
        Using gr As Graphics = Graphics.FromImage(bmp)
            dpi.Width = gr.DpiX
            dpi.Height = gr.DpiY
        End Using
        bmp.Dispose()
        Return dpi
    End Function

    ''' <summary>
    ''' Startup order matters. The license/demo text is written to lb_demo first, and the mail and
    ''' recipient warnings are then appended to it. The grid columns must exist before DGV_einlesen
    ''' fills rows. The timers start only after the grid holds data, and Status_ausgabe comes last
    ''' so the service warning is joined after the others.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load

        Version = My.Application.Info.Version.ToString()

        Me.Text = "LORRITRA - VERSION: " & Version
        ' Dienstname must be set before the Status_ausgabe call at the end of this method, which
        ' reads it.
        Dienstname = "lorritra-standalone"


        Dim d_lizenz As New CL_Lizenz
        Dim d_settings As New CL_DB_Settings
        Dim d_hdd As New CL_DB_HDD
        Dim rest_days As Integer = 0
        lb_demo.Text = ""
        ' On the first start no demo entry exists, so Demo_Start creates one before the remaining
        ' days are read. Both branches then take rest_days from RestDemo_Days, so the count always
        ' comes from the stored entry.
        If d_lizenz.Demo_Eintrag_vorhanden() = False Then
            d_lizenz.Demo_Start()
            rest_days = d_lizenz.RestDemo_Days()
        Else
            rest_days = d_lizenz.RestDemo_Days()
        End If

        ' An empty result from Lizenz_auslesen_DB for this machine's HardwareID means no license
        ' is stored. The same HardwareID is the value bt_hardwareID shows in a message box.
        If d_lizenz.Lizenz_auslesen_DB(d_lizenz.HardwareID) = "" Then
            Lizenz_Status = False
            If rest_days > 0 Then
                Demo_Status = True
            Else
                Demo_Status = False
            End If
            lb_demo.Visible = True
            lb_demo.Text = "Demo days left: " & rest_days
            ' Example: rest_days 5 shows "Demo days left: 5". A value of 0 or below first writes
            ' the day count, and this test then replaces it with "Demo period has expired". With a
            ' license stored, the label keeps the empty text set above.
            If rest_days < 1 Then
                lb_demo.Text = "Demo period has expired"
            End If
        Else
            Lizenz_Status = True
        End If
        ' Only d_settings.smtp_server is read from these settings here; it is tested below to
        ' decide Status_Mail_Server.
        d_settings.SMTP_Daten_auslesen()
        ' Added before DGV_einlesen, which fills rows by position: each Rows.Add there passes
        ' exactly ten values in this column order. Columns added without a type hold strings.
        ds_sensors.Columns.Add("ID")
        ds_sensors.Columns.Add(" ")
        ds_sensors.Columns.Add("Sensor")
        ds_sensors.Columns.Add("Details")
        ds_sensors.Columns.Add("Alarm")
        ds_sensors.Columns.Add("Actually")
        ds_sensors.Columns.Add("Notification")
        ds_sensors.Columns.Add("Last-Check")
        ds_sensors.Columns.Add("Status")
        ds_sensors.Columns.Add("Active")
        DGV_einlesen()

        ' With a license the label is still empty here, so the mail warning replaces it. A demo
        ' copy keeps its day count and gets the warning joined with "  |  ", for example "Demo
        ' days left: 5  |  CHECK MAIL SERVER SETTINGS".
        If d_settings.smtp_server = "smtp.server.com" Or d_settings.smtp_server = "" Then
            Me.Status_Mail_Server = False
            If Lizenz_Status = True Then
                lb_demo.Text = "CHECK MAIL SERVER SETTINGS"
            Else
                lb_demo.Text = lb_demo.Text & "  |  CHECK MAIL SERVER SETTINGS"
            End If
        Else
            Me.Status_Mail_Server = True
        End If
        Dim d As New CL_Mail
        d.SMTP_Daten_Einlesen()
        ' to_mail_counter counts the recipients loaded by SMTP_Daten_Einlesen. The recipient
        ' warning is added only when the server passed the check above, so at most one of the two
        ' mail warnings appears.
        If d.to_mail_counter < 1 Then
            If Me.Status_Mail_Server = True Then
                If lb_demo.Text = "" Then
                    lb_demo.Text = "NO RECIPIENTS"
                Else
                    lb_demo.Text = lb_demo.Text & "  |  NO RECIPIENTS"
                End If

            End If
        End If
        ' Fill mode stretches the columns across the grid width. The MinimumWidth values set in
        ' DGV_einlesen are the sizes below which the columns will not shrink.
        dgv_sensor.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        ' The rows keep their template height: Mono sizes rows to their text without the cells'
        ' padding, which then leaves no room for the text.
        dgv_sensor.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        ' Long Details and Alarm values wrap inside their cells instead of widening the columns.
        dgv_sensor.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        dgv_sensor.GridColor = Color.WhiteSmoke
        ' Timer_Status_auslesen raises Tick, so it runs on the UI thread and may update the grid.
        ' Enabling it only after DGV_einlesen means its first tick already finds rows.
        Timer_Status_auslesen.Enabled = True
        ' 60000 ms raises Elapsed once a minute. Per-type intervals are applied on top of this by
        ' Faellig, so a gated type runs on the first tick after its interval has passed.
        Timer_All = New Timers.Timer()
        Timer_All.Interval = 60000
        AddHandler Timer_All.Elapsed, AddressOf MyTickHandler_Timer_All
        Timer_All.Enabled = True
        Dim laufwerk_c As String = ""
        ' Called once here so the service state is visible immediately instead of only after the
        ' first status tick.
        Status_ausgabe()

    End Sub

    ''' <summary>
    ''' Each store object is filled first, then one loop per type adds its rows. The fill order sets
    ''' the initial row order: storage, service, backup, SNMP, event log, CPU/RAM, SMART, ping,
    ''' network, DHCP service, DHCP range, RDS. Every ID is a type prefix plus the stored ID, for
    ''' example "storage_free4", "service12" or "dhcpip2". Colouring, double-click and alarm marking
    ''' find the type from these prefixes, so a new type needs a prefix that no other ID contains.
    ''' </summary>
    Public Sub DGV_einlesen()
        Dim i As Integer = 0
        Dim d_volumes As New CL_DB_HDD
        ' Each read call fills the object's two-index table and its counter, which are read below.
        ' A counter of 0 adds no rows for that type.
        d_volumes.Sensor_Volume_auslesen()

        Dim d_services As New CL_DB_Services
        d_services.Sensor_Service_auslesen()

        Dim d_backup As New CL_DB_Backup
        d_backup.Sensor_Backup_auslesen()

        Dim d_snmp As New CL_DB_SNMP
        d_snmp.SNMP_Senosr_Auslesen()

        Dim d_events As New CL_DB_Events
        d_events.Sensor_Events_auslesen()

        Dim d_cpu As New CL_DB_CPU
        d_cpu.Sensor_CPU_auslesen()

        Dim d_smart As New CL_DB_Smart
        d_smart.Sensor_Smart_auslesen()

        Dim d_ping As New CL_DB_PING
        d_ping.Sensor_PING_auslesen()

        Dim d_network As New CL_DB_Network
        d_network.Sensor_Network_auslesen()

        Dim d_dhcp As New CL_DB_DHCP
        ' The DHCP store is read twice: Sensor_Service_auslesen fills its Services table and
        ' counter for the DHCP service rows, and Sensor_DHCP_auslesen fills DHCP and DHCP_counter
        ' for the address-range rows.
        d_dhcp.Sensor_Service_auslesen()
        d_dhcp.Sensor_DHCP_auslesen()
        Dim d_user As New CL_DB_User
        d_user.Sensor_auslesen()

        Dim Sensoren As String = ""
        Dim lst_check_value As Double = -1
        Dim lst_check As String = "-1"
        Dim letzte_notification As String = "-1"
        ' Clear drops the rows but keeps the ten columns added in Form1_Load, so DGV_einlesen can
        ' run again without duplicating columns.
        ds_sensors.Clear()
        i = 0
        ' Actually, Last-Check and Status start at -1 for every new row, as they do in all the
        ' type loops below.
        While i < d_volumes.Sensor_Volume_Counter
            lst_check_value = -1 'sysdatetime
            lst_check = "-1"
            letzte_notification = "-1"
            ' Field 8 of a volume entry picks the Notification text: 1 gives "enabled", any other
            ' value gives "disabled". Field 6 becomes the Active value that the DataView filter
            ' tests.
            If d_volumes.Sensor_Volume(i, 8) = 1 Then
                Sensoren = "enabled"
            Else
                Sensoren = "disabled"
            End If
            ' Details names the volume from field 1. The Alarm text joins fields 3, 4 and 5 with
            ' single spaces.
            ds_sensors.Rows.Add("storage_free" & d_volumes.Sensor_Volume(i, 0), "", "Storage", "Free space available on volume " & d_volumes.Sensor_Volume(i, 1), d_volumes.Sensor_Volume(i, 3) & " " & d_volumes.Sensor_Volume(i, 4) & " " & d_volumes.Sensor_Volume(i, 5), lst_check_value, Sensoren, lst_check, letzte_notification, d_volumes.Sensor_Volume(i, 6))
            i = i + 1
        End While
        i = 0
        Dim s_lst_check_value As Integer = -1 'sysdatetime
        Dim s_lst_check As String = "-1"
        Dim s_letzte_notification As String = "-1"
        While i < d_services.Services_Counter
            s_lst_check_value = -1 'sysdatetime
            s_lst_check = "-1"
            s_letzte_notification = "-1"
            If d_services.Services(i, 5) = 1 Then
                Sensoren = "enabled"
            Else
                Sensoren = "disabled"
            End If
            ' Service rows take Details from field 2, Notification from field 5 and Active from
            ' field 3. The Alarm text is the fixed word "stopped".
            ds_sensors.Rows.Add("service" & d_services.Services(i, 0), "", "Service", d_services.Services(i, 2), "stopped", s_lst_check_value, Sensoren, s_lst_check, s_letzte_notification, d_services.Services(i, 3))
            i = i + 1
        End While
        i = 0
        Dim backup_lst_check_value As Integer = -1 'sysdatetime
        Dim backup_lst_check As String = "-1"
        Dim backup_letzte_notification As String = "-1"
        While i < d_backup.Backup_Counter
            backup_lst_check_value = -1 'sysdatetime
            backup_lst_check = "-1"
            backup_letzte_notification = "-1"
            If d_backup.Backups(i, 3) = 1 Then
                Sensoren = "enabled"
            Else
                Sensoren = "disabled"
            End If

            ' Backup rows carry fixed Details and Alarm text. Only the ID, Notification (field 3)
            ' and Active (field 1) come from the store.
            ds_sensors.Rows.Add("backup" & d_backup.Backups(i, 0), "", "Backup", "Windows Backup", "Backup failed", backup_lst_check_value, Sensoren, backup_lst_check, backup_letzte_notification, d_backup.Backups(i, 1))
            i = i + 1
        End While
        i = 0
        Dim snmp_lst_check_value As Integer = -1 'sysdatetime
        Dim snmp_lst_check As String = "-1"
        Dim snmp_letzte_notification As String = "-1"
        Dim snmp_result As String = ""
        While i < d_snmp.SNMP_Counter
            backup_lst_check_value = -1 'sysdatetime
            backup_lst_check = "-1"
            backup_letzte_notification = "-1"
            If d_snmp.SNMP(i, 15) = 1 Then
                Sensoren = "enabled"
            Else
                Sensoren = "disabled"
            End If
            snmp_result = d_snmp.SNMP(i, 7) & " " & d_snmp.SNMP(i, 8)
            ' SNMP rows take Details from field 6, the Alarm text from fields 7 and 8 joined by a
            ' space, Notification from field 15 and Active from field 13.
            ds_sensors.Rows.Add("snmp" & d_snmp.SNMP(i, 0), "", "SNMP", d_snmp.SNMP(i, 6), snmp_result, backup_lst_check_value, Sensoren, backup_lst_check, backup_letzte_notification, d_snmp.SNMP(i, 13))

            i = i + 1
        End While
        i = 0
        Dim event_lst_check_value As Integer = -1 'sysdatetime
        Dim event_lst_check As String = "-1"
        Dim event_letzte_notification As String = "-1"
        Dim event_alarm As String = ""
        Dim event_sensor As String = ""
        Dim event_source As String = ""
        Dim event_id As String = ""
        While i < d_events.Event_Counter
            event_lst_check_value = -1 'sysdatetime
            event_lst_check = "-1"
            event_letzte_notification = "-1"
            event_source = ""
            event_id = ""
            ' An empty source or event ID means the sensor covers all of them, and this is shown
            ' as text. Example: log "System", source "" and ID "100" give Details "System - All
            ' Sources - 100".
            If d_events.Events(i, 6) = "" Then
                event_source = "All Sources"
            Else
                event_source = d_events.Events(i, 6)
            End If
            If d_events.Events(i, 8) = "" Then
                event_id = "All Event IDs"
            Else
                event_id = d_events.Events(i, 8)
            End If
            If d_events.Events(i, 12) = 1 Then
                Sensoren = "enabled"
            Else
                Sensoren = "disabled"
            End If
            event_sensor = d_events.Events(i, 1) & " - " & event_source & " - " & event_id
            event_alarm = "Event triggert"
            ' Every event-log row shows the same Alarm text. Active comes from field 10 of the
            ' event entry, Notification from field 12.
            ds_sensors.Rows.Add("event" & d_events.Events(i, 0), "", "Event Log", event_sensor, event_alarm, event_lst_check_value, Sensoren, event_lst_check, event_letzte_notification, d_events.Events(i, 10))
            i = i + 1
        End While
        i = 0
        Dim cpu_lst_check_value As Integer = -1 'sysdatetime
        Dim cpu_lst_check As String = "-1"
        Dim cpu_letzte_notification As String = "-1"
        While i < d_cpu.Sensor_CPU_Counter
            backup_lst_check_value = -1 'sysdatetime
            backup_lst_check = "-1"
            backup_letzte_notification = "-1"
            If d_cpu.Sensor_CPU(i, 1) = 1 Then
                Sensoren = "disabled"
            Else
                Sensoren = "disabled"
            End If
            ' One CPU/RAM row per entry, with fixed Details "CPU and RAM" and Alarm "-". Field 1
            ' supplies the Active value.
            ds_sensors.Rows.Add("cpu" & d_cpu.Sensor_CPU(i, 0), "", "CPU RAM", "CPU and RAM", "-", backup_lst_check_value, Sensoren, backup_lst_check, backup_letzte_notification, d_cpu.Sensor_CPU(i, 1))

            i = i + 1
        End While
        i = 0
        Dim smart_lst_check_value As Integer = -1 'sysdatetime
        Dim smart_lst_check As String = "-1"
        Dim smart_letzte_notification As String = "-1"
        While i < d_smart.Smart_Counter
            smart_lst_check_value = -1 'sysdatetime
            smart_lst_check = "-1"
            smart_letzte_notification = "-1"
            If d_smart.Smart(i, 5) = 1 Then
                Sensoren = "enabled"
            Else
                Sensoren = "disabled"
            End If
            ' SMART rows name the drive from field 1 in Details, take Notification from field 5
            ' and Active from field 3, and show the fixed Alarm "not good".
            ds_sensors.Rows.Add("smart" & d_smart.Smart(i, 0), "", "SMART", "SMART Status - " & d_smart.Smart(i, 1), "not good", smart_lst_check_value, Sensoren, smart_lst_check, smart_letzte_notification, d_smart.Smart(i, 3))

            i = i + 1
        End While
        i = 0
        Dim PING_lst_check_value As Integer = -1 'sysdatetime
        Dim PING_lst_check As String = "-1"
        Dim PING_letzte_notification As String = "-1"
        While i < d_ping.Sensor_PING_Counter
            PING_lst_check_value = -1 'sysdatetime
            PING_lst_check = "-1"
            PING_letzte_notification = "-1"
            If d_ping.sensor_ping(i, 4) = 1 Then
                Sensoren = "enabled"
            Else
                Sensoren = "disabled"
            End If
            ' Ping rows show "PING - " plus field 1 as Details, take Notification from field 4 and
            ' Active from field 2.
            ds_sensors.Rows.Add("ping" & d_ping.sensor_ping(i, 0), "", "PING", "PING - " & d_ping.sensor_ping(i, 1), "not available", smart_lst_check_value, Sensoren, smart_lst_check, smart_letzte_notification, d_ping.sensor_ping(i, 2))

            i = i + 1
        End While
        i = 0
        Dim network_lst_check_value As Integer = -1 'sysdatetime
        Dim network_lst_check As String = "-1"
        Dim network_letzte_notification As String = "-1"
        While i < d_network.Network_Counter
            network_lst_check_value = -1 'sysdatetime
            network_lst_check = "-1"
            network_letzte_notification = "-1"
            If d_network.Network(i, 5) = 1 Then
                Sensoren = "enabled"
            Else
                Sensoren = "disabled"
            End If
            ' Network rows show the name from field 2 and the MAC from field 1 in Details, take
            ' Notification from field 5 and Active from field 3.
            ds_sensors.Rows.Add("network" & d_network.Network(i, 0), "", "Network", d_network.Network(i, 2) & " - MAC: " & d_network.Network(i, 1), "-", smart_lst_check_value, Sensoren, smart_lst_check, smart_letzte_notification, d_network.Network(i, 3))

            i = i + 1
        End While

        i = 0
        Dim dhcpsc_lst_check_value As Integer = -1 'sysdatetime
        Dim dhcpsc_lst_check As String = "-1"
        Dim dhcpsc_letzte_notification As String = "-1"
        While i < d_dhcp.Services_Counter
            dhcpsc_lst_check_value = -1 'sysdatetime
            dhcpsc_lst_check = "-1"
            dhcpsc_letzte_notification = "-1"
            If d_dhcp.Services(i, 4) = 1 Then
                Sensoren = "enabled"
            Else
                Sensoren = "disabled"
            End If
            ' DHCP service rows come from the Services table filled by Sensor_Service_auslesen of
            ' CL_DB_DHCP. Notification comes from field 4 and Active from field 2.
            ds_sensors.Rows.Add("dhcpsc" & d_dhcp.Services(i, 0), "", "DHCP Service", "DHCP Service", "stopped", s_lst_check_value, Sensoren, s_lst_check, s_letzte_notification, d_dhcp.Services(i, 2))

            i = i + 1
        End While

        i = 0
        Dim dhcpip_lst_check_value As Integer = -1 'sysdatetime
        Dim dhcpip_lst_check As String = "-1"
        Dim dhcpip_letzte_notification As String = "-1"
        While i < d_dhcp.DHCP_counter
            dhcpip_lst_check_value = -1 'sysdatetime
            dhcpip_lst_check = "-1"
            dhcpip_letzte_notification = "-1"
            If d_dhcp.DHCP(i, 4) = 1 Then
                Sensoren = "enabled"
            Else
                Sensoren = "disabled"
            End If
            ' Field 1 of a DHCP range entry is the threshold shown in Alarm, so 10 gives "less
            ' than 10". Notification comes from field 4 and Active from field 2.
            ds_sensors.Rows.Add("dhcpip" & d_dhcp.DHCP(i, 0), "", "DHCP", "Available IP Addresses", "less than " & d_dhcp.DHCP(i, 1), dhcpip_lst_check_value, Sensoren, dhcpip_lst_check, dhcpip_letzte_notification, d_dhcp.DHCP(i, 2))

            i = i + 1
        End While


        i = 0
        Dim rds_lst_check_value As Integer = -1 'sysdatetime
        Dim rds_lst_check As String = "-1"
        Dim rds_letzte_notification As String = "-1"
        While i < d_user.Sensor_Counter
            rds_lst_check_value = -1 'sysdatetime
            rds_lst_check = "-1"
            rds_letzte_notification = "-1"
            If d_user.Sensor(i, 3) = 1 Then
                Sensoren = "enabled"
            Else
                Sensoren = "disabled"
            End If
            ' RDS rows take Notification from field 3 and Active from field 1, with fixed Details
            ' and Alarm text.
            ds_sensors.Rows.Add("rds" & d_user.Sensor(i, 0), "", "RDS", "RDS Services & User", "stopped", rds_lst_check_value, Sensoren, rds_lst_check, rds_letzte_notification, d_user.Sensor(i, 1))
            i = i + 1
        End While


        ' The table is bound directly first so the grid creates its columns and they can be sized
        ' here. Further down it is rebound through a filtered DataView.
        dgv_sensor.DataSource = ds_sensors
        ' Column 0 holds the prefixed ID and column 9 the Active flag. Both stay hidden but are
        ' still read by index for colouring, double-click and filtering.
        dgv_sensor.Columns(0).Visible = False
        ' Column 1 is the narrow status cell whose background markeirungen_alarm turns light green
        ' or red.
        dgv_sensor.Columns(1).Width = 15
        dgv_sensor.Columns(2).MinimumWidth = 95
        dgv_sensor.Columns(2).Width = 95
        dgv_sensor.Columns(3).MinimumWidth = 150
        dgv_sensor.Columns(4).MinimumWidth = 150
        dgv_sensor.Columns(5).MinimumWidth = 150
        dgv_sensor.Columns(6).MinimumWidth = 125
        dgv_sensor.Columns(7).MinimumWidth = 150
        dgv_sensor.Columns(8).MinimumWidth = 200
        dgv_sensor.Columns(9).Visible = False

        dgv_sensor.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgv_sensor.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgv_sensor.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgv_sensor.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgv_sensor.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgv_sensor.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgv_sensor.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgv_sensor.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Collector objects for the immediate read below. They make the same list of calls, in the
        ' same order, as the status timer tick and the refresh button.
        Dim d_services_refresh As New CL_Services
        Dim d_HDD_refresh As New CL_HDD
        Dim d_Backup_refresh As New CL_Backup
        Dim d_SNMP_refresh As New CL_SNMP
        Dim d_Eventlog_refresh As New CL_Eventlog
        Dim d_cpu_refreh As New CL_CPU
        Dim d_smart_refresh As New CL_Smart
        Dim d_PING_refresh As New CL_Ping
        Dim d_Network_refresh As New CL_Network
        Dim d_dhcp_refresh As New CL_DHCP
        Dim d_user_refresh As New CL_User

        ' The sensor reads run once right away while Lizenz_check passes, so the first reading
        ' does not wait for the five-minute status timer.
        If New CL_Lizenz().Lizenz_check() = True Then
            d_HDD_refresh.Volumes_auslesen_aktiv()
            d_services_refresh.services_auslesen_aktiv()
            d_Backup_refresh.backups_auslesen_aktiv()
            d_SNMP_refresh.snmp_auslesen_aktiv()
            d_Eventlog_refresh.events_auslesen_aktiv()
            d_cpu_refreh.cpu_auslesen_aktiv()
            d_smart_refresh.smart_auslesen_aktiv()
            d_PING_refresh.ping_auslesen_aktiv()
            d_Network_refresh.Network_auslesen_aktiv()
            d_dhcp_refresh.services_auslesen_aktiv()
            d_dhcp_refresh.dhcp_auslesen_aktiv()
            d_user_refresh.services_auslesen_aktiv()
        End If


        Dim aktiv_zeile As String = ""

        Dim dv As New DataView(ds_sensors)

        ' The checkbox picks which part of the table is shown: unchecked gives Active = 1, checked
        ' gives Active = 0. A row whose Active value is neither appears in neither view.
        If tb_inactive.Checked = False Then
            aktiv_zeile = "Active = 1"
        Else
            aktiv_zeile = "Active = 0"
        End If
        dv.RowFilter = aktiv_zeile
        dgv_sensor.DataSource = dv

        ' Cell styles belong to grid rows, so colouring runs only after the new DataSource is set.
        markeirungen_alarm()
        ' The current row's selection colours are set to its normal colours. The green or red
        ' status cell and the coloured Actually and Status text therefore stay visible while that
        ' row is selected.
        If dgv_sensor.Rows.Count > 0 Then
            Dim i_sel_row As Integer = dgv_sensor.CurrentRow.Index
            Dim wert_det As String = ""
            dgv_sensor.Rows(i_sel_row).Cells(1).Style.SelectionBackColor = dgv_sensor.Rows(i_sel_row).Cells(1).Style.BackColor
            dgv_sensor.Rows(i_sel_row).Cells(5).Style.SelectionForeColor = dgv_sensor.Rows(i_sel_row).Cells(5).Style.ForeColor
            dgv_sensor.Rows(i_sel_row).Cells(8).Style.SelectionForeColor = dgv_sensor.Rows(i_sel_row).Cells(8).Style.ForeColor
        End If
        If dgv_sensor.Rows.Count > 0 Then
            Dim i_sel_row As Integer = dgv_sensor.CurrentRow.Index
            Dim wert_det As String = ""
            dgv_sensor.Rows(i_sel_row).Cells(1).Style.SelectionBackColor = dgv_sensor.Rows(i_sel_row).Cells(1).Style.BackColor
            dgv_sensor.Rows(i_sel_row).Cells(5).Style.SelectionForeColor = dgv_sensor.Rows(i_sel_row).Cells(5).Style.ForeColor
            dgv_sensor.Rows(i_sel_row).Cells(8).Style.SelectionForeColor = dgv_sensor.Rows(i_sel_row).Cells(8).Style.ForeColor

        End If
        ' Resets the checkbox. If it was checked, this raises tb_inactive_CheckedChanged, which
        ' rebinds the grid with Active = 1 and sets Label2 back.
        tb_inactive.Checked = False

    End Sub
    ''' <summary>
    ''' Stores new readings of the sensor types that the service does not collect: storage and
    ''' backup once the longest interval of their sensors has passed since their last run, CPU/RAM
    ''' and network (no interval) on every tick. The collectors write only to the stores, and only
    ''' while Lizenz_check passes, as the status timer and the refresh.
    ''' </summary>
    Private Sub MyTickHandler_Timer_All(ByVal obj As Object, ByVal e As EventArgs)
        ' Tested on every tick, so once Lizenz_check stops passing, these collectors stop from the
        ' next minute on.
        If New CL_Lizenz().Lizenz_check() = False Then Exit Sub
        ' The one-minute tick sets the granularity. With a longest interval of 90 seconds and a
        ' run at 0 s, the tick at 60 s is too early and the tick at 120 s runs, so storage is read
        ' every 120 s. An interval of 0 or below runs on every tick.
        If Faellig("storage", New CL_DB_HDD().Get_Longest_Update_Interval()) = True Then
            ' Call is needed because a VB statement cannot start with New. The collector object is
            ' created, used for this one call and then dropped.
            Call New CL_HDD().hdd_aktualisieren_aktiv()
        End If
        If Faellig("backup", New CL_DB_Backup().Get_Longest_Update_Interval()) = True Then
            ' The backup path here uses Ereignisse_auslesen(True), not the backups_auslesen_aktiv
            ' call that the status timer makes.
            Call New CL_Backup().Ereignisse_auslesen(True)
        End If
        Call New CL_CPU().cpu_aktualisieren_aktiv()
        Call New CL_Network().Network_aktualisieren_aktiv()
    End Sub

    ''' <summary>
    ''' True on the first call for a sensor type and once its interval in seconds has passed since
    ''' the last True.
    ''' </summary>
    Private Function Faellig(ByVal sensor As String, ByVal interval As Integer) As Boolean
        ' The comparison is strict, so a tick exactly at last run plus interval counts as due.
        ' With a last run at 10:00:00 and 300 s, 10:04:59 gives False and 10:05:00 gives True.
        If letzter_Lauf.ContainsKey(sensor) AndAlso Now < letzter_Lauf(sensor).AddSeconds(interval) Then Return False
        ' The time is recorded only when True is returned, so the interval counts from the last
        ' actual run, not from the last check.
        letzter_Lauf(sensor) = Now
        Return True
    End Function
    ''' <summary>
    ''' Tints cells 1 to 7 of each row by the type prefix of its ID in column 0; cell 8 keeps its
    ''' colour. Each Length test keeps Substring from throwing on shorter IDs and requires at least
    ''' one character after the prefix: "backup3" (length 7) passes the &gt; 6 test. The "storage"
    ''' test also matches IDs that start with "storage_free".
    ''' </summary>
    Public Sub DGV_markierungen()
        Dim dgv_zeile_start As Integer = 0
        Dim dgv_zeile_ende As Integer = Me.dgv_sensor.Rows.Count

        Dim Sensor As String = ""
        If dgv_zeile_ende > 0 Then
            While dgv_zeile_start < dgv_zeile_ende
                Sensor = Me.dgv_sensor(0, dgv_zeile_start).Value
                If Sensor.Length > 6 Then
                    If Sensor.Substring(0, 6) = "backup" Then
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(1).Style.BackColor = Color.FloralWhite
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(2).Style.BackColor = Color.FloralWhite
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(3).Style.BackColor = Color.FloralWhite
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(4).Style.BackColor = Color.FloralWhite
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(5).Style.BackColor = Color.FloralWhite
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(6).Style.BackColor = Color.FloralWhite
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(7).Style.BackColor = Color.FloralWhite
                    End If
                End If
                If Sensor.Length > 7 Then
                    If Sensor.Substring(0, 7) = "service" Then
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(1).Style.BackColor = Color.AntiqueWhite
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(2).Style.BackColor = Color.AntiqueWhite
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(3).Style.BackColor = Color.AntiqueWhite
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(4).Style.BackColor = Color.AntiqueWhite
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(5).Style.BackColor = Color.AntiqueWhite
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(6).Style.BackColor = Color.AntiqueWhite
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(7).Style.BackColor = Color.AntiqueWhite
                    End If
                End If
                If Sensor.Length > 7 Then
                    If Sensor.Substring(0, 7) = "storage" Then
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(1).Style.BackColor = Color.LightYellow
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(2).Style.BackColor = Color.LightYellow
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(3).Style.BackColor = Color.LightYellow
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(4).Style.BackColor = Color.LightYellow
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(5).Style.BackColor = Color.LightYellow
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(6).Style.BackColor = Color.LightYellow
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(7).Style.BackColor = Color.LightYellow
                    End If
                End If

                If Sensor.Length > 4 Then
                    If Sensor.Substring(0, 4) = "snmp" Then
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(1).Style.BackColor = Color.Beige
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(2).Style.BackColor = Color.Beige
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(3).Style.BackColor = Color.Beige
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(4).Style.BackColor = Color.Beige
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(5).Style.BackColor = Color.Beige
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(6).Style.BackColor = Color.Beige
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(7).Style.BackColor = Color.Beige
                    End If
                End If
                If Sensor.Length > 5 Then
                    If Sensor.Substring(0, 5) = "event" Then
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(1).Style.BackColor = Color.Linen
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(2).Style.BackColor = Color.Linen
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(3).Style.BackColor = Color.Linen
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(4).Style.BackColor = Color.Linen
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(5).Style.BackColor = Color.Linen
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(6).Style.BackColor = Color.Linen
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(7).Style.BackColor = Color.Linen
                    End If
                End If
                If Sensor.Length > 3 Then
                    If Sensor.Substring(0, 3) = "cpu" Then
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(1).Style.BackColor = Color.Wheat
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(2).Style.BackColor = Color.Wheat
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(3).Style.BackColor = Color.Wheat
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(4).Style.BackColor = Color.Wheat
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(5).Style.BackColor = Color.Wheat
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(6).Style.BackColor = Color.Wheat
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(7).Style.BackColor = Color.Wheat
                    End If
                End If

                If Sensor.Length > 5 Then
                    If Sensor.Substring(0, 5) = "smart" Then
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(1).Style.BackColor = Color.Cornsilk
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(2).Style.BackColor = Color.Cornsilk
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(3).Style.BackColor = Color.Cornsilk
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(4).Style.BackColor = Color.Cornsilk
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(5).Style.BackColor = Color.Cornsilk
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(6).Style.BackColor = Color.Cornsilk
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(7).Style.BackColor = Color.Cornsilk
                    End If
                End If
                If Sensor.Length > 4 Then
                    If Sensor.Substring(0, 4) = "ping" Then
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(1).Style.BackColor = Color.LightGoldenrodYellow
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(2).Style.BackColor = Color.LightGoldenrodYellow
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(3).Style.BackColor = Color.LightGoldenrodYellow
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(4).Style.BackColor = Color.LightGoldenrodYellow
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(5).Style.BackColor = Color.LightGoldenrodYellow
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(6).Style.BackColor = Color.LightGoldenrodYellow
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(7).Style.BackColor = Color.LightGoldenrodYellow
                    End If
                End If
                If Sensor.Length > 7 Then
                    If Sensor.Substring(0, 7) = "network" Then
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(1).Style.BackColor = Color.BlanchedAlmond
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(2).Style.BackColor = Color.BlanchedAlmond
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(3).Style.BackColor = Color.BlanchedAlmond
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(4).Style.BackColor = Color.BlanchedAlmond
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(5).Style.BackColor = Color.BlanchedAlmond
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(6).Style.BackColor = Color.BlanchedAlmond
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(7).Style.BackColor = Color.BlanchedAlmond
                    End If
                End If

                If Sensor.Length > 7 Then
                    If Sensor.Substring(0, 6) = "dhcpsc" Then
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(1).Style.BackColor = Color.MintCream
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(2).Style.BackColor = Color.LightPink
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(3).Style.BackColor = Color.Sienna
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(4).Style.BackColor = Color.Thistle
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(5).Style.BackColor = Color.BlanchedAlmond
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(6).Style.BackColor = Color.BlanchedAlmond
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(7).Style.BackColor = Color.BlanchedAlmond
                    End If
                End If

                If Sensor.Length > 7 Then
                    If Sensor.Substring(0, 6) = "dhcpip" Then
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(1).Style.BackColor = Color.MintCream
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(2).Style.BackColor = Color.LightPink
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(3).Style.BackColor = Color.Sienna
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(4).Style.BackColor = Color.Thistle
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(5).Style.BackColor = Color.BlanchedAlmond
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(6).Style.BackColor = Color.BlanchedAlmond
                        Me.dgv_sensor.Rows(dgv_zeile_start).Cells(7).Style.BackColor = Color.BlanchedAlmond
                    End If
                End If
                dgv_zeile_start = dgv_zeile_start + 1
            End While
        End If
        ' After tinting, the current row's cells 1 and 2 keep their normal text colour when
        ' selected.
        Dim sel_row As Integer = dgv_sensor.CurrentRow.Index
        dgv_sensor.Rows(sel_row).Cells(1).Style.SelectionForeColor = dgv_sensor.Rows(sel_row).Cells(1).Style.ForeColor
        dgv_sensor.Rows(sel_row).Cells(2).Style.SelectionForeColor = dgv_sensor.Rows(sel_row).Cells(2).Style.ForeColor
    End Sub
    Private Sub bt_close_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    Private Sub dgv_sensor_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)


    End Sub
    ''' <summary>
    ''' Runs the service collector's update path once on demand. It does not pass through
    ''' Lizenz_check or the timers.
    ''' </summary>
    Private Sub bt_sc_test_Click(sender As Object, e As EventArgs) Handles bt_sc_test.Click
        Dim d_services As New CL_Services

        d_services.services_aktualisieren_aktiv()

    End Sub

    Private Sub bt_test_Click(sender As Object, e As EventArgs) Handles bt_test.Click

    End Sub

    ''' <summary>
    ''' Only readings are collected here: the grid rows are not rebuilt. Afterwards the selected
    ''' row's selection colours are reset and the stopped-service warning is brought up to date.
    ''' </summary>
    Private Sub Timer_Status_auslesen_Tick(sender As Object, e As EventArgs) Handles Timer_Status_auslesen.Tick
        Dim d_services_auto As New CL_Services
        Dim d_HDD_auto As New CL_HDD
        Dim d_Backup_auto As New CL_Backup
        Dim d_SNMP_auto As New CL_SNMP
        Dim d_Eventlog_auto As New CL_Eventlog
        Dim d_cpu_auto As New CL_CPU
        Dim d_smart_auto As New CL_Smart
        Dim d_PING_auto As New CL_Ping
        Dim d_Network_auto As New CL_Network
        Dim d_lizenz As New CL_Lizenz
        Dim d_dhcp As New CL_DHCP
        Dim d_user As New CL_User
        ' The same twelve collector calls, in the same order, as the immediate read in
        ' DGV_einlesen and the refresh button. They are skipped entirely while Lizenz_check fails.
        If d_lizenz.Lizenz_check() = True Then
            d_HDD_auto.Volumes_auslesen_aktiv()
            d_services_auto.services_auslesen_aktiv()
            d_Backup_auto.backups_auslesen_aktiv()
            d_SNMP_auto.snmp_auslesen_aktiv()
            d_Eventlog_auto.events_auslesen_aktiv()
            d_cpu_auto.cpu_auslesen_aktiv()
            d_smart_auto.smart_auslesen_aktiv()
            d_PING_auto.ping_auslesen_aktiv()
            d_Network_auto.Network_auslesen_aktiv()
            d_dhcp.services_auslesen_aktiv()
            d_dhcp.dhcp_auslesen_aktiv()
            d_user.services_auslesen_aktiv()
        End If
        If dgv_sensor.Rows.Count > 0 Then
            Dim i_sel_row As Integer = dgv_sensor.CurrentRow.Index
            Dim wert_det As String = ""
            dgv_sensor.Rows(i_sel_row).Cells(1).Style.SelectionBackColor = dgv_sensor.Rows(i_sel_row).Cells(1).Style.BackColor
            dgv_sensor.Rows(i_sel_row).Cells(5).Style.SelectionForeColor = dgv_sensor.Rows(i_sel_row).Cells(5).Style.ForeColor
            dgv_sensor.Rows(i_sel_row).Cells(8).Style.SelectionForeColor = dgv_sensor.Rows(i_sel_row).Cells(8).Style.ForeColor
        End If
        Status_ausgabe()
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub


    Private Sub bt_hdd_Click(sender As Object, e As EventArgs) Handles bt_hdd.Click
        Dim d_HDD As New CL_HDD
        d_HDD.hdd_aktualisieren_aktiv()
    End Sub

    ''' <summary>
    ''' Opens the storage analysis window only for IDs containing "storage_free", passing the ID
    ''' with that prefix removed.
    ''' </summary>
    Private Sub dgv_sensor_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        Dim i_sel_row As Integer = dgv_sensor.CurrentRow.Index
        Dim det_wert As String = ""
        det_wert = dgv_sensor(0, i_sel_row).Value
        If det_wert.Contains("storage_free") = True Then
            FR_Analyse_Storage_Aavilable.Storage_ID = Replace(det_wert, "storage_free", "")
            FR_Analyse_Storage_Aavilable.Show()
        End If
    End Sub

    ''' <summary>
    ''' Runs one backup read on demand without the license check. Button3 to Button7, bt_cpu and
    ''' bt_hdd do the same for SNMP, event log, SMART, ping, network, CPU/RAM and storage through
    ''' their update methods.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim back As New CL_Backup
        back.backups_auslesen_aktiv()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim snmp As New CL_SNMP
        snmp.snmp_aktualisieren_aktiv()
    End Sub

    ''' <summary>
    ''' Opens the folder-size window with the root of drive C as its starting folder.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        FR_Treesize.Scan_Folder = "c:\"
        FR_Treesize.Show()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim eventlog As New CL_Eventlog
        eventlog.events_aktualisieren_aktiv()
    End Sub

    Private Sub bt_cpu_Click(sender As Object, e As EventArgs) Handles bt_cpu.Click
        Dim cpu As New CL_CPU
        cpu.cpu_aktualisieren_aktiv()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim smart As New CL_Smart
        smart.smart_aktualisieren_aktiv()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim ping As New CL_Ping
        ping.PING_aktualisieren_aktiv()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim Network As New CL_Network
        Network.Network_aktualisieren_aktiv()
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        DateString = "06-06-2022"
    End Sub

    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles bt_add_sensor_new.Click
        FR_Sensros.Show()
    End Sub

    Private Sub bt_settings_new_Click(sender As Object, e As EventArgs) Handles bt_settings_new.Click
        FR_Settings.Show()
    End Sub

    Private Sub Guna2Chip1_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Each prefix test stands alone and uses Contains, so every test that matches opens its
    ''' window. This relies on no prefix occurring inside another sensor ID. The current prefixes
    ''' meet that rule, and a new one must too. Replace strips the prefix to give the stored sensor
    ''' ID, so "snmp12" becomes "12". A window of the same type that is still open is closed first,
    ''' so the one shown loads the clicked sensor.
    ''' </summary>
    Private Sub dgv_sensor_CellDoubleClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_sensor.CellDoubleClick
        ' ID of the double-clicked row, used both to pick the analysis window and, with its prefix
        ' stripped, as that window's sensor ID.
        Dim sel_row_det As String = ""
        Dim i_sel_row As Integer = 0
        ' Guards the CurrentRow access: a grid without rows has no current row.
        If dgv_sensor.RowCount > 0 Then
            i_sel_row = dgv_sensor.CurrentRow.Index
            sel_row_det = dgv_sensor(0, i_sel_row).Value
            ' Closing a shown default form instance disposes it, and the next access creates a
            ' fresh instance. Its load code therefore runs again with the ID set here.
            If sel_row_det.Contains("storage_free") = True Then
                FR_Analyse_Storage_Aavilable.Close()
                FR_Analyse_Storage_Aavilable.Storage_ID = Replace(sel_row_det, "storage_free", "")
                FR_Analyse_Storage_Aavilable.Show()
            End If
            If sel_row_det.Contains("backup") = True Then
                FR_Analyse_Backup.Close()
                FR_Analyse_Backup.Backup_ID = Replace(sel_row_det, "backup", "")
                FR_Analyse_Backup.Show()
            End If
            If sel_row_det.Contains("cpu") = True Then
                FR_Analyse_CPU.Close()
                FR_Analyse_CPU.CPU_ID = Replace(sel_row_det, "cpu", "")
                FR_Analyse_CPU.Show()
            End If
            If sel_row_det.Contains("event") = True Then
                FR_Analyse_Events.Close()
                FR_Analyse_Events.Event_ID = Replace(sel_row_det, "event", "")
                FR_Analyse_Events.Show()
            End If
            If sel_row_det.Contains("network") = True Then
                FR_Analyse_Network.Close()
                FR_Analyse_Network.Network_Id = Replace(sel_row_det, "network", "")
                ' The network, ping, service, SMART, SNMP, DHCP and RDS windows also take their
                ' heading from the row's Details cell in column 3.
                FR_Analyse_Network.Label2.Text = "Network - " & dgv_sensor(3, i_sel_row).Value
                FR_Analyse_Network.Show()
            End If
            If sel_row_det.Contains("ping") = True Then
                FR_Analyse_Ping.Close()
                FR_Analyse_Ping.Ping_ID = Replace(sel_row_det, "ping", "")
                FR_Analyse_Ping.Label2.Text = dgv_sensor(3, i_sel_row).Value
                FR_Analyse_Ping.Show()
            End If
            If sel_row_det.Contains("service") = True Then
                FR_Analyse_Service.Close()
                FR_Analyse_Service.Service_ID = Replace(sel_row_det, "service", "")
                FR_Analyse_Service.Label2.Text = dgv_sensor(3, i_sel_row).Value
                FR_Analyse_Service.Show()
            End If
            If sel_row_det.Contains("smart") = True Then
                FR_Analyse_Smart.Close()
                FR_Analyse_Smart.SMART_ID = Replace(sel_row_det, "smart", "")
                FR_Analyse_Smart.Label2.Text = dgv_sensor(3, i_sel_row).Value
                FR_Analyse_Smart.Show()
            End If
            If sel_row_det.Contains("snmp") = True Then
                FR_Analyse_SNMP.Close()
                FR_Analyse_SNMP.SNMP_ID = Replace(sel_row_det, "snmp", "")
                FR_Analyse_SNMP.Label2.Text = dgv_sensor(3, i_sel_row).Value
                FR_Analyse_SNMP.Show()
            End If
            If sel_row_det.Contains("dhcpsc") = True Then
                FR_Analyse_DHCP.Close()
                FR_Analyse_DHCP.DHCP_ID = Replace(sel_row_det, "dhcpsc", "")
                FR_Analyse_DHCP.Label2.Text = dgv_sensor(3, i_sel_row).Value
                FR_Analyse_DHCP.Show()
            End If
            If sel_row_det.Contains("dhcpip") = True Then
                FR_Analyse_DHCP_IP.Close()
                FR_Analyse_DHCP_IP.DHCP_ID = Replace(sel_row_det, "dhcpip", "")
                FR_Analyse_DHCP_IP.Label2.Text = dgv_sensor(3, i_sel_row).Value
                FR_Analyse_DHCP_IP.Show()
            End If

            If sel_row_det.Contains("rds") = True Then
                FR_Analyse_RDS.Close()
                FR_Analyse_RDS.RDS_ID = Replace(sel_row_det, "rds", "")
                FR_Analyse_RDS.Label2.Text = dgv_sensor(3, i_sel_row).Value
                FR_Analyse_RDS.Show()
            End If

        End If
    End Sub

    Private Sub bt_close_Click_1(sender As Object, e As EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs whenever the current row moves. The newly selected row gets the same selection-colour
    ''' copy that is applied after a rebuild.
    ''' </summary>
    Private Sub dgv_sensor_SelectionChanged(sender As Object, e As EventArgs) Handles dgv_sensor.SelectionChanged

        If dgv_sensor.Rows.Count > 0 Then
            Dim i_sel_row As Integer = dgv_sensor.CurrentRow.Index
            Dim wert_det As String = ""
            dgv_sensor.Rows(i_sel_row).Cells(1).Style.SelectionBackColor = dgv_sensor.Rows(i_sel_row).Cells(1).Style.BackColor
            dgv_sensor.Rows(i_sel_row).Cells(5).Style.SelectionForeColor = dgv_sensor.Rows(i_sel_row).Cells(5).Style.ForeColor
            dgv_sensor.Rows(i_sel_row).Cells(8).Style.SelectionForeColor = dgv_sensor.Rows(i_sel_row).Cells(8).Style.ForeColor
        End If
    End Sub

    Private Sub Form1_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Dim xx As Integer =
        (Me.Width / 2) - (bt_close.Width / 2)
        Dim yy As Integer = bt_close.Location.Y

    End Sub

    Private Sub dgv_sensor_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_sensor.CellContentClick

    End Sub

    ''' <summary>
    ''' Builds a RowFilter that looks for the typed text anywhere in six columns. Each LIKE test is
    ''' joined to the Active test from link_aktiv, so filtering stays within the enabled or disabled
    ''' view chosen by the checkbox. The text "filter" counts as no input and leaves the current
    ''' view unchanged.
    ''' </summary>
    Private Sub tb_filter_TextChanged(sender As Object, e As EventArgs) Handles tb_filter.TextChanged
        Dim aktiv_zeile As String = ""
        Dim link_aktiv As String = "2"
        If tb_inactive.Checked = False Then
            link_aktiv = "AND Active = 1"
        Else
            link_aktiv = "AND Active = 0"
        End If
        If tb_filter.Text <> "filter" Then

            Dim filter_wert As String = ""
            For Each zeichen As Char In tb_filter.Text
                ' In LIKE patterns, [, ], * and % are special, so each is wrapped in brackets to
                ' match literally. A single quote is doubled so it cannot end the string literal.
                ' Example: typing 50% gives the pattern '%50[%]%'.
                If zeichen = "["c Or zeichen = "]"c Or zeichen = "*"c Or zeichen = "%"c Then
                    filter_wert = filter_wert & "[" & zeichen & "]"
                ElseIf zeichen = "'"c Then
                    filter_wert = filter_wert & "''"
                Else
                    filter_wert = filter_wert & zeichen
                End If
            Next

            Dim dv As New DataView(ds_sensors)
            ' Empty text gives '%%', which matches every row of the current view.
            aktiv_zeile = "Sensor like '%" & filter_wert & "%' " & link_aktiv
            aktiv_zeile = aktiv_zeile & "Or Details Like '%" & filter_wert & "%' " & link_aktiv
            aktiv_zeile = aktiv_zeile & "Or Alarm Like '%" & filter_wert & "%' " & link_aktiv
            aktiv_zeile = aktiv_zeile & "Or Status like '%" & filter_wert & "%' " & link_aktiv
            aktiv_zeile = aktiv_zeile & "Or Actually like '%" & filter_wert & "%' " & link_aktiv
            aktiv_zeile = aktiv_zeile & "Or Notification like '%" & filter_wert & "%'" & link_aktiv
            dv.RowFilter = aktiv_zeile
            dgv_sensor.DataSource = dv

            ' The grid was given a new DataSource, so the status colours are applied again.
            markeirungen_alarm()

            If dgv_sensor.Rows.Count > 0 Then
                Dim i_sel_row As Integer = dgv_sensor.CurrentRow.Index
                Dim wert_det As String = ""
                dgv_sensor.Rows(i_sel_row).Cells(1).Style.SelectionBackColor = dgv_sensor.Rows(i_sel_row).Cells(1).Style.BackColor
                dgv_sensor.Rows(i_sel_row).Cells(5).Style.SelectionForeColor = dgv_sensor.Rows(i_sel_row).Cells(5).Style.ForeColor
                dgv_sensor.Rows(i_sel_row).Cells(8).Style.SelectionForeColor = dgv_sensor.Rows(i_sel_row).Cells(8).Style.ForeColor
            End If


        End If

    End Sub
    ''' <summary>
    ''' Colours each row in two steps. An ID with one of the listed prefixes first gets green
    ''' Actually and Status text and a light green status cell. If its Status text is longer than
    ''' five characters and starts with "ALARM", those three turn red instead. CPU/RAM and network
    ''' IDs contain none of the listed prefixes and keep the default colours.
    ''' </summary>
    Private Sub markeirungen_alarm()
        Dim Dgv As Integer = 0
        Dim Aktiv_Sensor As String = ""
        ' Mono's grid makes its columns anew for every new DataSource, so the ID and Active
        ' columns are hidden again here.
        dgv_sensor.Columns(0).Visible = False
        dgv_sensor.Columns(9).Visible = False

        If dgv_sensor.Rows.Count > 0 Then
            While Dgv < dgv_sensor.Rows.Count
                Aktiv_Sensor = dgv_sensor(0, Dgv).Value
                If Aktiv_Sensor.Contains("backup") = True Or Aktiv_Sensor.Contains("storage_free") = True Or Aktiv_Sensor.Contains("event") = True Or Aktiv_Sensor.Contains("ping") = True Or Aktiv_Sensor.Contains("service") = True Or Aktiv_Sensor.Contains("smart") = True Or Aktiv_Sensor.Contains("snmp") = True _
                Or Aktiv_Sensor.Contains("dhcpsc") = True Or Aktiv_Sensor.Contains("dhcpip") = True Or Aktiv_Sensor.Contains("rds") = True Then
                    dgv_sensor.Rows(Dgv).Cells(5).Style.ForeColor = Color.Green
                    dgv_sensor.Rows(Dgv).Cells(8).Style.ForeColor = Color.Green
                    dgv_sensor.Rows(Dgv).Cells(1).Style.BackColor = Color.LightGreen
                End If
                ' The length test keeps Substring in range: a Status of exactly "ALARM" stays
                ' green, while "ALARM: low" turns red.
                If dgv_sensor(8, Dgv).Value.ToString.Length > 5 Then
                    If dgv_sensor(8, Dgv).Value.ToString.Substring(0, 5) = "ALARM" Then
                        If Aktiv_Sensor.Contains("backup") = True Or Aktiv_Sensor.Contains("storage_free") = True Or Aktiv_Sensor.Contains("event") = True Or Aktiv_Sensor.Contains("ping") = True Or Aktiv_Sensor.Contains("service") = True _
                        Or Aktiv_Sensor.Contains("smart") = True Or Aktiv_Sensor.Contains("snmp") = True Or Aktiv_Sensor.Contains("dhcpsc") = True Or Aktiv_Sensor.Contains("dhcpip") = True Or Aktiv_Sensor.Contains("rds") = True Then
                            dgv_sensor.Rows(Dgv).Cells(5).Style.ForeColor = Color.Red
                            dgv_sensor.Rows(Dgv).Cells(8).Style.ForeColor = Color.Red
                            dgv_sensor.Rows(Dgv).Cells(1).Style.BackColor = Color.FromArgb(245, 21, 24)
                        End If
                    End If
                End If
                Dgv = Dgv + 1
            End While
        End If
    End Sub

    ''' <summary>
    ''' Removes the "filter" prompt on click. The TextChanged raised with empty text then shows all
    ''' rows of the current view.
    ''' </summary>
    Private Sub tb_filter_Click(sender As Object, e As EventArgs) Handles tb_filter.Click
        If tb_filter.Text = "filter" Then
            tb_filter.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Swaps the view. Label2 names the view the next click will show, the DataView filter picks
    ''' Active 1 or 0, and the disabled view is drawn grey with white text, also when selected.
    ''' </summary>
    Private Sub tb_inactive_CheckedChanged(sender As Object, e As EventArgs) Handles tb_inactive.CheckedChanged
        If tb_inactive.Checked = False Then
            Me.Label2.Text = "Show Disabled Sensors"
        Else
            Me.Label2.Text = "Show Enabled Sensors"
        End If
        Dim aktiv_zeile As String = ""

        Dim dv As New DataView(ds_sensors)

        If tb_inactive.Checked = False Then
            aktiv_zeile = "Active = 1"
        Else
            aktiv_zeile = "Active = 0"
        End If
        dv.RowFilter = aktiv_zeile
        dgv_sensor.DataSource = dv

        markeirungen_alarm()

        Dim dgv_columns As Integer = 0

        While dgv_columns < dgv_sensor.Rows.Count
            If dgv_sensor.Rows.Count > 0 Then
                ' The grey styling overwrites the colours markeirungen_alarm set just above, so in
                ' the disabled view alarm colours do not show.
                If tb_inactive.Checked = True Then
                    dgv_sensor.Rows(dgv_columns).Cells(1).Style.BackColor = Color.LightGray
                    dgv_sensor.Rows(dgv_columns).Cells(2).Style.BackColor = Color.LightGray
                    dgv_sensor.Rows(dgv_columns).Cells(3).Style.BackColor = Color.LightGray
                    dgv_sensor.Rows(dgv_columns).Cells(4).Style.BackColor = Color.LightGray
                    dgv_sensor.Rows(dgv_columns).Cells(5).Style.BackColor = Color.LightGray
                    dgv_sensor.Rows(dgv_columns).Cells(6).Style.BackColor = Color.LightGray
                    dgv_sensor.Rows(dgv_columns).Cells(7).Style.BackColor = Color.LightGray
                    dgv_sensor.Rows(dgv_columns).Cells(8).Style.BackColor = Color.LightGray
                    dgv_sensor.Rows(dgv_columns).Cells(1).Style.ForeColor = Color.White
                    dgv_sensor.Rows(dgv_columns).Cells(2).Style.ForeColor = Color.White
                    dgv_sensor.Rows(dgv_columns).Cells(3).Style.ForeColor = Color.White
                    dgv_sensor.Rows(dgv_columns).Cells(4).Style.ForeColor = Color.White
                    dgv_sensor.Rows(dgv_columns).Cells(5).Style.ForeColor = Color.White
                    dgv_sensor.Rows(dgv_columns).Cells(6).Style.ForeColor = Color.White
                    dgv_sensor.Rows(dgv_columns).Cells(7).Style.ForeColor = Color.White
                    dgv_sensor.Rows(dgv_columns).Cells(8).Style.ForeColor = Color.White
                    dgv_sensor.Rows(dgv_columns).Cells(1).Style.SelectionBackColor = Color.SlateGray
                    dgv_sensor.Rows(dgv_columns).Cells(2).Style.SelectionBackColor = Color.SlateGray
                    dgv_sensor.Rows(dgv_columns).Cells(3).Style.SelectionBackColor = Color.SlateGray
                    dgv_sensor.Rows(dgv_columns).Cells(4).Style.SelectionBackColor = Color.SlateGray
                    dgv_sensor.Rows(dgv_columns).Cells(5).Style.SelectionBackColor = Color.SlateGray
                    dgv_sensor.Rows(dgv_columns).Cells(6).Style.SelectionBackColor = Color.SlateGray
                    dgv_sensor.Rows(dgv_columns).Cells(7).Style.SelectionBackColor = Color.SlateGray
                    dgv_sensor.Rows(dgv_columns).Cells(8).Style.SelectionBackColor = Color.SlateGray
                    dgv_sensor.Rows(dgv_columns).Cells(1).Style.SelectionForeColor = Color.White
                    dgv_sensor.Rows(dgv_columns).Cells(2).Style.SelectionForeColor = Color.White
                    dgv_sensor.Rows(dgv_columns).Cells(3).Style.SelectionForeColor = Color.White
                    dgv_sensor.Rows(dgv_columns).Cells(4).Style.SelectionForeColor = Color.White
                    dgv_sensor.Rows(dgv_columns).Cells(5).Style.SelectionForeColor = Color.White
                    dgv_sensor.Rows(dgv_columns).Cells(6).Style.SelectionForeColor = Color.White
                    dgv_sensor.Rows(dgv_columns).Cells(7).Style.SelectionForeColor = Color.White
                    dgv_sensor.Rows(dgv_columns).Cells(8).Style.SelectionForeColor = Color.White
                Else


                End If

            End If
            dgv_columns = dgv_columns + 1
        End While
        If dgv_sensor.Rows.Count > 0 Then
            Dim i_sel_row As Integer = dgv_sensor.CurrentRow.Index
            Dim wert_det As String = ""
            ' Only the enabled view copies the status colours into the current row's selection
            ' colours. In the disabled view the slate-grey selection colours set above stay.
            If tb_inactive.Checked = False Then
                dgv_sensor.Rows(i_sel_row).Cells(1).Style.SelectionBackColor = dgv_sensor.Rows(i_sel_row).Cells(1).Style.BackColor
                dgv_sensor.Rows(i_sel_row).Cells(5).Style.SelectionForeColor = dgv_sensor.Rows(i_sel_row).Cells(5).Style.ForeColor
                dgv_sensor.Rows(i_sel_row).Cells(8).Style.SelectionForeColor = dgv_sensor.Rows(i_sel_row).Cells(8).Style.ForeColor
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows the same HardwareID that Form1_Load uses to look up the stored license.
    ''' </summary>
    Private Sub bt_hardwareID_Click(sender As Object, e As EventArgs) Handles bt_hardwareID.Click
        Dim lizenz As New CL_Lizenz
        Dim hw_id As String = lizenz.HardwareID
        MsgBox(hw_id)
    End Sub

    ''' <summary>
    ''' Runs the user collector's update path once on demand; Button10 does the same for the DHCP
    ''' services.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Dim d_user As New CL_User
        d_user.aktualisieren_aktiv()
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim d_dhcp As New CL_DHCP
        d_dhcp.services_aktualisieren_aktiv()
    End Sub

    Private Sub dgv_sensor_ColumnSortModeChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles dgv_sensor.ColumnSortModeChanged

    End Sub

    ''' <summary>
    ''' After a sort the status colours are worked out again for the new row order, from each row's
    ''' ID and Status.
    ''' </summary>
    Private Sub dgv_sensor_Sorted(sender As Object, e As EventArgs) Handles dgv_sensor.Sorted
        markeirungen_alarm()
    End Sub

    ''' <summary>
    ''' Manual refresh with the same license check and collector list as the status timer. Like the
    ''' timer, it collects readings without rebuilding ds_sensors.
    ''' </summary>
    Private Sub Guna2Button1_Click_1(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        Dim d_services_refresh As New CL_Services
        Dim d_HDD_refresh As New CL_HDD
        Dim d_Backup_refresh As New CL_Backup
        Dim d_SNMP_refresh As New CL_SNMP
        Dim d_Eventlog_refresh As New CL_Eventlog
        Dim d_cpu_refreh As New CL_CPU
        Dim d_smart_refresh As New CL_Smart
        Dim d_PING_refresh As New CL_Ping
        Dim d_Network_refresh As New CL_Network
        Dim d_lizenz_refresh As New CL_Lizenz
        Dim d_dhcp_refresh As New CL_DHCP
        Dim d_user_refresh As New CL_User

        If d_lizenz_refresh.Lizenz_check() = True Then
            d_HDD_refresh.Volumes_auslesen_aktiv()
            d_services_refresh.services_auslesen_aktiv()
            d_Backup_refresh.backups_auslesen_aktiv()
            d_SNMP_refresh.snmp_auslesen_aktiv()
            d_Eventlog_refresh.events_auslesen_aktiv()
            d_cpu_refreh.cpu_auslesen_aktiv()
            d_smart_refresh.smart_auslesen_aktiv()
            d_PING_refresh.ping_auslesen_aktiv()
            d_Network_refresh.Network_auslesen_aktiv()
            d_dhcp_refresh.services_auslesen_aktiv()
            d_dhcp_refresh.dhcp_auslesen_aktiv()
            d_user_refresh.services_auslesen_aktiv()
        End If
        If dgv_sensor.Rows.Count > 0 Then
            Dim i_sel_row As Integer = dgv_sensor.CurrentRow.Index
            Dim wert_det As String = ""
            dgv_sensor.Rows(i_sel_row).Cells(1).Style.SelectionBackColor = dgv_sensor.Rows(i_sel_row).Cells(1).Style.BackColor
            dgv_sensor.Rows(i_sel_row).Cells(5).Style.SelectionForeColor = dgv_sensor.Rows(i_sel_row).Cells(5).Style.ForeColor
            dgv_sensor.Rows(i_sel_row).Cells(8).Style.SelectionForeColor = dgv_sensor.Rows(i_sel_row).Cells(8).Style.ForeColor
        End If
    End Sub
    ''' <summary>
    ''' Appends the stopped-service warning to whatever lb_demo already shows, joined by "  |  ", so
    ''' earlier warnings stay visible. It runs at the end of Form1_Load and after every status timer
    ''' tick, so its own earlier warning is removed first.
    ''' </summary>
    Private Sub Status_ausgabe()
        ' The joined form is removed before the bare form. Otherwise the "  |  " separator would
        ' be left behind. Example: "NO RECIPIENTS  |  lorritra-standalone service stopped" becomes
        ' "NO RECIPIENTS".
        lb_demo.Text = Replace(Replace(lb_demo.Text, "  |  lorritra-standalone service stopped", ""), "lorritra-standalone service stopped", "")
        ' A running service leaves the label as cleaned above; only a missing or non-running
        ' service adds the warning back.
        If Dienst_pruefen(Dienstname) = True Then

        Else


            If lb_demo.Text = "" Then
                lb_demo.Text = "lorritra-standalone service stopped"
            Else
                lb_demo.Text = lb_demo.Text & "  |  lorritra-standalone service stopped"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when an installed service has exactly this ServiceName and is in the
    ''' Running state. The controller made from the name is read only after the name is found in the
    ''' list, because reading Status for a service that does not exist throws. A missing, stopped,
    ''' paused or pending service gives False.
    ''' </summary>
    Function Dienst_pruefen(Dienstname As String) As Boolean
        Dim Dienst_ok As Boolean = False
        Dim Dienst As New ServiceController(Dienstname)
        Dim Dienste() As ServiceController
        ' GetServices lists the installed services without device drivers, so only a regular
        ' service name can match.
        Dienste = ServiceController.GetServices
        For Each Dienst_liste As ServiceController In Dienste
            If Dienst_liste.ServiceName = Dienstname Then
                If Dienst.Status = ServiceProcess.ServiceControllerStatus.Running Then
                    Dienst_ok = True
                End If
            End If
        Next
        Return Dienst_ok
    End Function

    ''' <summary>
    ''' Same search as Dienst_pruefen, but without reading the status: it returns True when any
    ''' installed service's ServiceName equals the given name, whatever state that service is in.
    ''' </summary>
    Function Dienst_existiert(Dienstname As String) As Boolean
        Dim Dienst_ok As Boolean = False
        Dim Dienst As New ServiceController(Dienstname)
        Dim Dienste() As ServiceController
        Dienste = ServiceController.GetServices
        For Each Dienst_liste As ServiceController In Dienste
            If Dienst_liste.ServiceName = Dienstname Then
                Dienst_ok = True
            End If
        Next
        Return Dienst_ok
    End Function

    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    End Sub
End Class
