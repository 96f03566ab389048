<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.bt_settings_new = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_add_sensor_new = New Guna.UI2.WinForms.Guna2Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.bt_sc_test = New System.Windows.Forms.Button()
        Me.bt_test = New System.Windows.Forms.Button()
        Me.Timer_Status_auslesen = New System.Windows.Forms.Timer(Me.components)
        Me.bt_hdd = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.bt_cpu = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.dgv_sensor = New Guna.UI2.WinForms.Guna2DataGridView()
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.tb_inactive = New Guna.UI2.WinForms.Guna2ToggleSwitch()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tb_filter = New Guna.UI2.WinForms.Guna2TextBox()
        Me.bt_hardwareID = New System.Windows.Forms.Button()
        Me.lb_demo = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Guna2Button1 = New Guna.UI2.WinForms.Guna2Button()
        Me.Panel1.SuspendLayout()
        CType(Me.dgv_sensor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.bt_settings_new)
        Me.Panel1.Controls.Add(Me.bt_add_sensor_new)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(-3, -2)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1615, 128)
        Me.Panel1.TabIndex = 4
        '
        'bt_settings_new
        '
        Me.bt_settings_new.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_settings_new.BackColor = System.Drawing.Color.Transparent
        Me.bt_settings_new.BorderRadius = 5
        Me.bt_settings_new.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_settings_new.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_settings_new.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_settings_new.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_settings_new.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_settings_new.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_settings_new.ForeColor = System.Drawing.Color.White
        Me.bt_settings_new.Location = New System.Drawing.Point(1323, 32)
        Me.bt_settings_new.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.bt_settings_new.Name = "bt_settings_new"
        Me.bt_settings_new.Size = New System.Drawing.Size(204, 65)
        Me.bt_settings_new.TabIndex = 2
        Me.bt_settings_new.Text = "Settings"
        '
        'bt_add_sensor_new
        '
        Me.bt_add_sensor_new.BackColor = System.Drawing.Color.Transparent
        Me.bt_add_sensor_new.BorderRadius = 5
        Me.bt_add_sensor_new.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_add_sensor_new.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_add_sensor_new.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_add_sensor_new.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_add_sensor_new.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_add_sensor_new.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_add_sensor_new.ForeColor = System.Drawing.Color.White
        Me.bt_add_sensor_new.Location = New System.Drawing.Point(47, 32)
        Me.bt_add_sensor_new.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.bt_add_sensor_new.Name = "bt_add_sensor_new"
        Me.bt_add_sensor_new.Size = New System.Drawing.Size(204, 65)
        Me.bt_add_sensor_new.TabIndex = 1
        Me.bt_add_sensor_new.Text = "Add Sensor"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(711, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(169, 32)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Active Sensors"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(734, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 32)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "LORRITRA"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'bt_sc_test
        '
        Me.bt_sc_test.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt_sc_test.BackColor = System.Drawing.Color.PeachPuff
        Me.bt_sc_test.Location = New System.Drawing.Point(12, 677)
        Me.bt_sc_test.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.bt_sc_test.Name = "bt_sc_test"
        Me.bt_sc_test.Size = New System.Drawing.Size(85, 46)
        Me.bt_sc_test.TabIndex = 5
        Me.bt_sc_test.Text = "SC-Test"
        Me.bt_sc_test.UseVisualStyleBackColor = False
        Me.bt_sc_test.Visible = False
        '
        'bt_test
        '
        Me.bt_test.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_test.BackColor = System.Drawing.Color.PeachPuff
        Me.bt_test.Location = New System.Drawing.Point(471, 738)
        Me.bt_test.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.bt_test.Name = "bt_test"
        Me.bt_test.Size = New System.Drawing.Size(179, 31)
        Me.bt_test.TabIndex = 6
        Me.bt_test.Text = "auslesen_alle_status"
        Me.bt_test.UseVisualStyleBackColor = False
        Me.bt_test.Visible = False
        '
        'Timer_Status_auslesen
        '
        Me.Timer_Status_auslesen.Interval = 300000
        '
        'bt_hdd
        '
        Me.bt_hdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt_hdd.BackColor = System.Drawing.Color.PeachPuff
        Me.bt_hdd.Location = New System.Drawing.Point(103, 677)
        Me.bt_hdd.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.bt_hdd.Name = "bt_hdd"
        Me.bt_hdd.Size = New System.Drawing.Size(85, 46)
        Me.bt_hdd.TabIndex = 7
        Me.bt_hdd.Text = "HDD-Test"
        Me.bt_hdd.UseVisualStyleBackColor = False
        Me.bt_hdd.Visible = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.PeachPuff
        Me.Button1.Location = New System.Drawing.Point(195, 677)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 46)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Backup-Test"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.Location = New System.Drawing.Point(1081, 734)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(83, 34)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "Treesize"
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackColor = System.Drawing.Color.PeachPuff
        Me.Button3.Location = New System.Drawing.Point(305, 677)
        Me.Button3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(105, 46)
        Me.Button3.TabIndex = 10
        Me.Button3.Text = "SNMP-Test"
        Me.Button3.UseVisualStyleBackColor = False
        Me.Button3.Visible = False
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button4.BackColor = System.Drawing.Color.PeachPuff
        Me.Button4.Location = New System.Drawing.Point(12, 729)
        Me.Button4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(105, 46)
        Me.Button4.TabIndex = 11
        Me.Button4.Text = "EVENT-Test"
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.Visible = False
        '
        'bt_cpu
        '
        Me.bt_cpu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt_cpu.BackColor = System.Drawing.Color.PeachPuff
        Me.bt_cpu.Location = New System.Drawing.Point(305, 729)
        Me.bt_cpu.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.bt_cpu.Name = "bt_cpu"
        Me.bt_cpu.Size = New System.Drawing.Size(105, 46)
        Me.bt_cpu.TabIndex = 12
        Me.bt_cpu.Text = "CPU-Test"
        Me.bt_cpu.UseVisualStyleBackColor = False
        Me.bt_cpu.Visible = False
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button5.BackColor = System.Drawing.Color.PeachPuff
        Me.Button5.Location = New System.Drawing.Point(131, 729)
        Me.Button5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(108, 46)
        Me.Button5.TabIndex = 13
        Me.Button5.Text = "SMART-Test"
        Me.Button5.UseVisualStyleBackColor = False
        Me.Button5.Visible = False
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.BackColor = System.Drawing.Color.PeachPuff
        Me.Button6.Location = New System.Drawing.Point(1169, 729)
        Me.Button6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(105, 46)
        Me.Button6.TabIndex = 14
        Me.Button6.Text = "Ping-Test"
        Me.Button6.UseVisualStyleBackColor = False
        Me.Button6.Visible = False
        '
        'Button7
        '
        Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button7.BackColor = System.Drawing.Color.PeachPuff
        Me.Button7.Location = New System.Drawing.Point(1169, 718)
        Me.Button7.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(105, 21)
        Me.Button7.TabIndex = 15
        Me.Button7.Text = "Network-Test"
        Me.Button7.UseVisualStyleBackColor = False
        Me.Button7.Visible = False
        '
        'Button8
        '
        Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button8.BackColor = System.Drawing.Color.Transparent
        Me.Button8.Location = New System.Drawing.Point(952, 741)
        Me.Button8.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(83, 34)
        Me.Button8.TabIndex = 16
        Me.Button8.Text = "systemzeit"
        Me.Button8.UseVisualStyleBackColor = False
        Me.Button8.Visible = False
        '
        'dgv_sensor
        '
        Me.dgv_sensor.AllowUserToAddRows = False
        Me.dgv_sensor.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle1.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.dgv_sensor.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_sensor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_sensor.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgv_sensor.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.[Single]
        Me.dgv_sensor.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_sensor.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv_sensor.ColumnHeadersHeight = 27
        Me.dgv_sensor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(252, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_sensor.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgv_sensor.GridColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.dgv_sensor.Location = New System.Drawing.Point(-3, 179)
        Me.dgv_sensor.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dgv_sensor.MultiSelect = False
        Me.dgv_sensor.Name = "dgv_sensor"
        Me.dgv_sensor.ReadOnly = True
        Me.dgv_sensor.RowHeadersVisible = False
        Me.dgv_sensor.RowHeadersWidth = 51
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.dgv_sensor.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv_sensor.RowTemplate.Height = 50
        Me.dgv_sensor.ShowCellErrors = False
        Me.dgv_sensor.ShowEditingIcon = False
        Me.dgv_sensor.ShowRowErrors = False
        Me.dgv_sensor.Size = New System.Drawing.Size(1576, 499)
        Me.dgv_sensor.TabIndex = 5
        Me.dgv_sensor.Theme = CType(14, Guna.UI2.WinForms.Enums.DataGridViewPresetThemes)
        Me.dgv_sensor.ThemeStyle.AlternatingRowsStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.dgv_sensor.ThemeStyle.AlternatingRowsStyle.Font = Nothing
        Me.dgv_sensor.ThemeStyle.AlternatingRowsStyle.ForeColor = System.Drawing.Color.Empty
        Me.dgv_sensor.ThemeStyle.AlternatingRowsStyle.SelectionBackColor = System.Drawing.Color.Empty
        Me.dgv_sensor.ThemeStyle.AlternatingRowsStyle.SelectionForeColor = System.Drawing.Color.Empty
        Me.dgv_sensor.ThemeStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dgv_sensor.ThemeStyle.GridColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.dgv_sensor.ThemeStyle.HeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.dgv_sensor.ThemeStyle.HeaderStyle.BorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgv_sensor.ThemeStyle.HeaderStyle.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.dgv_sensor.ThemeStyle.HeaderStyle.ForeColor = System.Drawing.Color.White
        Me.dgv_sensor.ThemeStyle.HeaderStyle.HeaightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.dgv_sensor.ThemeStyle.HeaderStyle.Height = 27
        Me.dgv_sensor.ThemeStyle.ReadOnly = True
        Me.dgv_sensor.ThemeStyle.RowsStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.dgv_sensor.ThemeStyle.RowsStyle.BorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.[Single]
        Me.dgv_sensor.ThemeStyle.RowsStyle.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv_sensor.ThemeStyle.RowsStyle.ForeColor = System.Drawing.Color.Black
        Me.dgv_sensor.ThemeStyle.RowsStyle.Height = 50
        Me.dgv_sensor.ThemeStyle.RowsStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.dgv_sensor.ThemeStyle.RowsStyle.SelectionForeColor = System.Drawing.Color.Black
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
        Me.bt_close.Location = New System.Drawing.Point(711, 699)
        Me.bt_close.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.ShadowDecoration.BorderRadius = 60
        Me.bt_close.Size = New System.Drawing.Size(204, 65)
        Me.bt_close.TabIndex = 6
        Me.bt_close.Text = "Close"
        '
        'tb_inactive
        '
        Me.tb_inactive.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb_inactive.BackColor = System.Drawing.Color.White
        Me.tb_inactive.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_inactive.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_inactive.CheckedState.InnerBorderColor = System.Drawing.Color.White
        Me.tb_inactive.CheckedState.InnerColor = System.Drawing.Color.White
        Me.tb_inactive.Location = New System.Drawing.Point(1462, 687)
        Me.tb_inactive.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tb_inactive.Name = "tb_inactive"
        Me.tb_inactive.Size = New System.Drawing.Size(72, 26)
        Me.tb_inactive.TabIndex = 18
        Me.tb_inactive.UncheckedState.BorderColor = System.Drawing.Color.LightGray
        Me.tb_inactive.UncheckedState.FillColor = System.Drawing.Color.LightGray
        Me.tb_inactive.UncheckedState.InnerBorderColor = System.Drawing.Color.White
        Me.tb_inactive.UncheckedState.InnerColor = System.Drawing.Color.White
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(1294, 689)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(157, 17)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Show Disabled Sensors"
        '
        'tb_filter
        '
        Me.tb_filter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_filter.BorderRadius = 5
        Me.tb_filter.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_filter.DefaultText = "filter"
        Me.tb_filter.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_filter.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_filter.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_filter.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_filter.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tb_filter.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tb_filter.ForeColor = System.Drawing.Color.Black
        Me.tb_filter.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tb_filter.Location = New System.Drawing.Point(9, 129)
        Me.tb_filter.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tb_filter.Name = "tb_filter"
        Me.tb_filter.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_filter.PlaceholderText = ""
        Me.tb_filter.SelectedText = ""
        Me.tb_filter.Size = New System.Drawing.Size(276, 30)
        Me.tb_filter.TabIndex = 3
        '
        'bt_hardwareID
        '
        Me.bt_hardwareID.Location = New System.Drawing.Point(952, 706)
        Me.bt_hardwareID.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.bt_hardwareID.Name = "bt_hardwareID"
        Me.bt_hardwareID.Size = New System.Drawing.Size(83, 49)
        Me.bt_hardwareID.TabIndex = 21
        Me.bt_hardwareID.Text = "HW_ID"
        Me.bt_hardwareID.UseVisualStyleBackColor = True
        Me.bt_hardwareID.Visible = False
        '
        'lb_demo
        '
        Me.lb_demo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb_demo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_demo.ForeColor = System.Drawing.Color.OrangeRed
        Me.lb_demo.Location = New System.Drawing.Point(-1, 130)
        Me.lb_demo.Name = "lb_demo"
        Me.lb_demo.Size = New System.Drawing.Size(1609, 27)
        Me.lb_demo.TabIndex = 6
        Me.lb_demo.Text = "-"
        Me.lb_demo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Button9
        '
        Me.Button9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button9.BackColor = System.Drawing.Color.PeachPuff
        Me.Button9.Location = New System.Drawing.Point(416, 704)
        Me.Button9.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(105, 30)
        Me.Button9.TabIndex = 22
        Me.Button9.Text = "user-test"
        Me.Button9.UseVisualStyleBackColor = False
        Me.Button9.Visible = False
        '
        'Button10
        '
        Me.Button10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button10.BackColor = System.Drawing.Color.PeachPuff
        Me.Button10.Location = New System.Drawing.Point(541, 699)
        Me.Button10.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(105, 34)
        Me.Button10.TabIndex = 23
        Me.Button10.Text = "DHCP"
        Me.Button10.UseVisualStyleBackColor = False
        Me.Button10.Visible = False
        '
        'Guna2Button1
        '
        Me.Guna2Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Guna2Button1.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Button1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Guna2Button1.BorderRadius = 5
        Me.Guna2Button1.BorderThickness = 1
        Me.Guna2Button1.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button1.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button1.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button1.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button1.FillColor = System.Drawing.Color.White
        Me.Guna2Button1.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.Guna2Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Guna2Button1.Location = New System.Drawing.Point(1354, 129)
        Me.Guna2Button1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Guna2Button1.Name = "Guna2Button1"
        Me.Guna2Button1.Size = New System.Drawing.Size(204, 30)
        Me.Guna2Button1.TabIndex = 4
        Me.Guna2Button1.Text = "refresh"
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1570, 782)
        Me.Controls.Add(Me.Guna2Button1)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.bt_hardwareID)
        Me.Controls.Add(Me.tb_filter)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tb_inactive)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.dgv_sensor)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.bt_cpu)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.bt_hdd)
        Me.Controls.Add(Me.bt_test)
        Me.Controls.Add(Me.bt_sc_test)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lb_demo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "Form1"
        Me.Text = "LORRITRA"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgv_sensor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents bt_sc_test As Button
    Friend WithEvents bt_test As Button
    Friend WithEvents Timer_Status_auslesen As System.Windows.Forms.Timer
    Friend WithEvents bt_hdd As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents bt_cpu As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents bt_add_sensor_new As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_settings_new As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents dgv_sensor As Guna.UI2.WinForms.Guna2DataGridView
    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents tb_inactive As Guna.UI2.WinForms.Guna2ToggleSwitch
    Friend WithEvents Label2 As Label
    Friend WithEvents tb_filter As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents bt_hardwareID As Button
    Friend WithEvents lb_demo As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Button9 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Guna2Button1 As Guna.UI2.WinForms.Guna2Button
End Class
