<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FR_Analyse_RDS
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
        Dim ChartFont1 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim ChartFont2 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim ChartFont3 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim ChartFont4 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim Grid1 As Guna.Charts.WinForms.Grid = New Guna.Charts.WinForms.Grid()
        Dim Tick1 As Guna.Charts.WinForms.Tick = New Guna.Charts.WinForms.Tick()
        Dim ChartFont5 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim Grid2 As Guna.Charts.WinForms.Grid = New Guna.Charts.WinForms.Grid()
        Dim Tick2 As Guna.Charts.WinForms.Tick = New Guna.Charts.WinForms.Tick()
        Dim ChartFont6 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim Grid3 As Guna.Charts.WinForms.Grid = New Guna.Charts.WinForms.Grid()
        Dim PointLabel1 As Guna.Charts.WinForms.PointLabel = New Guna.Charts.WinForms.PointLabel()
        Dim ChartFont7 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim Tick3 As Guna.Charts.WinForms.Tick = New Guna.Charts.WinForms.Tick()
        Dim ChartFont8 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim DataGridViewCellStyle1 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(FR_Analyse_RDS))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.bt_day100 = New System.Windows.Forms.Button()
        Me.bt_day30 = New System.Windows.Forms.Button()
        Me.bt_day7 = New System.Windows.Forms.Button()
        Me.bt_day1 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GunaChart1 = New Guna.Charts.WinForms.GunaChart()
        Me.GunaSplineDataset1 = New Guna.Charts.WinForms.GunaSplineDataset()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.bt_refresh1 = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.GunaBarDataset1 = New Guna.Charts.WinForms.GunaBarDataset()
        Me.bt_mail_aktiv = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_sensor_aktiv = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_sensor_delete = New Guna.UI2.WinForms.Guna2Button()
        Me.dtp_1day = New System.Windows.Forms.DateTimePicker()
        Me.bt_reset_alarm = New Guna.UI2.WinForms.Guna2Button()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.State = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.userid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_logon = New Guna.UI2.WinForms.Guna2DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_user = New Guna.UI2.WinForms.Guna2DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.bt_rds_services = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_settings = New Guna.UI2.WinForms.Guna2Button()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgv_logon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_user, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Panel1.Controls.Add(Me.bt_day100)
        Me.Panel1.Controls.Add(Me.bt_day30)
        Me.Panel1.Controls.Add(Me.bt_day7)
        Me.Panel1.Controls.Add(Me.bt_day1)
        Me.Panel1.Location = New System.Drawing.Point(-1, -2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(97, 686)
        Me.Panel1.TabIndex = 71
        '
        'bt_day100
        '
        Me.bt_day100.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_day100.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_day100.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_day100.ForeColor = System.Drawing.Color.White
        Me.bt_day100.Location = New System.Drawing.Point(22, 344)
        Me.bt_day100.Name = "bt_day100"
        Me.bt_day100.Size = New System.Drawing.Size(59, 66)
        Me.bt_day100.TabIndex = 11
        Me.bt_day100.Text = "100 Days"
        Me.bt_day100.UseVisualStyleBackColor = False
        '
        'bt_day30
        '
        Me.bt_day30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_day30.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_day30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_day30.ForeColor = System.Drawing.Color.White
        Me.bt_day30.Location = New System.Drawing.Point(22, 243)
        Me.bt_day30.Name = "bt_day30"
        Me.bt_day30.Size = New System.Drawing.Size(59, 66)
        Me.bt_day30.TabIndex = 10
        Me.bt_day30.Text = "30 Days"
        Me.bt_day30.UseVisualStyleBackColor = False
        '
        'bt_day7
        '
        Me.bt_day7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_day7.BackColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.bt_day7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_day7.ForeColor = System.Drawing.Color.White
        Me.bt_day7.Location = New System.Drawing.Point(22, 138)
        Me.bt_day7.Name = "bt_day7"
        Me.bt_day7.Size = New System.Drawing.Size(59, 66)
        Me.bt_day7.TabIndex = 9
        Me.bt_day7.Text = "10 Days"
        Me.bt_day7.UseVisualStyleBackColor = False
        '
        'bt_day1
        '
        Me.bt_day1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_day1.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_day1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_day1.ForeColor = System.Drawing.Color.White
        Me.bt_day1.Location = New System.Drawing.Point(22, 34)
        Me.bt_day1.Name = "bt_day1"
        Me.bt_day1.Size = New System.Drawing.Size(59, 66)
        Me.bt_day1.TabIndex = 8
        Me.bt_day1.Text = "1 Day"
        Me.bt_day1.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.AutoScroll = True
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.Panel2.Controls.Add(Me.GunaChart1)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(117, 45)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1229, 217)
        Me.Panel2.TabIndex = 72
        '
        'GunaChart1
        '
        Me.GunaChart1.AutoScroll = True
        Me.GunaChart1.BackColor = System.Drawing.Color.White
        Me.GunaChart1.Datasets.AddRange(New Guna.Charts.Interfaces.IGunaDataset() {Me.GunaSplineDataset1})
        Me.GunaChart1.Dock = System.Windows.Forms.DockStyle.Fill
        ChartFont1.FontName = "Arial"
        Me.GunaChart1.Legend.LabelFont = ChartFont1
        Me.GunaChart1.Location = New System.Drawing.Point(0, 25)
        Me.GunaChart1.Misc.BarCornerRadius = 5
        Me.GunaChart1.Name = "GunaChart1"
        Me.GunaChart1.Size = New System.Drawing.Size(1229, 192)
        Me.GunaChart1.TabIndex = 27
        ChartFont2.FontName = "Arial"
        ChartFont2.Size = 12
        ChartFont2.Style = Guna.Charts.WinForms.ChartFontStyle.Bold
        Me.GunaChart1.Title.Font = ChartFont2
        ChartFont3.FontName = "Arial"
        Me.GunaChart1.Tooltips.BodyFont = ChartFont3
        ChartFont4.FontName = "Arial"
        ChartFont4.Size = 9
        ChartFont4.Style = Guna.Charts.WinForms.ChartFontStyle.Bold
        Me.GunaChart1.Tooltips.TitleFont = ChartFont4
        Grid1.Color = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Grid1.ZeroLineColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GunaChart1.XAxes.GridLines = Grid1
        ChartFont5.FontName = "Arial"
        Tick1.Font = ChartFont5
        Tick1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GunaChart1.XAxes.Ticks = Tick1
        Grid2.Color = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Grid2.ZeroLineColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GunaChart1.YAxes.GridLines = Grid2
        ChartFont6.FontName = "Arial"
        Tick2.Font = ChartFont6
        Tick2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GunaChart1.YAxes.Ticks = Tick2
        Grid3.Color = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Grid3.ZeroLineColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GunaChart1.ZAxes.GridLines = Grid3
        ChartFont7.FontName = "Arial"
        PointLabel1.Font = ChartFont7
        Me.GunaChart1.ZAxes.PointLabels = PointLabel1
        ChartFont8.FontName = "Arial"
        Tick3.Font = ChartFont8
        Me.GunaChart1.ZAxes.Ticks = Tick3
        '
        'GunaSplineDataset1
        '
        Me.GunaSplineDataset1.BorderColor = System.Drawing.Color.Empty
        Me.GunaSplineDataset1.FillColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GunaSplineDataset1.Label = "user online"
        Me.GunaSplineDataset1.PointBorderColors.AddRange(New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))})
        Me.GunaSplineDataset1.PointFillColors.AddRange(New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))})
        Me.GunaSplineDataset1.TargetChart = Me.GunaChart1
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1229, 25)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "USER ONLINE"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bt_refresh1
        '
        Me.bt_refresh1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_refresh1.Animated = True
        Me.bt_refresh1.BackColor = System.Drawing.Color.Transparent
        Me.bt_refresh1.BorderRadius = 5
        Me.bt_refresh1.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_refresh1.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_refresh1.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_refresh1.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_refresh1.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_refresh1.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_refresh1.ForeColor = System.Drawing.Color.White
        Me.bt_refresh1.Location = New System.Drawing.Point(1220, 10)
        Me.bt_refresh1.Name = "bt_refresh1"
        Me.bt_refresh1.Size = New System.Drawing.Size(126, 26)
        Me.bt_refresh1.TabIndex = 13
        Me.bt_refresh1.Text = "Refresh"
        Me.bt_refresh1.Visible = False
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
        Me.bt_close.Location = New System.Drawing.Point(1163, 590)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(204, 65)
        Me.bt_close.TabIndex = 6
        Me.bt_close.Text = "Close"
        '
        'GunaBarDataset1
        '
        Me.GunaBarDataset1.BarPercentage = 1R
        Me.GunaBarDataset1.BorderColors.AddRange(New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))})
        Me.GunaBarDataset1.FillColors.AddRange(New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))})
        Me.GunaBarDataset1.Label = "Difference"
        '
        'bt_mail_aktiv
        '
        Me.bt_mail_aktiv.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bt_mail_aktiv.BackColor = System.Drawing.Color.Transparent
        Me.bt_mail_aktiv.BorderRadius = 5
        Me.bt_mail_aktiv.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_mail_aktiv.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_mail_aktiv.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_mail_aktiv.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_mail_aktiv.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_mail_aktiv.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_mail_aktiv.ForeColor = System.Drawing.Color.White
        Me.bt_mail_aktiv.Location = New System.Drawing.Point(533, 590)
        Me.bt_mail_aktiv.Name = "bt_mail_aktiv"
        Me.bt_mail_aktiv.Size = New System.Drawing.Size(204, 65)
        Me.bt_mail_aktiv.TabIndex = 3
        Me.bt_mail_aktiv.Text = "Disable Mail Notification"
        '
        'bt_sensor_aktiv
        '
        Me.bt_sensor_aktiv.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bt_sensor_aktiv.BackColor = System.Drawing.Color.Transparent
        Me.bt_sensor_aktiv.BorderRadius = 5
        Me.bt_sensor_aktiv.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_sensor_aktiv.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_sensor_aktiv.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_sensor_aktiv.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_sensor_aktiv.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_sensor_aktiv.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_sensor_aktiv.ForeColor = System.Drawing.Color.White
        Me.bt_sensor_aktiv.Location = New System.Drawing.Point(743, 590)
        Me.bt_sensor_aktiv.Name = "bt_sensor_aktiv"
        Me.bt_sensor_aktiv.Size = New System.Drawing.Size(204, 65)
        Me.bt_sensor_aktiv.TabIndex = 4
        Me.bt_sensor_aktiv.Text = "Disable Sensor"
        '
        'bt_sensor_delete
        '
        Me.bt_sensor_delete.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bt_sensor_delete.BackColor = System.Drawing.Color.Transparent
        Me.bt_sensor_delete.BorderRadius = 5
        Me.bt_sensor_delete.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_sensor_delete.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_sensor_delete.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_sensor_delete.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_sensor_delete.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_sensor_delete.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_sensor_delete.ForeColor = System.Drawing.Color.White
        Me.bt_sensor_delete.Location = New System.Drawing.Point(953, 590)
        Me.bt_sensor_delete.Name = "bt_sensor_delete"
        Me.bt_sensor_delete.Size = New System.Drawing.Size(204, 65)
        Me.bt_sensor_delete.TabIndex = 5
        Me.bt_sensor_delete.Text = "Delete Sensor"
        '
        'dtp_1day
        '
        Me.dtp_1day.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_1day.CalendarMonthBackground = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.dtp_1day.Location = New System.Drawing.Point(972, 12)
        Me.dtp_1day.Name = "dtp_1day"
        Me.dtp_1day.Size = New System.Drawing.Size(242, 22)
        Me.dtp_1day.TabIndex = 12
        Me.dtp_1day.Visible = False
        '
        'bt_reset_alarm
        '
        Me.bt_reset_alarm.Animated = True
        Me.bt_reset_alarm.BackColor = System.Drawing.Color.Transparent
        Me.bt_reset_alarm.BorderRadius = 5
        Me.bt_reset_alarm.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_reset_alarm.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_reset_alarm.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_reset_alarm.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_reset_alarm.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_reset_alarm.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_reset_alarm.ForeColor = System.Drawing.Color.White
        Me.bt_reset_alarm.Location = New System.Drawing.Point(117, 13)
        Me.bt_reset_alarm.Name = "bt_reset_alarm"
        Me.bt_reset_alarm.Size = New System.Drawing.Size(288, 28)
        Me.bt_reset_alarm.TabIndex = 7
        Me.bt_reset_alarm.Text = "Reset the Alarm"
        Me.bt_reset_alarm.Visible = False
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle1.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn6.HeaderText = "Time"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'State
        '
        DataGridViewCellStyle2.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.State.DefaultCellStyle = DataGridViewCellStyle2
        Me.State.HeaderText = "State"
        Me.State.MinimumWidth = 6
        Me.State.Name = "State"
        Me.State.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle3.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn5.HeaderText = "Username"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'userid
        '
        Me.userid.HeaderText = "userid"
        Me.userid.MinimumWidth = 6
        Me.userid.Name = "userid"
        Me.userid.ReadOnly = True
        Me.userid.Visible = False
        '
        'dgv_logon
        '
        Me.dgv_logon.AllowUserToAddRows = False
        Me.dgv_logon.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.dgv_logon.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv_logon.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_logon.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.[Single]
        Me.dgv_logon.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_logon.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgv_logon.ColumnHeadersHeight = 27
        Me.dgv_logon.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.[EnableResizing]
        Me.dgv_logon.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.userid, Me.DataGridViewTextBoxColumn5, Me.State, Me.DataGridViewTextBoxColumn6})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(252, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_logon.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgv_logon.GridColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.dgv_logon.Location = New System.Drawing.Point(698, 332)
        Me.dgv_logon.MultiSelect = False
        Me.dgv_logon.Name = "dgv_logon"
        Me.dgv_logon.ReadOnly = True
        Me.dgv_logon.RowHeadersVisible = False
        Me.dgv_logon.RowHeadersWidth = 51
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.dgv_logon.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgv_logon.RowTemplate.Height = 50
        Me.dgv_logon.ShowCellErrors = False
        Me.dgv_logon.ShowEditingIcon = False
        Me.dgv_logon.ShowRowErrors = False
        Me.dgv_logon.Size = New System.Drawing.Size(615, 217)
        Me.dgv_logon.TabIndex = 15
        Me.dgv_logon.Theme = Guna.UI2.WinForms.Enums.DataGridViewPresetThemes.Custom
        Me.dgv_logon.ThemeStyle.AlternatingRowsStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.dgv_logon.ThemeStyle.AlternatingRowsStyle.Font = Nothing
        Me.dgv_logon.ThemeStyle.AlternatingRowsStyle.ForeColor = System.Drawing.Color.Empty
        Me.dgv_logon.ThemeStyle.AlternatingRowsStyle.SelectionBackColor = System.Drawing.Color.Empty
        Me.dgv_logon.ThemeStyle.AlternatingRowsStyle.SelectionForeColor = System.Drawing.Color.Empty
        Me.dgv_logon.ThemeStyle.BackColor = System.Drawing.Color.White
        Me.dgv_logon.ThemeStyle.GridColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.dgv_logon.ThemeStyle.HeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.dgv_logon.ThemeStyle.HeaderStyle.BorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgv_logon.ThemeStyle.HeaderStyle.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.dgv_logon.ThemeStyle.HeaderStyle.ForeColor = System.Drawing.Color.White
        Me.dgv_logon.ThemeStyle.HeaderStyle.HeaightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.[EnableResizing]
        Me.dgv_logon.ThemeStyle.HeaderStyle.Height = 27
        Me.dgv_logon.ThemeStyle.ReadOnly = True
        Me.dgv_logon.ThemeStyle.RowsStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.dgv_logon.ThemeStyle.RowsStyle.BorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.[Single]
        Me.dgv_logon.ThemeStyle.RowsStyle.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv_logon.ThemeStyle.RowsStyle.ForeColor = System.Drawing.Color.Black
        Me.dgv_logon.ThemeStyle.RowsStyle.Height = 50
        Me.dgv_logon.ThemeStyle.RowsStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.dgv_logon.ThemeStyle.RowsStyle.SelectionForeColor = System.Drawing.Color.Black
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(699, 294)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(614, 25)
        Me.Label4.TabIndex = 86
        Me.Label4.Text = "Last Logons"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle8.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn3.HeaderText = "Last Logon"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle9.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn2.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'dgv_user
        '
        Me.dgv_user.AllowUserToAddRows = False
        Me.dgv_user.AllowUserToDeleteRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle10.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.dgv_user.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgv_user.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_user.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.[Single]
        Me.dgv_user.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_user.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgv_user.ColumnHeadersHeight = 27
        Me.dgv_user.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.[EnableResizing]
        Me.dgv_user.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(252, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_user.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgv_user.GridColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.dgv_user.Location = New System.Drawing.Point(134, 329)
        Me.dgv_user.MultiSelect = False
        Me.dgv_user.Name = "dgv_user"
        Me.dgv_user.ReadOnly = True
        Me.dgv_user.RowHeadersVisible = False
        Me.dgv_user.RowHeadersWidth = 51
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.dgv_user.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgv_user.RowTemplate.Height = 50
        Me.dgv_user.ShowCellErrors = False
        Me.dgv_user.ShowEditingIcon = False
        Me.dgv_user.ShowRowErrors = False
        Me.dgv_user.Size = New System.Drawing.Size(440, 217)
        Me.dgv_user.TabIndex = 14
        Me.dgv_user.Theme = Guna.UI2.WinForms.Enums.DataGridViewPresetThemes.Custom
        Me.dgv_user.ThemeStyle.AlternatingRowsStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.dgv_user.ThemeStyle.AlternatingRowsStyle.Font = Nothing
        Me.dgv_user.ThemeStyle.AlternatingRowsStyle.ForeColor = System.Drawing.Color.Empty
        Me.dgv_user.ThemeStyle.AlternatingRowsStyle.SelectionBackColor = System.Drawing.Color.Empty
        Me.dgv_user.ThemeStyle.AlternatingRowsStyle.SelectionForeColor = System.Drawing.Color.Empty
        Me.dgv_user.ThemeStyle.BackColor = System.Drawing.Color.White
        Me.dgv_user.ThemeStyle.GridColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.dgv_user.ThemeStyle.HeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.dgv_user.ThemeStyle.HeaderStyle.BorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgv_user.ThemeStyle.HeaderStyle.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.dgv_user.ThemeStyle.HeaderStyle.ForeColor = System.Drawing.Color.White
        Me.dgv_user.ThemeStyle.HeaderStyle.HeaightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.[EnableResizing]
        Me.dgv_user.ThemeStyle.HeaderStyle.Height = 27
        Me.dgv_user.ThemeStyle.ReadOnly = True
        Me.dgv_user.ThemeStyle.RowsStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.dgv_user.ThemeStyle.RowsStyle.BorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.[Single]
        Me.dgv_user.ThemeStyle.RowsStyle.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv_user.ThemeStyle.RowsStyle.ForeColor = System.Drawing.Color.Black
        Me.dgv_user.ThemeStyle.RowsStyle.Height = 50
        Me.dgv_user.ThemeStyle.RowsStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.dgv_user.ThemeStyle.RowsStyle.SelectionForeColor = System.Drawing.Color.Black
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(135, 294)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(439, 25)
        Me.Label3.TabIndex = 84
        Me.Label3.Text = "Userlist"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bt_rds_services
        '
        Me.bt_rds_services.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bt_rds_services.BackColor = System.Drawing.Color.Transparent
        Me.bt_rds_services.BorderRadius = 5
        Me.bt_rds_services.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_rds_services.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_rds_services.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_rds_services.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_rds_services.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_rds_services.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_rds_services.ForeColor = System.Drawing.Color.White
        Me.bt_rds_services.Location = New System.Drawing.Point(323, 590)
        Me.bt_rds_services.Name = "bt_rds_services"
        Me.bt_rds_services.Size = New System.Drawing.Size(204, 65)
        Me.bt_rds_services.TabIndex = 2
        Me.bt_rds_services.Text = "RDS Services"
        '
        'bt_settings
        '
        Me.bt_settings.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bt_settings.BackColor = System.Drawing.Color.Transparent
        Me.bt_settings.BorderRadius = 5
        Me.bt_settings.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_settings.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_settings.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_settings.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_settings.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_settings.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_settings.ForeColor = System.Drawing.Color.White
        Me.bt_settings.Location = New System.Drawing.Point(113, 590)
        Me.bt_settings.Name = "bt_settings"
        Me.bt_settings.Size = New System.Drawing.Size(204, 65)
        Me.bt_settings.TabIndex = 1
        Me.bt_settings.Text = "Settings"
        '
        'FR_Analyse_RDS
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1379, 663)
        Me.Controls.Add(Me.bt_settings)
        Me.Controls.Add(Me.bt_rds_services)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dgv_logon)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dgv_user)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.bt_refresh1)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.bt_mail_aktiv)
        Me.Controls.Add(Me.bt_sensor_aktiv)
        Me.Controls.Add(Me.bt_sensor_delete)
        Me.Controls.Add(Me.dtp_1day)
        Me.Controls.Add(Me.bt_reset_alarm)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FR_Analyse_RDS"
        Me.Text = "Remote Desktop Services"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.dgv_logon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_user, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents bt_day100 As Button
    Friend WithEvents bt_day30 As Button
    Friend WithEvents bt_day7 As Button
    Friend WithEvents bt_day1 As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents GunaChart1 As Guna.Charts.WinForms.GunaChart
    Friend WithEvents GunaSplineDataset1 As Guna.Charts.WinForms.GunaSplineDataset
    Friend WithEvents Label2 As Label
    Friend WithEvents bt_refresh1 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents GunaBarDataset1 As Guna.Charts.WinForms.GunaBarDataset
    Friend WithEvents bt_mail_aktiv As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_sensor_aktiv As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_sensor_delete As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents dtp_1day As DateTimePicker
    Friend WithEvents bt_reset_alarm As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents State As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents userid As DataGridViewTextBoxColumn
    Friend WithEvents dgv_logon As Guna.UI2.WinForms.Guna2DataGridView
    Friend WithEvents Label4 As Label
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents dgv_user As Guna.UI2.WinForms.Guna2DataGridView
    Friend WithEvents Label3 As Label
    Friend WithEvents bt_rds_services As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_settings As Guna.UI2.WinForms.Guna2Button
End Class
