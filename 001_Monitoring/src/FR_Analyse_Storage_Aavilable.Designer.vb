<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FR_Analyse_Storage_Aavilable
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim ChartFont2 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim ChartFont3 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim ChartFont4 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim ChartFont5 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim Grid3 As Guna.Charts.WinForms.Grid = New Guna.Charts.WinForms.Grid()
        Dim Tick3 As Guna.Charts.WinForms.Tick = New Guna.Charts.WinForms.Tick()
        Dim ChartFont8 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim Grid4 As Guna.Charts.WinForms.Grid = New Guna.Charts.WinForms.Grid()
        Dim Tick4 As Guna.Charts.WinForms.Tick = New Guna.Charts.WinForms.Tick()
        Dim ChartFont9 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim Grid5 As Guna.Charts.WinForms.Grid = New Guna.Charts.WinForms.Grid()
        Dim PointLabel1 As Guna.Charts.WinForms.PointLabel = New Guna.Charts.WinForms.PointLabel()
        Dim ChartFont17 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim Tick5 As Guna.Charts.WinForms.Tick = New Guna.Charts.WinForms.Tick()
        Dim ChartFont1 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim ChartFont6 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim ChartFont7 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim ChartFont10 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim ChartFont11 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim Grid2 As Guna.Charts.WinForms.Grid = New Guna.Charts.WinForms.Grid()
        Dim Tick2 As Guna.Charts.WinForms.Tick = New Guna.Charts.WinForms.Tick()
        Dim ChartFont12 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim Grid6 As Guna.Charts.WinForms.Grid = New Guna.Charts.WinForms.Grid()
        Dim Tick6 As Guna.Charts.WinForms.Tick = New Guna.Charts.WinForms.Tick()
        Dim ChartFont13 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim Grid7 As Guna.Charts.WinForms.Grid = New Guna.Charts.WinForms.Grid()
        Dim PointLabel2 As Guna.Charts.WinForms.PointLabel = New Guna.Charts.WinForms.PointLabel()
        Dim ChartFont19 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim Tick7 As Guna.Charts.WinForms.Tick = New Guna.Charts.WinForms.Tick()
        Dim ChartFont14 As Guna.Charts.WinForms.ChartFont = New Guna.Charts.WinForms.ChartFont()
        Dim ComponentResourceManager1 As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(FR_Analyse_Storage_Aavilable))
        Panel1 = New Panel()
        bt_day100 = New Button()
        bt_day30 = New Button()
        bt_day7 = New Button()
        bt_day1 = New Button()
        Panel2 = New Panel()
        GunaChart1 = New Guna.Charts.WinForms.GunaChart()
        GunaSplineDataset1 = New Guna.Charts.WinForms.GunaSplineDataset()
        GunaSplineDataset2 = New Guna.Charts.WinForms.GunaSplineDataset()
        Label2 = New Label()
        lb1 = New Label()
        Panel3 = New Panel()
        GunaChart2 = New Guna.Charts.WinForms.GunaChart()
        GunaSplineDataset3 = New Guna.Charts.WinForms.GunaSplineDataset()
        GunaSplineDataset4 = New Guna.Charts.WinForms.GunaSplineDataset()
        bt_close = New Guna.UI2.WinForms.Guna2Button()
        bt_sensor_delete = New Guna.UI2.WinForms.Guna2Button()
        bt_sensor_aktiv = New Guna.UI2.WinForms.Guna2Button()
        bt_mail_aktiv = New Guna.UI2.WinForms.Guna2Button()
        bt_settings = New Guna.UI2.WinForms.Guna2Button()
        GunaBarDataset1 = New Guna.Charts.WinForms.GunaBarDataset()
        bt_refresh1 = New Guna.UI2.WinForms.Guna2Button()
        dtp_1day = New DateTimePicker()
        bt_reset_alarm = New Guna.UI2.WinForms.Guna2Button()
        bt_treesize = New Guna.UI2.WinForms.Guna2Button()
        Panel1.SuspendLayout()
        Panel2.SuspendLayout()
        Panel3.SuspendLayout()
        SuspendLayout()
        ' 
        ' Panel1
        ' 
        Panel1.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        Panel1.BackColor = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        Panel1.Controls.Add(bt_day100)
        Panel1.Controls.Add(bt_day30)
        Panel1.Controls.Add(bt_day7)
        Panel1.Controls.Add(bt_day1)
        Panel1.Location = New Point(-10, -8)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(97, 649)
        Panel1.TabIndex = 5
        ' 
        ' bt_day100
        ' 
        bt_day100.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        bt_day100.FlatStyle = FlatStyle.Flat
        bt_day100.ForeColor = Color.White
        bt_day100.Location = New Point(22, 344)
        bt_day100.Name = "bt_day100"
        bt_day100.Size = New Size(59, 66)
        bt_day100.TabIndex = 10
        bt_day100.Text = "100 Days"
        bt_day100.UseVisualStyleBackColor = True
        ' 
        ' bt_day30
        ' 
        bt_day30.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        bt_day30.FlatStyle = FlatStyle.Flat
        bt_day30.ForeColor = Color.White
        bt_day30.Location = New Point(22, 243)
        bt_day30.Name = "bt_day30"
        bt_day30.Size = New Size(59, 66)
        bt_day30.TabIndex = 9
        bt_day30.Text = "30 Days"
        bt_day30.UseVisualStyleBackColor = True
        ' 
        ' bt_day7
        ' 
        bt_day7.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        bt_day7.BackColor = Color.FromArgb(CByte(179), CByte(230), CByte(251))
        bt_day7.FlatStyle = FlatStyle.Flat
        bt_day7.ForeColor = Color.White
        bt_day7.Location = New Point(22, 138)
        bt_day7.Name = "bt_day7"
        bt_day7.Size = New Size(59, 66)
        bt_day7.TabIndex = 8
        bt_day7.Text = "10 Days"
        bt_day7.UseVisualStyleBackColor = False
        ' 
        ' bt_day1
        ' 
        bt_day1.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        bt_day1.FlatStyle = FlatStyle.Flat
        bt_day1.ForeColor = Color.White
        bt_day1.Location = New Point(22, 34)
        bt_day1.Name = "bt_day1"
        bt_day1.Size = New Size(59, 66)
        bt_day1.TabIndex = 7
        bt_day1.Text = "1 Day"
        bt_day1.UseVisualStyleBackColor = True
        ' 
        ' Panel2
        ' 
        Panel2.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Panel2.AutoScroll = True
        Panel2.BackColor = Color.FromArgb(CByte(96), CByte(179), CByte(206))
        Panel2.Controls.Add(GunaChart1)
        Panel2.Controls.Add(Label2)
        Panel2.Location = New Point(108, 36)
        Panel2.Name = "Panel2"
        Panel2.Size = New Size(1247, 217)
        Panel2.TabIndex = 6
        ' 
        ' GunaChart1
        ' 
        GunaChart1.AutoScroll = True
        GunaChart1.BackColor = Color.White
        GunaChart1.Datasets.AddRange(New Guna.Charts.Interfaces.IGunaDataset() {GunaSplineDataset1, GunaSplineDataset2})
        GunaChart1.Dock = DockStyle.Fill
        ChartFont2.FontName = "Arial"
        GunaChart1.Legend.LabelFont = ChartFont2
        GunaChart1.Location = New Point(0, 25)
        GunaChart1.Misc.BarCornerRadius = 5
        GunaChart1.Name = "GunaChart1"
        GunaChart1.Size = New Size(1247, 192)
        GunaChart1.TabIndex = 27
        ChartFont3.FontName = "Arial"
        ChartFont3.Size = 12
        ChartFont3.Style = Guna.Charts.WinForms.ChartFontStyle.Bold
        GunaChart1.Title.Font = ChartFont3
        ChartFont4.FontName = "Arial"
        GunaChart1.Tooltips.BodyFont = ChartFont4
        ChartFont5.FontName = "Arial"
        ChartFont5.Size = 9
        ChartFont5.Style = Guna.Charts.WinForms.ChartFontStyle.Bold
        GunaChart1.Tooltips.TitleFont = ChartFont5
        Grid3.Color = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        Grid3.ZeroLineColor = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        GunaChart1.XAxes.GridLines = Grid3
        ChartFont8.FontName = "Arial"
        Tick3.Font = ChartFont8
        Tick3.ForeColor = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        GunaChart1.XAxes.Ticks = Tick3
        Grid4.Color = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        Grid4.ZeroLineColor = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        GunaChart1.YAxes.GridLines = Grid4
        ChartFont9.FontName = "Arial"
        Tick4.Font = ChartFont9
        Tick4.ForeColor = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        GunaChart1.YAxes.Ticks = Tick4
        Grid5.Color = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        Grid5.ZeroLineColor = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        GunaChart1.ZAxes.GridLines = Grid5
        ChartFont17.FontName = "Arial"
        PointLabel1.Font = ChartFont17
        GunaChart1.ZAxes.PointLabels = PointLabel1
        ChartFont1.FontName = "Arial"
        Tick5.Font = ChartFont1
        GunaChart1.ZAxes.Ticks = Tick5
        ' 
        ' GunaSplineDataset1
        ' 
        GunaSplineDataset1.BorderColor = Color.Empty
        GunaSplineDataset1.FillColor = Color.FromArgb(CByte(95), CByte(0), CByte(153), CByte(255))
        GunaSplineDataset1.Label = "Free Space"
        GunaSplineDataset1.PointBorderColors.AddRange(New Color() {Color.FromArgb(CByte(3), CByte(169), CByte(243))})
        GunaSplineDataset1.PointFillColors.AddRange(New Color() {Color.FromArgb(CByte(3), CByte(169), CByte(243))})
        GunaSplineDataset1.TargetChart = GunaChart1
        ' 
        ' GunaSplineDataset2
        ' 
        GunaSplineDataset2.BorderColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        GunaSplineDataset2.BorderWidth = 1
        GunaSplineDataset2.FillColor = Color.Transparent
        GunaSplineDataset2.Label = "Alarm"
        GunaSplineDataset2.PointBorderWidth = 0
        GunaSplineDataset2.PointRadius = 0
        GunaSplineDataset2.TargetChart = GunaChart1
        ' 
        ' Label2
        ' 
        Label2.BackColor = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        Label2.Dock = DockStyle.Top
        Label2.ForeColor = Color.White
        Label2.Location = New Point(0, 0)
        Label2.Name = "Label2"
        Label2.Size = New Size(1247, 25)
        Label2.TabIndex = 8
        Label2.Text = "Free Space"
        Label2.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lb1
        ' 
        lb1.BackColor = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        lb1.Dock = DockStyle.Top
        lb1.ForeColor = Color.White
        lb1.Location = New Point(0, 0)
        lb1.Name = "lb1"
        lb1.Size = New Size(1247, 31)
        lb1.TabIndex = 7
        lb1.Text = "Difference"
        lb1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Panel3
        ' 
        Panel3.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Panel3.Controls.Add(GunaChart2)
        Panel3.Controls.Add(lb1)
        Panel3.Location = New Point(108, 259)
        Panel3.Name = "Panel3"
        Panel3.Size = New Size(1247, 217)
        Panel3.TabIndex = 8
        ' 
        ' GunaChart2
        ' 
        GunaChart2.BackColor = Color.White
        GunaChart2.Datasets.AddRange(New Guna.Charts.Interfaces.IGunaDataset() {GunaSplineDataset3, GunaSplineDataset4})
        GunaChart2.Dock = DockStyle.Fill
        ChartFont6.FontName = "Arial"
        GunaChart2.Legend.LabelFont = ChartFont6
        GunaChart2.Location = New Point(0, 31)
        GunaChart2.Misc.BarCornerRadius = 5
        GunaChart2.Name = "GunaChart2"
        GunaChart2.Size = New Size(1247, 186)
        GunaChart2.TabIndex = 28
        ChartFont7.FontName = "Arial"
        ChartFont7.Size = 12
        ChartFont7.Style = Guna.Charts.WinForms.ChartFontStyle.Bold
        GunaChart2.Title.Font = ChartFont7
        ChartFont10.FontName = "Arial"
        GunaChart2.Tooltips.BodyFont = ChartFont10
        ChartFont11.FontName = "Arial"
        ChartFont11.Size = 9
        ChartFont11.Style = Guna.Charts.WinForms.ChartFontStyle.Bold
        GunaChart2.Tooltips.TitleFont = ChartFont11
        Grid2.Color = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        Grid2.ZeroLineColor = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        GunaChart2.XAxes.GridLines = Grid2
        ChartFont13.FontName = "Arial"
        Tick2.Font = ChartFont13
        Tick2.ForeColor = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        GunaChart2.XAxes.Ticks = Tick2
        Grid6.Color = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        Grid6.ZeroLineColor = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        GunaChart2.YAxes.GridLines = Grid6
        ChartFont19.FontName = "Arial"
        Tick6.Font = ChartFont19
        Tick6.ForeColor = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        GunaChart2.YAxes.Ticks = Tick6
        Grid7.Color = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        Grid7.ZeroLineColor = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        GunaChart2.ZAxes.GridLines = Grid7
        ChartFont12.FontName = "Arial"
        PointLabel2.Font = ChartFont12
        GunaChart2.ZAxes.PointLabels = PointLabel2
        ChartFont14.FontName = "Arial"
        Tick7.Font = ChartFont14
        GunaChart2.ZAxes.Ticks = Tick7
        ' 
        ' GunaSplineDataset3
        ' 
        GunaSplineDataset3.BorderColor = Color.Empty
        GunaSplineDataset3.FillColor = Color.Empty
        GunaSplineDataset3.Label = "Difference"
        GunaSplineDataset3.PointBorderColors.AddRange(New Color() {Color.FromArgb(CByte(3), CByte(169), CByte(243))})
        GunaSplineDataset3.PointFillColors.AddRange(New Color() {Color.FromArgb(CByte(3), CByte(169), CByte(243))})
        GunaSplineDataset3.TargetChart = GunaChart2
        ' 
        ' GunaSplineDataset4
        ' 
        GunaSplineDataset4.BorderColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        GunaSplineDataset4.BorderWidth = 1
        GunaSplineDataset4.FillColor = Color.Transparent
        GunaSplineDataset4.Label = "Null"
        GunaSplineDataset4.PointBorderWidth = 0
        GunaSplineDataset4.PointRadius = 0
        GunaSplineDataset4.TargetChart = GunaChart2
        ' 
        ' bt_close
        ' 
        bt_close.Anchor = AnchorStyles.Bottom
        bt_close.BackColor = Color.Transparent
        bt_close.BorderRadius = 5
        bt_close.DisabledState.BorderColor = Color.DarkGray
        bt_close.DisabledState.CustomBorderColor = Color.DarkGray
        bt_close.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        bt_close.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        bt_close.FillColor = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        bt_close.Font = New Font("Segoe UI", 10.2F)
        bt_close.ForeColor = Color.White
        bt_close.Location = New Point(1140, 550)
        bt_close.Name = "bt_close"
        bt_close.Size = New Size(204, 65)
        bt_close.TabIndex = 5
        bt_close.Text = "Close"
        ' 
        ' bt_sensor_delete
        ' 
        bt_sensor_delete.Anchor = AnchorStyles.Bottom
        bt_sensor_delete.BackColor = Color.Transparent
        bt_sensor_delete.BorderRadius = 5
        bt_sensor_delete.DisabledState.BorderColor = Color.DarkGray
        bt_sensor_delete.DisabledState.CustomBorderColor = Color.DarkGray
        bt_sensor_delete.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        bt_sensor_delete.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        bt_sensor_delete.FillColor = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        bt_sensor_delete.Font = New Font("Segoe UI", 10.2F)
        bt_sensor_delete.ForeColor = Color.White
        bt_sensor_delete.Location = New Point(885, 550)
        bt_sensor_delete.Name = "bt_sensor_delete"
        bt_sensor_delete.Size = New Size(204, 65)
        bt_sensor_delete.TabIndex = 4
        bt_sensor_delete.Text = "Delete Sensor"
        ' 
        ' bt_sensor_aktiv
        ' 
        bt_sensor_aktiv.Anchor = AnchorStyles.Bottom
        bt_sensor_aktiv.BackColor = Color.Transparent
        bt_sensor_aktiv.BorderRadius = 5
        bt_sensor_aktiv.DisabledState.BorderColor = Color.DarkGray
        bt_sensor_aktiv.DisabledState.CustomBorderColor = Color.DarkGray
        bt_sensor_aktiv.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        bt_sensor_aktiv.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        bt_sensor_aktiv.FillColor = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        bt_sensor_aktiv.Font = New Font("Segoe UI", 10.2F)
        bt_sensor_aktiv.ForeColor = Color.White
        bt_sensor_aktiv.Location = New Point(621, 550)
        bt_sensor_aktiv.Name = "bt_sensor_aktiv"
        bt_sensor_aktiv.Size = New Size(204, 65)
        bt_sensor_aktiv.TabIndex = 3
        bt_sensor_aktiv.Text = "Disable Sensor"
        ' 
        ' bt_mail_aktiv
        ' 
        bt_mail_aktiv.Anchor = AnchorStyles.Bottom
        bt_mail_aktiv.BackColor = Color.Transparent
        bt_mail_aktiv.BorderRadius = 5
        bt_mail_aktiv.DisabledState.BorderColor = Color.DarkGray
        bt_mail_aktiv.DisabledState.CustomBorderColor = Color.DarkGray
        bt_mail_aktiv.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        bt_mail_aktiv.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        bt_mail_aktiv.FillColor = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        bt_mail_aktiv.Font = New Font("Segoe UI", 10.2F)
        bt_mail_aktiv.ForeColor = Color.White
        bt_mail_aktiv.Location = New Point(365, 550)
        bt_mail_aktiv.Name = "bt_mail_aktiv"
        bt_mail_aktiv.Size = New Size(204, 65)
        bt_mail_aktiv.TabIndex = 2
        bt_mail_aktiv.Text = "Disable Mail Notification"
        ' 
        ' bt_settings
        ' 
        bt_settings.Anchor = AnchorStyles.Bottom
        bt_settings.BackColor = Color.Transparent
        bt_settings.BorderRadius = 5
        bt_settings.DisabledState.BorderColor = Color.DarkGray
        bt_settings.DisabledState.CustomBorderColor = Color.DarkGray
        bt_settings.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        bt_settings.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        bt_settings.FillColor = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        bt_settings.Font = New Font("Segoe UI", 10.2F)
        bt_settings.ForeColor = Color.White
        bt_settings.Location = New Point(129, 550)
        bt_settings.Name = "bt_settings"
        bt_settings.Size = New Size(204, 65)
        bt_settings.TabIndex = 1
        bt_settings.Text = "Settings"
        ' 
        ' GunaBarDataset1
        ' 
        GunaBarDataset1.BarPercentage = 1F
        GunaBarDataset1.BorderColors.AddRange(New Color() {Color.FromArgb(CByte(3), CByte(169), CByte(243))})
        GunaBarDataset1.BorderWidth = 1
        GunaBarDataset1.FillColors.AddRange(New Color() {Color.FromArgb(CByte(95), CByte(0), CByte(153), CByte(255))})
        GunaBarDataset1.Label = "Difference"
        ' 
        ' bt_refresh1
        ' 
        bt_refresh1.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        bt_refresh1.Animated = True
        bt_refresh1.BackColor = Color.Transparent
        bt_refresh1.BorderRadius = 5
        bt_refresh1.DisabledState.BorderColor = Color.DarkGray
        bt_refresh1.DisabledState.CustomBorderColor = Color.DarkGray
        bt_refresh1.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        bt_refresh1.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        bt_refresh1.FillColor = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        bt_refresh1.Font = New Font("Segoe UI", 10.2F)
        bt_refresh1.ForeColor = Color.White
        bt_refresh1.Location = New Point(1167, 4)
        bt_refresh1.Name = "bt_refresh1"
        bt_refresh1.Size = New Size(126, 26)
        bt_refresh1.TabIndex = 12
        bt_refresh1.Text = "Refresh"
        bt_refresh1.Visible = False
        ' 
        ' dtp_1day
        ' 
        dtp_1day.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        dtp_1day.CalendarMonthBackground = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        dtp_1day.Location = New Point(905, 5)
        dtp_1day.Name = "dtp_1day"
        dtp_1day.Size = New Size(242, 22)
        dtp_1day.TabIndex = 11
        dtp_1day.Visible = False
        ' 
        ' bt_reset_alarm
        ' 
        bt_reset_alarm.Animated = True
        bt_reset_alarm.BackColor = Color.Transparent
        bt_reset_alarm.BorderRadius = 5
        bt_reset_alarm.DisabledState.BorderColor = Color.DarkGray
        bt_reset_alarm.DisabledState.CustomBorderColor = Color.DarkGray
        bt_reset_alarm.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        bt_reset_alarm.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        bt_reset_alarm.FillColor = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        bt_reset_alarm.Font = New Font("Segoe UI", 10.2F)
        bt_reset_alarm.ForeColor = Color.White
        bt_reset_alarm.Location = New Point(108, 4)
        bt_reset_alarm.Name = "bt_reset_alarm"
        bt_reset_alarm.Size = New Size(288, 28)
        bt_reset_alarm.TabIndex = 6
        bt_reset_alarm.Text = "Reset the Alarm"
        bt_reset_alarm.Visible = False
        ' 
        ' bt_treesize
        ' 
        bt_treesize.BorderRadius = 5
        bt_treesize.FillColor = Color.FromArgb(CByte(3), CByte(169), CByte(243))
        bt_treesize.Font = New Font("Segoe UI", 10.2F)
        bt_treesize.ForeColor = Color.White
        bt_treesize.Location = New Point(410, 4)
        bt_treesize.Name = "bt_treesize"
        bt_treesize.Size = New Size(160, 28)
        bt_treesize.TabIndex = 13
        bt_treesize.Text = "TreeSize"
        ' 
        ' FR_Analyse_Storage_Aavilable
        ' 
        AutoScaleMode = AutoScaleMode.None
        BackColor = Color.White
        ClientSize = New Size(1378, 627)
        Controls.Add(bt_reset_alarm)
        Controls.Add(bt_treesize)
        Controls.Add(dtp_1day)
        Controls.Add(bt_refresh1)
        Controls.Add(bt_settings)
        Controls.Add(bt_mail_aktiv)
        Controls.Add(bt_sensor_aktiv)
        Controls.Add(bt_sensor_delete)
        Controls.Add(bt_close)
        Controls.Add(Panel3)
        Controls.Add(Panel2)
        Controls.Add(Panel1)
        Icon = CType(ComponentResourceManager1.GetObject("$this.Icon"), Icon)
        Name = "FR_Analyse_Storage_Aavilable"
        Text = "Storage Available"
        Panel1.ResumeLayout(False)
        Panel2.ResumeLayout(False)
        Panel3.ResumeLayout(False)
        ResumeLayout(False)
    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents lb1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents bt_day30 As Button
    Friend WithEvents bt_day7 As Button
    Friend WithEvents bt_day1 As Button
    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_sensor_delete As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_sensor_aktiv As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_mail_aktiv As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_settings As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents GunaChart1 As Guna.Charts.WinForms.GunaChart
    Friend WithEvents GunaSplineDataset2 As Guna.Charts.WinForms.GunaSplineDataset
    Friend WithEvents GunaSplineDataset1 As Guna.Charts.WinForms.GunaSplineDataset
    Friend WithEvents GunaChart2 As Guna.Charts.WinForms.GunaChart
    Friend WithEvents GunaBarDataset1 As Guna.Charts.WinForms.GunaBarDataset
    Friend WithEvents GunaSplineDataset3 As Guna.Charts.WinForms.GunaSplineDataset
    Friend WithEvents GunaSplineDataset4 As Guna.Charts.WinForms.GunaSplineDataset
    Friend WithEvents bt_refresh1 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents dtp_1day As DateTimePicker
    Friend WithEvents bt_day100 As Button
    Friend WithEvents bt_reset_alarm As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_treesize As Guna.UI2.WinForms.Guna2Button
End Class
