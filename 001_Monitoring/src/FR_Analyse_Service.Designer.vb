<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FR_Analyse_Service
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_Analyse_Service))
        Me.dgv_data = New Guna.UI2.WinForms.Guna2DataGridView()
        Me.ID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Start = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Guna2PictureBox1 = New Guna.UI2.WinForms.Guna2PictureBox()
        Me.bt_mail_aktiv = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_sensor_aktiv = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_sensor_delete = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.bt_reset_alarm = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_settings = New Guna.UI2.WinForms.Guna2Button()
        CType(Me.dgv_data, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.Guna2PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgv_data
        '
        Me.dgv_data.AllowUserToAddRows = False
        Me.dgv_data.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle1.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.dgv_data.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_data.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgv_data.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.[Single]
        Me.dgv_data.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_data.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv_data.ColumnHeadersHeight = 27
        Me.dgv_data.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.dgv_data.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID1, Me.Status, Me.Start})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(252, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_data.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgv_data.GridColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.dgv_data.Location = New System.Drawing.Point(109, 82)
        Me.dgv_data.MultiSelect = False
        Me.dgv_data.Name = "dgv_data"
        Me.dgv_data.ReadOnly = True
        Me.dgv_data.RowHeadersVisible = False
        Me.dgv_data.RowHeadersWidth = 51
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.dgv_data.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv_data.RowTemplate.Height = 50
        Me.dgv_data.ShowCellErrors = False
        Me.dgv_data.ShowEditingIcon = False
        Me.dgv_data.ShowRowErrors = False
        Me.dgv_data.Size = New System.Drawing.Size(1257, 436)
        Me.dgv_data.TabIndex = 5
        Me.dgv_data.Theme = Guna.UI2.WinForms.Enums.DataGridViewPresetThemes.LightGrid
        Me.dgv_data.ThemeStyle.AlternatingRowsStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.dgv_data.ThemeStyle.AlternatingRowsStyle.Font = Nothing
        Me.dgv_data.ThemeStyle.AlternatingRowsStyle.ForeColor = System.Drawing.Color.Empty
        Me.dgv_data.ThemeStyle.AlternatingRowsStyle.SelectionBackColor = System.Drawing.Color.Empty
        Me.dgv_data.ThemeStyle.AlternatingRowsStyle.SelectionForeColor = System.Drawing.Color.Empty
        Me.dgv_data.ThemeStyle.BackColor = System.Drawing.Color.White
        Me.dgv_data.ThemeStyle.GridColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.dgv_data.ThemeStyle.HeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.dgv_data.ThemeStyle.HeaderStyle.BorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgv_data.ThemeStyle.HeaderStyle.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.dgv_data.ThemeStyle.HeaderStyle.ForeColor = System.Drawing.Color.White
        Me.dgv_data.ThemeStyle.HeaderStyle.HeaightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.dgv_data.ThemeStyle.HeaderStyle.Height = 27
        Me.dgv_data.ThemeStyle.ReadOnly = True
        Me.dgv_data.ThemeStyle.RowsStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.dgv_data.ThemeStyle.RowsStyle.BorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.[Single]
        Me.dgv_data.ThemeStyle.RowsStyle.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv_data.ThemeStyle.RowsStyle.ForeColor = System.Drawing.Color.Black
        Me.dgv_data.ThemeStyle.RowsStyle.Height = 50
        Me.dgv_data.ThemeStyle.RowsStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.dgv_data.ThemeStyle.RowsStyle.SelectionForeColor = System.Drawing.Color.Black
        '
        'ID1
        '
        Me.ID1.HeaderText = "ID"
        Me.ID1.MinimumWidth = 6
        Me.ID1.Name = "ID1"
        Me.ID1.ReadOnly = True
        Me.ID1.Visible = False
        '
        'Status
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Status.DefaultCellStyle = DataGridViewCellStyle5
        Me.Status.HeaderText = "Status"
        Me.Status.MinimumWidth = 6
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        '
        'Start
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Start.DefaultCellStyle = DataGridViewCellStyle6
        Me.Start.HeaderText = "Time"
        Me.Start.MinimumWidth = 6
        Me.Start.Name = "Start"
        Me.Start.ReadOnly = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Guna2PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(0, -11)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(97, 649)
        Me.Panel1.TabIndex = 38
        '
        'Guna2PictureBox1
        '
        Me.Guna2PictureBox1.Image = My.Resources.Resources.service
        Me.Guna2PictureBox1.ImageRotate = 0!
        Me.Guna2PictureBox1.Location = New System.Drawing.Point(26, 77)
        Me.Guna2PictureBox1.Name = "Guna2PictureBox1"
        Me.Guna2PictureBox1.Size = New System.Drawing.Size(47, 516)
        Me.Guna2PictureBox1.TabIndex = 0
        Me.Guna2PictureBox1.TabStop = False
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
        Me.bt_mail_aktiv.Location = New System.Drawing.Point(368, 545)
        Me.bt_mail_aktiv.Name = "bt_mail_aktiv"
        Me.bt_mail_aktiv.Size = New System.Drawing.Size(204, 65)
        Me.bt_mail_aktiv.TabIndex = 2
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
        Me.bt_sensor_aktiv.Location = New System.Drawing.Point(623, 545)
        Me.bt_sensor_aktiv.Name = "bt_sensor_aktiv"
        Me.bt_sensor_aktiv.Size = New System.Drawing.Size(204, 65)
        Me.bt_sensor_aktiv.TabIndex = 3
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
        Me.bt_sensor_delete.Location = New System.Drawing.Point(883, 545)
        Me.bt_sensor_delete.Name = "bt_sensor_delete"
        Me.bt_sensor_delete.Size = New System.Drawing.Size(204, 65)
        Me.bt_sensor_delete.TabIndex = 35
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
        Me.bt_close.Location = New System.Drawing.Point(1144, 545)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(204, 65)
        Me.bt_close.TabIndex = 34
        Me.bt_close.Text = "Close"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(110, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1256, 25)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Service"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.bt_reset_alarm.Location = New System.Drawing.Point(109, 8)
        Me.bt_reset_alarm.Name = "bt_reset_alarm"
        Me.bt_reset_alarm.Size = New System.Drawing.Size(288, 28)
        Me.bt_reset_alarm.TabIndex = 4
        Me.bt_reset_alarm.Text = "Reset the Alarm"
        Me.bt_reset_alarm.Visible = False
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
        Me.bt_settings.Location = New System.Drawing.Point(114, 545)
        Me.bt_settings.Name = "bt_settings"
        Me.bt_settings.Size = New System.Drawing.Size(204, 65)
        Me.bt_settings.TabIndex = 1
        Me.bt_settings.Text = "Settings"
        '
        'FR_Analyse_Service
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1379, 626)
        Me.Controls.Add(Me.bt_settings)
        Me.Controls.Add(Me.bt_reset_alarm)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dgv_data)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.bt_mail_aktiv)
        Me.Controls.Add(Me.bt_sensor_aktiv)
        Me.Controls.Add(Me.bt_sensor_delete)
        Me.Controls.Add(Me.bt_close)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FR_Analyse_Service"
        Me.Text = "Service"
        CType(Me.dgv_data, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.Guna2PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Guna2PictureBox1 As Guna.UI2.WinForms.Guna2PictureBox
    Friend WithEvents dgv_data As Guna.UI2.WinForms.Guna2DataGridView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents bt_mail_aktiv As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_sensor_aktiv As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_sensor_delete As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Label2 As Label
    Friend WithEvents ID1 As DataGridViewTextBoxColumn
    Friend WithEvents Status As DataGridViewTextBoxColumn
    Friend WithEvents Start As DataGridViewTextBoxColumn
    Friend WithEvents bt_reset_alarm As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_settings As Guna.UI2.WinForms.Guna2Button
End Class
