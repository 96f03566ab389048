<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FR_Analyse_Network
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_Analyse_Network))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.bt_day100 = New System.Windows.Forms.Button()
        Me.bt_day30 = New System.Windows.Forms.Button()
        Me.bt_day7 = New System.Windows.Forms.Button()
        Me.bt_day1 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GunaChart1 = New Guna.Charts.WinForms.GunaChart()
        Me.GunaSplineDataset1 = New Guna.Charts.WinForms.GunaSplineDataset()
        Me.GunaSplineDataset3 = New Guna.Charts.WinForms.GunaSplineDataset()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.bt_refresh1 = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_sensor_aktiv = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_sensor_delete = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.GunaBarDataset1 = New Guna.Charts.WinForms.GunaBarDataset()
        Me.dtp_1day = New System.Windows.Forms.DateTimePicker()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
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
        Me.Panel1.Location = New System.Drawing.Point(-1, -7)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(97, 649)
        Me.Panel1.TabIndex = 40
        '
        'bt_day100
        '
        Me.bt_day100.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_day100.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_day100.ForeColor = System.Drawing.Color.White
        Me.bt_day100.Location = New System.Drawing.Point(22, 344)
        Me.bt_day100.Name = "bt_day100"
        Me.bt_day100.Size = New System.Drawing.Size(59, 66)
        Me.bt_day100.TabIndex = 7
        Me.bt_day100.Text = "100 Days"
        Me.bt_day100.UseVisualStyleBackColor = True
        '
        'bt_day30
        '
        Me.bt_day30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_day30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_day30.ForeColor = System.Drawing.Color.White
        Me.bt_day30.Location = New System.Drawing.Point(22, 243)
        Me.bt_day30.Name = "bt_day30"
        Me.bt_day30.Size = New System.Drawing.Size(59, 66)
        Me.bt_day30.TabIndex = 6
        Me.bt_day30.Text = "30 Days"
        Me.bt_day30.UseVisualStyleBackColor = True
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
        Me.bt_day7.TabIndex = 5
        Me.bt_day7.Text = "10 Days"
        Me.bt_day7.UseVisualStyleBackColor = False
        '
        'bt_day1
        '
        Me.bt_day1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_day1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_day1.ForeColor = System.Drawing.Color.White
        Me.bt_day1.Location = New System.Drawing.Point(22, 34)
        Me.bt_day1.Name = "bt_day1"
        Me.bt_day1.Size = New System.Drawing.Size(59, 66)
        Me.bt_day1.TabIndex = 4
        Me.bt_day1.Text = "1 Day"
        Me.bt_day1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.AutoScroll = True
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.Panel2.Controls.Add(Me.GunaChart1)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(117, 40)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1247, 217)
        Me.Panel2.TabIndex = 41
        '
        'GunaChart1
        '
        Me.GunaChart1.AutoScroll = True
        Me.GunaChart1.BackColor = System.Drawing.Color.White
        Me.GunaChart1.Datasets.AddRange(New Guna.Charts.Interfaces.IGunaDataset() {Me.GunaSplineDataset1, Me.GunaSplineDataset3})
        Me.GunaChart1.Dock = System.Windows.Forms.DockStyle.Fill
        ChartFont1.FontName = "Arial"
        Me.GunaChart1.Legend.LabelFont = ChartFont1
        Me.GunaChart1.Location = New System.Drawing.Point(0, 25)
        Me.GunaChart1.Misc.BarCornerRadius = 5
        Me.GunaChart1.Name = "GunaChart1"
        Me.GunaChart1.Size = New System.Drawing.Size(1247, 192)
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
        Me.GunaSplineDataset1.Label = "Download"
        Me.GunaSplineDataset1.PointBorderColors.AddRange(New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))})
        Me.GunaSplineDataset1.PointFillColors.AddRange(New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))})
        Me.GunaSplineDataset1.TargetChart = Me.GunaChart1
        '
        'GunaSplineDataset3
        '
        Me.GunaSplineDataset3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GunaSplineDataset3.FillColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GunaSplineDataset3.Label = "Upload"
        Me.GunaSplineDataset3.PointBorderColors.AddRange(New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(0, Byte), Integer))})
        Me.GunaSplineDataset3.PointFillColors.AddRange(New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(0, Byte), Integer))})
        Me.GunaSplineDataset3.TargetChart = Me.GunaChart1
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1247, 25)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Network"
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
        Me.bt_refresh1.Location = New System.Drawing.Point(1176, 8)
        Me.bt_refresh1.Name = "bt_refresh1"
        Me.bt_refresh1.Size = New System.Drawing.Size(126, 26)
        Me.bt_refresh1.TabIndex = 9
        Me.bt_refresh1.Text = "Refresh"
        Me.bt_refresh1.Visible = False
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
        Me.bt_sensor_aktiv.Location = New System.Drawing.Point(120, 553)
        Me.bt_sensor_aktiv.Name = "bt_sensor_aktiv"
        Me.bt_sensor_aktiv.Size = New System.Drawing.Size(204, 65)
        Me.bt_sensor_aktiv.TabIndex = 1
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
        Me.bt_sensor_delete.Location = New System.Drawing.Point(623, 553)
        Me.bt_sensor_delete.Name = "bt_sensor_delete"
        Me.bt_sensor_delete.Size = New System.Drawing.Size(204, 65)
        Me.bt_sensor_delete.TabIndex = 2
        Me.bt_sensor_delete.Text = "Delete Sensor"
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
        Me.bt_close.Location = New System.Drawing.Point(1160, 553)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(204, 65)
        Me.bt_close.TabIndex = 3
        Me.bt_close.Text = "Close"
        '
        'GunaBarDataset1
        '
        Me.GunaBarDataset1.BarPercentage = 1.0R
        Me.GunaBarDataset1.BorderColors.AddRange(New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))})
        Me.GunaBarDataset1.FillColors.AddRange(New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))})
        Me.GunaBarDataset1.Label = "Difference"
        '
        'dtp_1day
        '
        Me.dtp_1day.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_1day.CalendarMonthBackground = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.dtp_1day.Location = New System.Drawing.Point(914, 8)
        Me.dtp_1day.Name = "dtp_1day"
        Me.dtp_1day.Size = New System.Drawing.Size(242, 22)
        Me.dtp_1day.TabIndex = 8
        Me.dtp_1day.Visible = False
        '
        'FR_Analyse_Network
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1379, 626)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.bt_refresh1)
        Me.Controls.Add(Me.bt_sensor_aktiv)
        Me.Controls.Add(Me.bt_sensor_delete)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.dtp_1day)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FR_Analyse_Network"
        Me.Text = "Network"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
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
    Friend WithEvents GunaSplineDataset3 As Guna.Charts.WinForms.GunaSplineDataset
    Friend WithEvents Label2 As Label
    Friend WithEvents bt_refresh1 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_sensor_aktiv As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_sensor_delete As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents GunaBarDataset1 As Guna.Charts.WinForms.GunaBarDataset
    Friend WithEvents dtp_1day As DateTimePicker
End Class
