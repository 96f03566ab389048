<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FR_Settings_Service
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_Settings_Service))
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_sc_stop = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_sc_start = New Guna.UI2.WinForms.Guna2Button()
        Me.tb_status = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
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
        Me.bt_close.Location = New System.Drawing.Point(123, 309)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.ShadowDecoration.BorderRadius = 60
        Me.bt_close.Size = New System.Drawing.Size(176, 43)
        Me.bt_close.TabIndex = 4
        Me.bt_close.Text = "Close"
        '
        'bt_sc_stop
        '
        Me.bt_sc_stop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_sc_stop.BackColor = System.Drawing.Color.Transparent
        Me.bt_sc_stop.BorderRadius = 5
        Me.bt_sc_stop.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_sc_stop.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_sc_stop.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_sc_stop.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_sc_stop.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_sc_stop.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_sc_stop.ForeColor = System.Drawing.Color.White
        Me.bt_sc_stop.Location = New System.Drawing.Point(220, 139)
        Me.bt_sc_stop.Name = "bt_sc_stop"
        Me.bt_sc_stop.ShadowDecoration.BorderRadius = 60
        Me.bt_sc_stop.Size = New System.Drawing.Size(176, 43)
        Me.bt_sc_stop.TabIndex = 5
        Me.bt_sc_stop.Text = "STOP SERVICE"
        '
        'bt_sc_start
        '
        Me.bt_sc_start.BackColor = System.Drawing.Color.Transparent
        Me.bt_sc_start.BorderRadius = 5
        Me.bt_sc_start.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_sc_start.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_sc_start.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_sc_start.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_sc_start.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_sc_start.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_sc_start.ForeColor = System.Drawing.Color.White
        Me.bt_sc_start.Location = New System.Drawing.Point(13, 139)
        Me.bt_sc_start.Name = "bt_sc_start"
        Me.bt_sc_start.ShadowDecoration.BorderRadius = 60
        Me.bt_sc_start.Size = New System.Drawing.Size(176, 43)
        Me.bt_sc_start.TabIndex = 7
        Me.bt_sc_start.Text = "START SERVICE"
        '
        'tb_status
        '
        Me.tb_status.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb_status.BorderColor = System.Drawing.Color.DimGray
        Me.tb_status.BorderRadius = 5
        Me.tb_status.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_status.DefaultText = "status"
        Me.tb_status.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_status.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_status.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_status.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_status.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_status.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_status.ForeColor = System.Drawing.Color.Black
        Me.tb_status.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_status.Location = New System.Drawing.Point(13, 67)
        Me.tb_status.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_status.Name = "tb_status"
        Me.tb_status.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.tb_status.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_status.PlaceholderText = ""
        Me.tb_status.ReadOnly = True
        Me.tb_status.SelectedText = ""
        Me.tb_status.Size = New System.Drawing.Size(383, 38)
        Me.tb_status.TabIndex = 8
        Me.tb_status.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(-1, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(411, 22)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "LORRITRA SERVICE STATUS"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'FR_Settings_Service
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(409, 364)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb_status)
        Me.Controls.Add(Me.bt_sc_start)
        Me.Controls.Add(Me.bt_sc_stop)
        Me.Controls.Add(Me.bt_close)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(427, 411)
        Me.MinimumSize = New System.Drawing.Size(427, 411)
        Me.Name = "FR_Settings_Service"
        Me.Text = "SERVICE CONTROL"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_sc_stop As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_sc_start As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents tb_status As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Timer1 As Timer
End Class
