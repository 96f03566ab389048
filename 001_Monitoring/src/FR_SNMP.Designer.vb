<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FR_SNMP
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_SNMP))
        Me.dgv_snmp = New Guna.UI2.WinForms.Guna2DataGridView()
        Me.IP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Port = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Community = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Version = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comparison = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Alarm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.User = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Auth = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Privacy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Protocol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_add_sensor = New Guna.UI2.WinForms.Guna2Button()
        Me.BT_check = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_walk = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_remove = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_add = New Guna.UI2.WinForms.Guna2Button()
        Me.lb_bezeichnung = New System.Windows.Forms.Label()
        Me.Guna2Panel2 = New Guna.UI2.WinForms.Guna2Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tb_description = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Guna2Panel3 = New Guna.UI2.WinForms.Guna2Panel()
        Me.cb_snmp_version = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.tb_community = New Guna.UI2.WinForms.Guna2TextBox()
        Me.tb_port = New Guna.UI2.WinForms.Guna2TextBox()
        Me.tb_ip = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Guna2Panel4 = New Guna.UI2.WinForms.Guna2Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tb_alarm = New Guna.UI2.WinForms.Guna2TextBox()
        Me.cb_comparison = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.tb_oid = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Guna2Panel5 = New Guna.UI2.WinForms.Guna2Panel()
        Me.Guna2Panel1 = New Guna.UI2.WinForms.Guna2Panel()
        Me.cb_protocoll = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.tb_privacy = New Guna.UI2.WinForms.Guna2TextBox()
        Me.tb_auth = New Guna.UI2.WinForms.Guna2TextBox()
        Me.tb_user = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        CType(Me.dgv_snmp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Guna2Panel2.SuspendLayout()
        Me.Guna2Panel3.SuspendLayout()
        Me.Guna2Panel4.SuspendLayout()
        Me.Guna2Panel5.SuspendLayout()
        Me.Guna2Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgv_snmp
        '
        Me.dgv_snmp.AllowUserToAddRows = False
        Me.dgv_snmp.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.dgv_snmp.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv_snmp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_snmp.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgv_snmp.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.[Single]
        Me.dgv_snmp.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_snmp.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgv_snmp.ColumnHeadersHeight = 27
        Me.dgv_snmp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.dgv_snmp.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IP, Me.Port, Me.Community, Me.Version, Me.OID, Me.Description, Me.Comparison, Me.Alarm, Me.User, Me.Auth, Me.Privacy, Me.Protocol})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(252, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_snmp.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_snmp.GridColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.dgv_snmp.Location = New System.Drawing.Point(12, 532)
        Me.dgv_snmp.MultiSelect = False
        Me.dgv_snmp.Name = "dgv_snmp"
        Me.dgv_snmp.ReadOnly = True
        Me.dgv_snmp.RowHeadersVisible = False
        Me.dgv_snmp.RowHeadersWidth = 51
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.dgv_snmp.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv_snmp.RowTemplate.Height = 50
        Me.dgv_snmp.ShowCellErrors = False
        Me.dgv_snmp.ShowEditingIcon = False
        Me.dgv_snmp.ShowRowErrors = False
        Me.dgv_snmp.Size = New System.Drawing.Size(1588, 235)
        Me.dgv_snmp.TabIndex = 16
        Me.dgv_snmp.Theme = CType(14, Guna.UI2.WinForms.Enums.DataGridViewPresetThemes)
        Me.dgv_snmp.ThemeStyle.AlternatingRowsStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.dgv_snmp.ThemeStyle.AlternatingRowsStyle.Font = Nothing
        Me.dgv_snmp.ThemeStyle.AlternatingRowsStyle.ForeColor = System.Drawing.Color.Empty
        Me.dgv_snmp.ThemeStyle.AlternatingRowsStyle.SelectionBackColor = System.Drawing.Color.Empty
        Me.dgv_snmp.ThemeStyle.AlternatingRowsStyle.SelectionForeColor = System.Drawing.Color.Empty
        Me.dgv_snmp.ThemeStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dgv_snmp.ThemeStyle.GridColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.dgv_snmp.ThemeStyle.HeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.dgv_snmp.ThemeStyle.HeaderStyle.BorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgv_snmp.ThemeStyle.HeaderStyle.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.dgv_snmp.ThemeStyle.HeaderStyle.ForeColor = System.Drawing.Color.White
        Me.dgv_snmp.ThemeStyle.HeaderStyle.HeaightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.dgv_snmp.ThemeStyle.HeaderStyle.Height = 27
        Me.dgv_snmp.ThemeStyle.ReadOnly = True
        Me.dgv_snmp.ThemeStyle.RowsStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.dgv_snmp.ThemeStyle.RowsStyle.BorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.[Single]
        Me.dgv_snmp.ThemeStyle.RowsStyle.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv_snmp.ThemeStyle.RowsStyle.ForeColor = System.Drawing.Color.Black
        Me.dgv_snmp.ThemeStyle.RowsStyle.Height = 50
        Me.dgv_snmp.ThemeStyle.RowsStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.dgv_snmp.ThemeStyle.RowsStyle.SelectionForeColor = System.Drawing.Color.Black
        '
        'IP
        '
        Me.IP.HeaderText = "IP"
        Me.IP.MinimumWidth = 6
        Me.IP.Name = "IP"
        Me.IP.ReadOnly = True
        '
        'Port
        '
        Me.Port.HeaderText = "Port"
        Me.Port.MinimumWidth = 6
        Me.Port.Name = "Port"
        Me.Port.ReadOnly = True
        '
        'Community
        '
        Me.Community.HeaderText = "Community"
        Me.Community.MinimumWidth = 6
        Me.Community.Name = "Community"
        Me.Community.ReadOnly = True
        '
        'Version
        '
        Me.Version.HeaderText = "Version"
        Me.Version.MinimumWidth = 6
        Me.Version.Name = "Version"
        Me.Version.ReadOnly = True
        '
        'OID
        '
        Me.OID.HeaderText = "OID"
        Me.OID.MinimumWidth = 6
        Me.OID.Name = "OID"
        Me.OID.ReadOnly = True
        '
        'Description
        '
        Me.Description.HeaderText = "Description"
        Me.Description.MinimumWidth = 6
        Me.Description.Name = "Description"
        Me.Description.ReadOnly = True
        '
        'Comparison
        '
        Me.Comparison.HeaderText = "Comparison"
        Me.Comparison.MinimumWidth = 6
        Me.Comparison.Name = "Comparison"
        Me.Comparison.ReadOnly = True
        '
        'Alarm
        '
        Me.Alarm.HeaderText = "Alarm"
        Me.Alarm.MinimumWidth = 6
        Me.Alarm.Name = "Alarm"
        Me.Alarm.ReadOnly = True
        '
        'User
        '
        Me.User.HeaderText = "User"
        Me.User.MinimumWidth = 6
        Me.User.Name = "User"
        Me.User.ReadOnly = True
        '
        'Auth
        '
        Me.Auth.HeaderText = "Auth"
        Me.Auth.MinimumWidth = 6
        Me.Auth.Name = "Auth"
        Me.Auth.ReadOnly = True
        '
        'Privacy
        '
        Me.Privacy.HeaderText = "Privacy"
        Me.Privacy.MinimumWidth = 6
        Me.Privacy.Name = "Privacy"
        Me.Privacy.ReadOnly = True
        '
        'Protocol
        '
        Me.Protocol.HeaderText = "Protocol"
        Me.Protocol.MinimumWidth = 6
        Me.Protocol.Name = "Protocol"
        Me.Protocol.ReadOnly = True
        '
        'bt_close
        '
        Me.bt_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt_close.BackColor = System.Drawing.Color.Transparent
        Me.bt_close.BorderRadius = 5
        Me.bt_close.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_close.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_close.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_close.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_close.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_close.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_close.ForeColor = System.Drawing.Color.White
        Me.bt_close.Location = New System.Drawing.Point(12, 797)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.ShadowDecoration.BorderRadius = 60
        Me.bt_close.Size = New System.Drawing.Size(204, 65)
        Me.bt_close.TabIndex = 19
        Me.bt_close.Text = "Cancel"
        '
        'bt_add_sensor
        '
        Me.bt_add_sensor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_add_sensor.BackColor = System.Drawing.Color.Transparent
        Me.bt_add_sensor.BorderRadius = 5
        Me.bt_add_sensor.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_add_sensor.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_add_sensor.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_add_sensor.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_add_sensor.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_add_sensor.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_add_sensor.ForeColor = System.Drawing.Color.White
        Me.bt_add_sensor.Location = New System.Drawing.Point(1396, 797)
        Me.bt_add_sensor.Name = "bt_add_sensor"
        Me.bt_add_sensor.ShadowDecoration.BorderRadius = 60
        Me.bt_add_sensor.Size = New System.Drawing.Size(204, 65)
        Me.bt_add_sensor.TabIndex = 18
        Me.bt_add_sensor.Text = "Add Sensor"
        '
        'BT_check
        '
        Me.BT_check.BackColor = System.Drawing.Color.Transparent
        Me.BT_check.BorderRadius = 5
        Me.BT_check.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.BT_check.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.BT_check.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.BT_check.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.BT_check.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.BT_check.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.BT_check.ForeColor = System.Drawing.Color.White
        Me.BT_check.Location = New System.Drawing.Point(15, 80)
        Me.BT_check.Name = "BT_check"
        Me.BT_check.ShadowDecoration.BorderRadius = 60
        Me.BT_check.Size = New System.Drawing.Size(75, 31)
        Me.BT_check.TabIndex = 9
        Me.BT_check.Text = "check"
        '
        'bt_walk
        '
        Me.bt_walk.BackColor = System.Drawing.Color.Transparent
        Me.bt_walk.BorderRadius = 5
        Me.bt_walk.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_walk.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_walk.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_walk.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_walk.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_walk.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_walk.ForeColor = System.Drawing.Color.White
        Me.bt_walk.Location = New System.Drawing.Point(392, 80)
        Me.bt_walk.Name = "bt_walk"
        Me.bt_walk.ShadowDecoration.BorderRadius = 60
        Me.bt_walk.Size = New System.Drawing.Size(66, 31)
        Me.bt_walk.TabIndex = 10
        Me.bt_walk.Text = "walk"
        '
        'bt_remove
        '
        Me.bt_remove.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bt_remove.BackColor = System.Drawing.Color.Transparent
        Me.bt_remove.BorderRadius = 5
        Me.bt_remove.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_remove.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_remove.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_remove.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_remove.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_remove.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_remove.ForeColor = System.Drawing.Color.White
        Me.bt_remove.Location = New System.Drawing.Point(710, 779)
        Me.bt_remove.Name = "bt_remove"
        Me.bt_remove.ShadowDecoration.BorderRadius = 60
        Me.bt_remove.Size = New System.Drawing.Size(135, 30)
        Me.bt_remove.TabIndex = 17
        Me.bt_remove.Text = "remove"
        '
        'bt_add
        '
        Me.bt_add.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_add.BackColor = System.Drawing.Color.Transparent
        Me.bt_add.BorderRadius = 5
        Me.bt_add.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_add.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_add.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_add.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_add.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_add.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_add.ForeColor = System.Drawing.Color.White
        Me.bt_add.Location = New System.Drawing.Point(368, 406)
        Me.bt_add.Name = "bt_add"
        Me.bt_add.ShadowDecoration.BorderRadius = 60
        Me.bt_add.Size = New System.Drawing.Size(254, 34)
        Me.bt_add.TabIndex = 15
        Me.bt_add.Text = "add"
        '
        'lb_bezeichnung
        '
        Me.lb_bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb_bezeichnung.BackColor = System.Drawing.Color.White
        Me.lb_bezeichnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_bezeichnung.Location = New System.Drawing.Point(-8, -1)
        Me.lb_bezeichnung.Name = "lb_bezeichnung"
        Me.lb_bezeichnung.Size = New System.Drawing.Size(1608, 65)
        Me.lb_bezeichnung.TabIndex = 101
        Me.lb_bezeichnung.Text = "SIMPLE NETWORK MANAGEMENT PROTOCOL"
        Me.lb_bezeichnung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Guna2Panel2
        '
        Me.Guna2Panel2.BackColor = System.Drawing.Color.White
        Me.Guna2Panel2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Guna2Panel2.BorderRadius = 5
        Me.Guna2Panel2.BorderThickness = 2
        Me.Guna2Panel2.Controls.Add(Me.Label4)
        Me.Guna2Panel2.Controls.Add(Me.tb_description)
        Me.Guna2Panel2.Controls.Add(Me.Label1)
        Me.Guna2Panel2.Location = New System.Drawing.Point(11, 34)
        Me.Guna2Panel2.Name = "Guna2Panel2"
        Me.Guna2Panel2.Size = New System.Drawing.Size(996, 97)
        Me.Guna2Panel2.TabIndex = 102
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(103, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(372, 19)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "(this is also the name under which this sensor will be saved)"
        '
        'tb_description
        '
        Me.tb_description.BorderColor = System.Drawing.Color.DimGray
        Me.tb_description.BorderRadius = 5
        Me.tb_description.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_description.DefaultText = ""
        Me.tb_description.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_description.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_description.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_description.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_description.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_description.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_description.ForeColor = System.Drawing.Color.Black
        Me.tb_description.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_description.Location = New System.Drawing.Point(15, 41)
        Me.tb_description.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_description.Name = "tb_description"
        Me.tb_description.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.tb_description.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_description.PlaceholderText = ""
        Me.tb_description.SelectedText = ""
        Me.tb_description.Size = New System.Drawing.Size(926, 38)
        Me.tb_description.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 23)
        Me.Label1.TabIndex = 59
        Me.Label1.Text = "Description"
        '
        'Guna2Panel3
        '
        Me.Guna2Panel3.BackColor = System.Drawing.Color.White
        Me.Guna2Panel3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Guna2Panel3.BorderRadius = 5
        Me.Guna2Panel3.BorderThickness = 2
        Me.Guna2Panel3.Controls.Add(Me.cb_snmp_version)
        Me.Guna2Panel3.Controls.Add(Me.tb_community)
        Me.Guna2Panel3.Controls.Add(Me.tb_port)
        Me.Guna2Panel3.Controls.Add(Me.tb_ip)
        Me.Guna2Panel3.Controls.Add(Me.Label7)
        Me.Guna2Panel3.Controls.Add(Me.Label6)
        Me.Guna2Panel3.Controls.Add(Me.Label5)
        Me.Guna2Panel3.Controls.Add(Me.Label2)
        Me.Guna2Panel3.Location = New System.Drawing.Point(11, 154)
        Me.Guna2Panel3.Name = "Guna2Panel3"
        Me.Guna2Panel3.Size = New System.Drawing.Size(996, 97)
        Me.Guna2Panel3.TabIndex = 103
        '
        'cb_snmp_version
        '
        Me.cb_snmp_version.BackColor = System.Drawing.Color.Transparent
        Me.cb_snmp_version.BorderColor = System.Drawing.Color.DimGray
        Me.cb_snmp_version.BorderRadius = 5
        Me.cb_snmp_version.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cb_snmp_version.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_snmp_version.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_snmp_version.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_snmp_version.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cb_snmp_version.ForeColor = System.Drawing.Color.Black
        Me.cb_snmp_version.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_snmp_version.ItemHeight = 30
        Me.cb_snmp_version.Items.AddRange(New Object() {"Version 1", "Version 2", "Version 3"})
        Me.cb_snmp_version.Location = New System.Drawing.Point(659, 38)
        Me.cb_snmp_version.Name = "cb_snmp_version"
        Me.cb_snmp_version.Size = New System.Drawing.Size(195, 36)
        Me.cb_snmp_version.StartIndex = 0
        Me.cb_snmp_version.TabIndex = 5
        '
        'tb_community
        '
        Me.tb_community.BorderColor = System.Drawing.Color.DimGray
        Me.tb_community.BorderRadius = 5
        Me.tb_community.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_community.DefaultText = "public"
        Me.tb_community.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_community.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_community.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_community.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_community.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_community.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_community.ForeColor = System.Drawing.Color.Black
        Me.tb_community.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_community.Location = New System.Drawing.Point(446, 36)
        Me.tb_community.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_community.Name = "tb_community"
        Me.tb_community.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.tb_community.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_community.PlaceholderText = ""
        Me.tb_community.SelectedText = ""
        Me.tb_community.Size = New System.Drawing.Size(194, 38)
        Me.tb_community.TabIndex = 4
        Me.tb_community.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tb_port
        '
        Me.tb_port.BorderColor = System.Drawing.Color.DimGray
        Me.tb_port.BorderRadius = 5
        Me.tb_port.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_port.DefaultText = "161"
        Me.tb_port.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_port.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_port.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_port.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_port.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_port.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_port.ForeColor = System.Drawing.Color.Black
        Me.tb_port.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_port.Location = New System.Drawing.Point(291, 36)
        Me.tb_port.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_port.Name = "tb_port"
        Me.tb_port.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.tb_port.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_port.PlaceholderText = ""
        Me.tb_port.SelectedText = ""
        Me.tb_port.Size = New System.Drawing.Size(132, 38)
        Me.tb_port.TabIndex = 3
        Me.tb_port.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tb_ip
        '
        Me.tb_ip.BorderColor = System.Drawing.Color.DimGray
        Me.tb_ip.BorderRadius = 5
        Me.tb_ip.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_ip.DefaultText = ""
        Me.tb_ip.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_ip.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_ip.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_ip.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_ip.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_ip.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_ip.ForeColor = System.Drawing.Color.Black
        Me.tb_ip.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_ip.Location = New System.Drawing.Point(15, 36)
        Me.tb_ip.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_ip.Name = "tb_ip"
        Me.tb_ip.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.tb_ip.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_ip.PlaceholderText = ""
        Me.tb_ip.SelectedText = ""
        Me.tb_ip.Size = New System.Drawing.Size(251, 38)
        Me.tb_ip.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(336, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 23)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "Port"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(667, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(118, 23)
        Me.Label6.TabIndex = 66
        Me.Label6.Text = "SNMP Version"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(486, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 23)
        Me.Label5.TabIndex = 65
        Me.Label5.Text = "Community"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 23)
        Me.Label2.TabIndex = 64
        Me.Label2.Text = "IP"
        '
        'Guna2Panel4
        '
        Me.Guna2Panel4.BackColor = System.Drawing.Color.White
        Me.Guna2Panel4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Guna2Panel4.BorderRadius = 5
        Me.Guna2Panel4.BorderThickness = 2
        Me.Guna2Panel4.Controls.Add(Me.Label14)
        Me.Guna2Panel4.Controls.Add(Me.tb_alarm)
        Me.Guna2Panel4.Controls.Add(Me.cb_comparison)
        Me.Guna2Panel4.Controls.Add(Me.tb_oid)
        Me.Guna2Panel4.Controls.Add(Me.Label13)
        Me.Guna2Panel4.Controls.Add(Me.Label12)
        Me.Guna2Panel4.Controls.Add(Me.Label3)
        Me.Guna2Panel4.Controls.Add(Me.BT_check)
        Me.Guna2Panel4.Controls.Add(Me.bt_walk)
        Me.Guna2Panel4.Location = New System.Drawing.Point(11, 272)
        Me.Guna2Panel4.Name = "Guna2Panel4"
        Me.Guna2Panel4.Size = New System.Drawing.Size(996, 128)
        Me.Guna2Panel4.TabIndex = 104
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(657, 74)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(270, 19)
        Me.Label14.TabIndex = 73
        Me.Label14.Text = "(when this happens, the alarm is triggered)"
        '
        'tb_alarm
        '
        Me.tb_alarm.BorderColor = System.Drawing.Color.DimGray
        Me.tb_alarm.BorderRadius = 5
        Me.tb_alarm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_alarm.DefaultText = ""
        Me.tb_alarm.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_alarm.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_alarm.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_alarm.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_alarm.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_alarm.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_alarm.ForeColor = System.Drawing.Color.Black
        Me.tb_alarm.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_alarm.Location = New System.Drawing.Point(659, 33)
        Me.tb_alarm.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_alarm.Name = "tb_alarm"
        Me.tb_alarm.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.tb_alarm.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_alarm.PlaceholderText = ""
        Me.tb_alarm.SelectedText = ""
        Me.tb_alarm.Size = New System.Drawing.Size(282, 38)
        Me.tb_alarm.TabIndex = 8
        '
        'cb_comparison
        '
        Me.cb_comparison.BackColor = System.Drawing.Color.Transparent
        Me.cb_comparison.BorderColor = System.Drawing.Color.DimGray
        Me.cb_comparison.BorderRadius = 5
        Me.cb_comparison.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cb_comparison.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_comparison.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_comparison.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_comparison.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cb_comparison.ForeColor = System.Drawing.Color.Black
        Me.cb_comparison.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_comparison.ItemHeight = 30
        Me.cb_comparison.Items.AddRange(New Object() {"Is", "Is Not", "Lower Than", "Higher Than"})
        Me.cb_comparison.Location = New System.Drawing.Point(475, 35)
        Me.cb_comparison.Name = "cb_comparison"
        Me.cb_comparison.Size = New System.Drawing.Size(165, 36)
        Me.cb_comparison.StartIndex = 0
        Me.cb_comparison.TabIndex = 7
        '
        'tb_oid
        '
        Me.tb_oid.BorderColor = System.Drawing.Color.DimGray
        Me.tb_oid.BorderRadius = 5
        Me.tb_oid.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_oid.DefaultText = ""
        Me.tb_oid.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_oid.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_oid.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_oid.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_oid.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_oid.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_oid.ForeColor = System.Drawing.Color.Black
        Me.tb_oid.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_oid.Location = New System.Drawing.Point(15, 35)
        Me.tb_oid.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_oid.Name = "tb_oid"
        Me.tb_oid.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.tb_oid.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_oid.PlaceholderText = ""
        Me.tb_oid.SelectedText = ""
        Me.tb_oid.Size = New System.Drawing.Size(443, 38)
        Me.tb_oid.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(752, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(102, 23)
        Me.Label13.TabIndex = 72
        Me.Label13.Text = "Alarm Value"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(509, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(102, 23)
        Me.Label12.TabIndex = 71
        Me.Label12.Text = "Comparison"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 23)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "OID"
        '
        'Guna2Panel5
        '
        Me.Guna2Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Guna2Panel5.AutoScroll = True
        Me.Guna2Panel5.AutoScrollMargin = New System.Drawing.Size(1, 1)
        Me.Guna2Panel5.Controls.Add(Me.Guna2Panel1)
        Me.Guna2Panel5.Controls.Add(Me.Guna2Panel4)
        Me.Guna2Panel5.Controls.Add(Me.Guna2Panel3)
        Me.Guna2Panel5.Controls.Add(Me.Guna2Panel2)
        Me.Guna2Panel5.Controls.Add(Me.bt_add)
        Me.Guna2Panel5.Location = New System.Drawing.Point(16, 42)
        Me.Guna2Panel5.Name = "Guna2Panel5"
        Me.Guna2Panel5.Size = New System.Drawing.Size(1571, 472)
        Me.Guna2Panel5.TabIndex = 105
        '
        'Guna2Panel1
        '
        Me.Guna2Panel1.BackColor = System.Drawing.Color.White
        Me.Guna2Panel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Guna2Panel1.BorderRadius = 5
        Me.Guna2Panel1.BorderThickness = 2
        Me.Guna2Panel1.Controls.Add(Me.cb_protocoll)
        Me.Guna2Panel1.Controls.Add(Me.tb_privacy)
        Me.Guna2Panel1.Controls.Add(Me.tb_auth)
        Me.Guna2Panel1.Controls.Add(Me.tb_user)
        Me.Guna2Panel1.Controls.Add(Me.Label11)
        Me.Guna2Panel1.Controls.Add(Me.Label10)
        Me.Guna2Panel1.Controls.Add(Me.Label9)
        Me.Guna2Panel1.Controls.Add(Me.Label8)
        Me.Guna2Panel1.Location = New System.Drawing.Point(1081, 34)
        Me.Guna2Panel1.Name = "Guna2Panel1"
        Me.Guna2Panel1.Size = New System.Drawing.Size(394, 406)
        Me.Guna2Panel1.TabIndex = 105
        '
        'cb_protocoll
        '
        Me.cb_protocoll.BackColor = System.Drawing.Color.Transparent
        Me.cb_protocoll.BorderColor = System.Drawing.Color.DimGray
        Me.cb_protocoll.BorderRadius = 5
        Me.cb_protocoll.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cb_protocoll.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_protocoll.Enabled = False
        Me.cb_protocoll.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_protocoll.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_protocoll.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cb_protocoll.ForeColor = System.Drawing.Color.Black
        Me.cb_protocoll.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_protocoll.ItemHeight = 30
        Me.cb_protocoll.Items.AddRange(New Object() {"SHA", "MD5"})
        Me.cb_protocoll.Location = New System.Drawing.Point(32, 313)
        Me.cb_protocoll.Name = "cb_protocoll"
        Me.cb_protocoll.Size = New System.Drawing.Size(137, 36)
        Me.cb_protocoll.StartIndex = 0
        Me.cb_protocoll.TabIndex = 14
        '
        'tb_privacy
        '
        Me.tb_privacy.BorderColor = System.Drawing.Color.DimGray
        Me.tb_privacy.BorderRadius = 5
        Me.tb_privacy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_privacy.DefaultText = ""
        Me.tb_privacy.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_privacy.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_privacy.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_privacy.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_privacy.Enabled = False
        Me.tb_privacy.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_privacy.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_privacy.ForeColor = System.Drawing.Color.Black
        Me.tb_privacy.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_privacy.Location = New System.Drawing.Point(32, 221)
        Me.tb_privacy.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_privacy.Name = "tb_privacy"
        Me.tb_privacy.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.tb_privacy.PasswordChar = Global.Microsoft.VisualBasic.ChrW(39)
        Me.tb_privacy.PlaceholderText = ""
        Me.tb_privacy.SelectedText = ""
        Me.tb_privacy.Size = New System.Drawing.Size(333, 38)
        Me.tb_privacy.TabIndex = 13
        '
        'tb_auth
        '
        Me.tb_auth.BorderColor = System.Drawing.Color.DimGray
        Me.tb_auth.BorderRadius = 5
        Me.tb_auth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_auth.DefaultText = ""
        Me.tb_auth.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_auth.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_auth.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_auth.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_auth.Enabled = False
        Me.tb_auth.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_auth.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_auth.ForeColor = System.Drawing.Color.Black
        Me.tb_auth.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_auth.Location = New System.Drawing.Point(32, 136)
        Me.tb_auth.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_auth.Name = "tb_auth"
        Me.tb_auth.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.tb_auth.PasswordChar = Global.Microsoft.VisualBasic.ChrW(39)
        Me.tb_auth.PlaceholderText = ""
        Me.tb_auth.SelectedText = ""
        Me.tb_auth.Size = New System.Drawing.Size(333, 38)
        Me.tb_auth.TabIndex = 12
        '
        'tb_user
        '
        Me.tb_user.BorderColor = System.Drawing.Color.DimGray
        Me.tb_user.BorderRadius = 5
        Me.tb_user.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_user.DefaultText = ""
        Me.tb_user.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_user.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_user.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_user.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_user.Enabled = False
        Me.tb_user.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_user.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_user.ForeColor = System.Drawing.Color.Black
        Me.tb_user.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_user.Location = New System.Drawing.Point(32, 42)
        Me.tb_user.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_user.Name = "tb_user"
        Me.tb_user.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.tb_user.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_user.PlaceholderText = ""
        Me.tb_user.SelectedText = ""
        Me.tb_user.Size = New System.Drawing.Size(333, 38)
        Me.tb_user.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(28, 285)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(192, 23)
        Me.Label11.TabIndex = 41
        Me.Label11.Text = "Authentication Protocol"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(28, 194)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(138, 23)
        Me.Label10.TabIndex = 40
        Me.Label10.Text = "Privacy Password"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(28, 103)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(198, 23)
        Me.Label9.TabIndex = 38
        Me.Label9.Text = "Authentication Password"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(28, 11)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 23)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "User"
        '
        'FR_SNMP
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1612, 874)
        Me.Controls.Add(Me.Guna2Panel5)
        Me.Controls.Add(Me.lb_bezeichnung)
        Me.Controls.Add(Me.bt_remove)
        Me.Controls.Add(Me.bt_add_sensor)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.dgv_snmp)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FR_SNMP"
        Me.Text = "SNMP"
        CType(Me.dgv_snmp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Guna2Panel2.ResumeLayout(False)
        Me.Guna2Panel2.PerformLayout()
        Me.Guna2Panel3.ResumeLayout(False)
        Me.Guna2Panel3.PerformLayout()
        Me.Guna2Panel4.ResumeLayout(False)
        Me.Guna2Panel4.PerformLayout()
        Me.Guna2Panel5.ResumeLayout(False)
        Me.Guna2Panel1.ResumeLayout(False)
        Me.Guna2Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgv_snmp As Guna.UI2.WinForms.Guna2DataGridView
    Friend WithEvents IP As DataGridViewTextBoxColumn
    Friend WithEvents Port As DataGridViewTextBoxColumn
    Friend WithEvents Community As DataGridViewTextBoxColumn
    Friend WithEvents Version As DataGridViewTextBoxColumn
    Friend WithEvents OID As DataGridViewTextBoxColumn
    Friend WithEvents Description As DataGridViewTextBoxColumn
    Friend WithEvents Comparison As DataGridViewTextBoxColumn
    Friend WithEvents Alarm As DataGridViewTextBoxColumn
    Friend WithEvents User As DataGridViewTextBoxColumn
    Friend WithEvents Auth As DataGridViewTextBoxColumn
    Friend WithEvents Privacy As DataGridViewTextBoxColumn
    Friend WithEvents Protocol As DataGridViewTextBoxColumn
    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_add_sensor As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents BT_check As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_walk As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_remove As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_add As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents lb_bezeichnung As Label
    Friend WithEvents Guna2Panel2 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents tb_description As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Guna2Panel3 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents cb_snmp_version As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents tb_community As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents tb_port As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents tb_ip As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Guna2Panel4 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents tb_alarm As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents cb_comparison As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents tb_oid As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Guna2Panel5 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents Guna2Panel1 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents cb_protocoll As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents tb_privacy As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents tb_auth As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents tb_user As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
End Class
