<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FR_Storage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_Storage))
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_space = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_storage_status = New Guna.UI2.WinForms.Guna2Button()
        Me.SuspendLayout()
        '
        'bt_close
        '
        Me.bt_close.BackColor = System.Drawing.Color.Transparent
        Me.bt_close.BorderRadius = 5
        Me.bt_close.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_close.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_close.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_close.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_close.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_close.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_close.ForeColor = System.Drawing.Color.White
        Me.bt_close.Location = New System.Drawing.Point(150, 184)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.ShadowDecoration.BorderRadius = 60
        Me.bt_close.Size = New System.Drawing.Size(204, 65)
        Me.bt_close.TabIndex = 3
        Me.bt_close.Text = "Close"
        '
        'bt_space
        '
        Me.bt_space.BackColor = System.Drawing.Color.Transparent
        Me.bt_space.BorderRadius = 5
        Me.bt_space.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_space.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_space.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_space.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_space.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_space.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_space.ForeColor = System.Drawing.Color.White
        Me.bt_space.Location = New System.Drawing.Point(42, 39)
        Me.bt_space.Name = "bt_space"
        Me.bt_space.ShadowDecoration.BorderRadius = 60
        Me.bt_space.Size = New System.Drawing.Size(204, 65)
        Me.bt_space.TabIndex = 1
        Me.bt_space.Text = "Available Space"
        '
        'bt_storage_status
        '
        Me.bt_storage_status.BackColor = System.Drawing.Color.Transparent
        Me.bt_storage_status.BorderRadius = 5
        Me.bt_storage_status.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_storage_status.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_storage_status.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_storage_status.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_storage_status.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_storage_status.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_storage_status.ForeColor = System.Drawing.Color.White
        Me.bt_storage_status.Location = New System.Drawing.Point(288, 39)
        Me.bt_storage_status.Name = "bt_storage_status"
        Me.bt_storage_status.ShadowDecoration.BorderRadius = 60
        Me.bt_storage_status.Size = New System.Drawing.Size(204, 65)
        Me.bt_storage_status.TabIndex = 2
        Me.bt_storage_status.Text = "Storage Status"
        '
        'FR_Storage
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(535, 261)
        Me.Controls.Add(Me.bt_storage_status)
        Me.Controls.Add(Me.bt_space)
        Me.Controls.Add(Me.bt_close)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(553, 308)
        Me.MinimumSize = New System.Drawing.Size(553, 308)
        Me.Name = "FR_Storage"
        Me.Text = "Storage"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_space As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_storage_status As Guna.UI2.WinForms.Guna2Button
End Class
