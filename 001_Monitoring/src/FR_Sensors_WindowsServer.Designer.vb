<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FR_Sensors_WindowsServer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_Sensors_WindowsServer))
        Me.bt_dhcp = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.lb_dhcp = New System.Windows.Forms.Label()
        Me.lb_rds = New System.Windows.Forms.Label()
        Me.bt_rds = New Guna.UI2.WinForms.Guna2Button()
        Me.SuspendLayout()
        '
        'bt_dhcp
        '
        Me.bt_dhcp.BackColor = System.Drawing.Color.Transparent
        Me.bt_dhcp.BorderRadius = 5
        Me.bt_dhcp.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_dhcp.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_dhcp.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_dhcp.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_dhcp.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_dhcp.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_dhcp.ForeColor = System.Drawing.Color.White
        Me.bt_dhcp.Location = New System.Drawing.Point(39, 28)
        Me.bt_dhcp.Name = "bt_dhcp"
        Me.bt_dhcp.Size = New System.Drawing.Size(204, 65)
        Me.bt_dhcp.TabIndex = 1
        Me.bt_dhcp.Text = "DHCP"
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
        Me.bt_close.Location = New System.Drawing.Point(175, 195)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(204, 65)
        Me.bt_close.TabIndex = 3
        Me.bt_close.Text = "Close"
        '
        'lb_dhcp
        '
        Me.lb_dhcp.AutoSize = True
        Me.lb_dhcp.ForeColor = System.Drawing.Color.DarkRed
        Me.lb_dhcp.Location = New System.Drawing.Point(73, 99)
        Me.lb_dhcp.Name = "lb_dhcp"
        Me.lb_dhcp.Size = New System.Drawing.Size(135, 17)
        Me.lb_dhcp.TabIndex = 30
        Me.lb_dhcp.Text = "Service not installed"
        '
        'lb_rds
        '
        Me.lb_rds.AutoSize = True
        Me.lb_rds.ForeColor = System.Drawing.Color.DarkRed
        Me.lb_rds.Location = New System.Drawing.Point(355, 99)
        Me.lb_rds.Name = "lb_rds"
        Me.lb_rds.Size = New System.Drawing.Size(135, 17)
        Me.lb_rds.TabIndex = 32
        Me.lb_rds.Text = "Service not installed"
        '
        'bt_rds
        '
        Me.bt_rds.BackColor = System.Drawing.Color.Transparent
        Me.bt_rds.BorderRadius = 5
        Me.bt_rds.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_rds.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_rds.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_rds.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_rds.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_rds.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_rds.ForeColor = System.Drawing.Color.White
        Me.bt_rds.Location = New System.Drawing.Point(321, 28)
        Me.bt_rds.Name = "bt_rds"
        Me.bt_rds.Size = New System.Drawing.Size(204, 65)
        Me.bt_rds.TabIndex = 2
        Me.bt_rds.Text = "RDS"
        '
        'FR_Sensors_WindowsServer
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(565, 272)
        Me.Controls.Add(Me.lb_rds)
        Me.Controls.Add(Me.bt_rds)
        Me.Controls.Add(Me.lb_dhcp)
        Me.Controls.Add(Me.bt_dhcp)
        Me.Controls.Add(Me.bt_close)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(583, 319)
        Me.MinimumSize = New System.Drawing.Size(583, 319)
        Me.Name = "FR_Sensors_WindowsServer"
        Me.Text = "Windows Server"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents bt_dhcp As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents lb_dhcp As Label
    Friend WithEvents lb_rds As Label
    Friend WithEvents bt_rds As Guna.UI2.WinForms.Guna2Button
End Class
