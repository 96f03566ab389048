<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FR_Settings_Export
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_Settings_Export))
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lb_eventlog = New System.Windows.Forms.Label()
        Me.cb_mail = New Guna.UI2.WinForms.Guna2CustomCheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cb_backup = New Guna.UI2.WinForms.Guna2CustomCheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cb_cpu = New Guna.UI2.WinForms.Guna2CustomCheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cb_event = New Guna.UI2.WinForms.Guna2CustomCheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cb_hdd = New Guna.UI2.WinForms.Guna2CustomCheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cb_snmp = New Guna.UI2.WinForms.Guna2CustomCheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cb_smart = New Guna.UI2.WinForms.Guna2CustomCheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cb_service = New Guna.UI2.WinForms.Guna2CustomCheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cb_ping = New Guna.UI2.WinForms.Guna2CustomCheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cb_network = New Guna.UI2.WinForms.Guna2CustomCheckBox()
        Me.bt_export = New Guna.UI2.WinForms.Guna2Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cb_rds = New Guna.UI2.WinForms.Guna2CustomCheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cb_dhcp = New Guna.UI2.WinForms.Guna2CustomCheckBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt_close
        '
        Me.bt_close.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bt_close.BackColor = System.Drawing.Color.Transparent
        Me.bt_close.BorderRadius = 5
        Me.bt_close.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_close.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_close.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_close.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_close.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_close.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_close.ForeColor = System.Drawing.Color.White
        Me.bt_close.Location = New System.Drawing.Point(24, 651)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(204, 65)
        Me.bt_close.TabIndex = 14
        Me.bt_close.Text = "Close"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.lb_eventlog)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1021, 90)
        Me.Panel1.TabIndex = 38
        '
        'lb_eventlog
        '
        Me.lb_eventlog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb_eventlog.BackColor = System.Drawing.Color.White
        Me.lb_eventlog.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_eventlog.Location = New System.Drawing.Point(19, 15)
        Me.lb_eventlog.Name = "lb_eventlog"
        Me.lb_eventlog.Size = New System.Drawing.Size(982, 49)
        Me.lb_eventlog.TabIndex = 8
        Me.lb_eventlog.Text = "EXPORT"
        Me.lb_eventlog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cb_mail
        '
        Me.cb_mail.Animated = True
        Me.cb_mail.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cb_mail.CheckedState.BorderRadius = 5
        Me.cb_mail.CheckedState.BorderThickness = 1
        Me.cb_mail.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_mail.Location = New System.Drawing.Point(33, 124)
        Me.cb_mail.Name = "cb_mail"
        Me.cb_mail.Size = New System.Drawing.Size(50, 50)
        Me.cb_mail.TabIndex = 1
        Me.cb_mail.Text = "Sensor - Windows Backup"
        Me.cb_mail.UncheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.cb_mail.UncheckedState.BorderRadius = 5
        Me.cb_mail.UncheckedState.BorderThickness = 1
        Me.cb_mail.UncheckedState.FillColor = System.Drawing.Color.White
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(99, 137)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(165, 25)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "MAIL SETTINGS"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(99, 217)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(290, 25)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "BACKUP SENSOR SETTINGS"
        '
        'cb_backup
        '
        Me.cb_backup.Animated = True
        Me.cb_backup.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cb_backup.CheckedState.BorderRadius = 5
        Me.cb_backup.CheckedState.BorderThickness = 1
        Me.cb_backup.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_backup.Location = New System.Drawing.Point(33, 204)
        Me.cb_backup.Name = "cb_backup"
        Me.cb_backup.Size = New System.Drawing.Size(50, 50)
        Me.cb_backup.TabIndex = 2
        Me.cb_backup.Text = "Sensor - Windows Backup"
        Me.cb_backup.UncheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.cb_backup.UncheckedState.BorderRadius = 5
        Me.cb_backup.UncheckedState.BorderThickness = 1
        Me.cb_backup.UncheckedState.FillColor = System.Drawing.Color.White
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(99, 297)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(309, 25)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "CPU / RAM SENSOR SETTINGS"
        '
        'cb_cpu
        '
        Me.cb_cpu.Animated = True
        Me.cb_cpu.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cb_cpu.CheckedState.BorderRadius = 5
        Me.cb_cpu.CheckedState.BorderThickness = 1
        Me.cb_cpu.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_cpu.Location = New System.Drawing.Point(33, 284)
        Me.cb_cpu.Name = "cb_cpu"
        Me.cb_cpu.Size = New System.Drawing.Size(50, 50)
        Me.cb_cpu.TabIndex = 3
        Me.cb_cpu.Text = "Sensor - Windows Backup"
        Me.cb_cpu.UncheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.cb_cpu.UncheckedState.BorderRadius = 5
        Me.cb_cpu.UncheckedState.BorderThickness = 1
        Me.cb_cpu.UncheckedState.FillColor = System.Drawing.Color.White
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(99, 378)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(274, 25)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "EVENT SENSOR SETTINGS"
        '
        'cb_event
        '
        Me.cb_event.Animated = True
        Me.cb_event.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cb_event.CheckedState.BorderRadius = 5
        Me.cb_event.CheckedState.BorderThickness = 1
        Me.cb_event.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_event.Location = New System.Drawing.Point(33, 365)
        Me.cb_event.Name = "cb_event"
        Me.cb_event.Size = New System.Drawing.Size(50, 50)
        Me.cb_event.TabIndex = 4
        Me.cb_event.Text = "Sensor - Windows Backup"
        Me.cb_event.UncheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.cb_event.UncheckedState.BorderRadius = 5
        Me.cb_event.UncheckedState.BorderThickness = 1
        Me.cb_event.UncheckedState.FillColor = System.Drawing.Color.White
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(99, 454)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(249, 25)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "HDD SENSOR SETTINGS"
        '
        'cb_hdd
        '
        Me.cb_hdd.Animated = True
        Me.cb_hdd.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cb_hdd.CheckedState.BorderRadius = 5
        Me.cb_hdd.CheckedState.BorderThickness = 1
        Me.cb_hdd.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_hdd.Location = New System.Drawing.Point(33, 441)
        Me.cb_hdd.Name = "cb_hdd"
        Me.cb_hdd.Size = New System.Drawing.Size(50, 50)
        Me.cb_hdd.TabIndex = 5
        Me.cb_hdd.Text = "Sensor - Windows Backup"
        Me.cb_hdd.UncheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.cb_hdd.UncheckedState.BorderRadius = 5
        Me.cb_hdd.UncheckedState.BorderThickness = 1
        Me.cb_hdd.UncheckedState.FillColor = System.Drawing.Color.White
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(598, 454)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(265, 25)
        Me.Label6.TabIndex = 59
        Me.Label6.Text = "SNMP SENSOR SETTINGS"
        '
        'cb_snmp
        '
        Me.cb_snmp.Animated = True
        Me.cb_snmp.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cb_snmp.CheckedState.BorderRadius = 5
        Me.cb_snmp.CheckedState.BorderThickness = 1
        Me.cb_snmp.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_snmp.Location = New System.Drawing.Point(532, 441)
        Me.cb_snmp.Name = "cb_snmp"
        Me.cb_snmp.Size = New System.Drawing.Size(50, 50)
        Me.cb_snmp.TabIndex = 11
        Me.cb_snmp.Text = "Sensor - Windows Backup"
        Me.cb_snmp.UncheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.cb_snmp.UncheckedState.BorderRadius = 5
        Me.cb_snmp.UncheckedState.BorderThickness = 1
        Me.cb_snmp.UncheckedState.FillColor = System.Drawing.Color.White
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(598, 378)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(278, 25)
        Me.Label7.TabIndex = 57
        Me.Label7.Text = "SMART SENSOR SETTINGS"
        '
        'cb_smart
        '
        Me.cb_smart.Animated = True
        Me.cb_smart.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cb_smart.CheckedState.BorderRadius = 5
        Me.cb_smart.CheckedState.BorderThickness = 1
        Me.cb_smart.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_smart.Location = New System.Drawing.Point(532, 365)
        Me.cb_smart.Name = "cb_smart"
        Me.cb_smart.Size = New System.Drawing.Size(50, 50)
        Me.cb_smart.TabIndex = 10
        Me.cb_smart.Text = "Sensor - Windows Backup"
        Me.cb_smart.UncheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.cb_smart.UncheckedState.BorderRadius = 5
        Me.cb_smart.UncheckedState.BorderThickness = 1
        Me.cb_smart.UncheckedState.FillColor = System.Drawing.Color.White
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(598, 297)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(294, 25)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "SERVICE SENSOR SETTINGS"
        '
        'cb_service
        '
        Me.cb_service.Animated = True
        Me.cb_service.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cb_service.CheckedState.BorderRadius = 5
        Me.cb_service.CheckedState.BorderThickness = 1
        Me.cb_service.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_service.Location = New System.Drawing.Point(532, 284)
        Me.cb_service.Name = "cb_service"
        Me.cb_service.Size = New System.Drawing.Size(50, 50)
        Me.cb_service.TabIndex = 9
        Me.cb_service.Text = "Sensor - Windows Backup"
        Me.cb_service.UncheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.cb_service.UncheckedState.BorderRadius = 5
        Me.cb_service.UncheckedState.BorderThickness = 1
        Me.cb_service.UncheckedState.FillColor = System.Drawing.Color.White
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(598, 217)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(254, 25)
        Me.Label9.TabIndex = 53
        Me.Label9.Text = "PING SENSOR SETTINGS"
        '
        'cb_ping
        '
        Me.cb_ping.Animated = True
        Me.cb_ping.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cb_ping.CheckedState.BorderRadius = 5
        Me.cb_ping.CheckedState.BorderThickness = 1
        Me.cb_ping.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_ping.Location = New System.Drawing.Point(532, 204)
        Me.cb_ping.Name = "cb_ping"
        Me.cb_ping.Size = New System.Drawing.Size(50, 50)
        Me.cb_ping.TabIndex = 8
        Me.cb_ping.Text = "Sensor - Windows Backup"
        Me.cb_ping.UncheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.cb_ping.UncheckedState.BorderRadius = 5
        Me.cb_ping.UncheckedState.BorderThickness = 1
        Me.cb_ping.UncheckedState.FillColor = System.Drawing.Color.White
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(598, 137)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(221, 25)
        Me.Label10.TabIndex = 51
        Me.Label10.Text = "NETWORK SETTINGS"
        '
        'cb_network
        '
        Me.cb_network.Animated = True
        Me.cb_network.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cb_network.CheckedState.BorderRadius = 5
        Me.cb_network.CheckedState.BorderThickness = 1
        Me.cb_network.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_network.Location = New System.Drawing.Point(532, 124)
        Me.cb_network.Name = "cb_network"
        Me.cb_network.Size = New System.Drawing.Size(50, 50)
        Me.cb_network.TabIndex = 7
        Me.cb_network.Text = "Sensor - Windows Backup"
        Me.cb_network.UncheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.cb_network.UncheckedState.BorderRadius = 5
        Me.cb_network.UncheckedState.BorderThickness = 1
        Me.cb_network.UncheckedState.FillColor = System.Drawing.Color.White
        '
        'bt_export
        '
        Me.bt_export.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bt_export.BackColor = System.Drawing.Color.Transparent
        Me.bt_export.BorderRadius = 5
        Me.bt_export.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_export.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_export.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_export.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_export.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_export.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_export.ForeColor = System.Drawing.Color.White
        Me.bt_export.Location = New System.Drawing.Point(797, 651)
        Me.bt_export.Name = "bt_export"
        Me.bt_export.Size = New System.Drawing.Size(204, 65)
        Me.bt_export.TabIndex = 13
        Me.bt_export.Text = "Export"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(598, 532)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(248, 25)
        Me.Label11.TabIndex = 64
        Me.Label11.Text = "RDS SENSOR SETTINGS"
        '
        'cb_rds
        '
        Me.cb_rds.Animated = True
        Me.cb_rds.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cb_rds.CheckedState.BorderRadius = 5
        Me.cb_rds.CheckedState.BorderThickness = 1
        Me.cb_rds.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_rds.Location = New System.Drawing.Point(532, 519)
        Me.cb_rds.Name = "cb_rds"
        Me.cb_rds.Size = New System.Drawing.Size(50, 50)
        Me.cb_rds.TabIndex = 12
        Me.cb_rds.Text = "Sensor - Windows Backup"
        Me.cb_rds.UncheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.cb_rds.UncheckedState.BorderRadius = 5
        Me.cb_rds.UncheckedState.BorderThickness = 1
        Me.cb_rds.UncheckedState.FillColor = System.Drawing.Color.White
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(99, 532)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(263, 25)
        Me.Label12.TabIndex = 62
        Me.Label12.Text = "DHCP SENSOR SETTINGS"
        '
        'cb_dhcp
        '
        Me.cb_dhcp.Animated = True
        Me.cb_dhcp.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cb_dhcp.CheckedState.BorderRadius = 5
        Me.cb_dhcp.CheckedState.BorderThickness = 1
        Me.cb_dhcp.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_dhcp.Location = New System.Drawing.Point(33, 519)
        Me.cb_dhcp.Name = "cb_dhcp"
        Me.cb_dhcp.Size = New System.Drawing.Size(50, 50)
        Me.cb_dhcp.TabIndex = 6
        Me.cb_dhcp.Text = "Sensor - Windows Backup"
        Me.cb_dhcp.UncheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.cb_dhcp.UncheckedState.BorderRadius = 5
        Me.cb_dhcp.UncheckedState.BorderThickness = 1
        Me.cb_dhcp.UncheckedState.FillColor = System.Drawing.Color.White
        '
        'FR_Settings_Export
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1021, 728)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cb_rds)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cb_dhcp)
        Me.Controls.Add(Me.bt_export)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cb_snmp)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cb_smart)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cb_service)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cb_ping)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cb_network)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cb_hdd)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cb_event)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cb_cpu)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cb_backup)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cb_mail)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.bt_close)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(1039, 775)
        Me.MinimumSize = New System.Drawing.Size(1039, 775)
        Me.Name = "FR_Settings_Export"
        Me.Text = "Export"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lb_eventlog As Label
    Friend WithEvents cb_mail As Guna.UI2.WinForms.Guna2CustomCheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents cb_backup As Guna.UI2.WinForms.Guna2CustomCheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cb_cpu As Guna.UI2.WinForms.Guna2CustomCheckBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cb_event As Guna.UI2.WinForms.Guna2CustomCheckBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cb_hdd As Guna.UI2.WinForms.Guna2CustomCheckBox
    Friend WithEvents Label6 As Label
    Friend WithEvents cb_snmp As Guna.UI2.WinForms.Guna2CustomCheckBox
    Friend WithEvents Label7 As Label
    Friend WithEvents cb_smart As Guna.UI2.WinForms.Guna2CustomCheckBox
    Friend WithEvents Label8 As Label
    Friend WithEvents cb_service As Guna.UI2.WinForms.Guna2CustomCheckBox
    Friend WithEvents Label9 As Label
    Friend WithEvents cb_ping As Guna.UI2.WinForms.Guna2CustomCheckBox
    Friend WithEvents Label10 As Label
    Friend WithEvents cb_network As Guna.UI2.WinForms.Guna2CustomCheckBox
    Friend WithEvents bt_export As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Label11 As Label
    Friend WithEvents cb_rds As Guna.UI2.WinForms.Guna2CustomCheckBox
    Friend WithEvents Label12 As Label
    Friend WithEvents cb_dhcp As Guna.UI2.WinForms.Guna2CustomCheckBox
End Class
