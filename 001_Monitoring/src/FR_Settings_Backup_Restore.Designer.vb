<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FR_Settings_Backup_Restore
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_Settings_Backup_Restore))
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_restore = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_backup = New Guna.UI2.WinForms.Guna2Button()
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
        Me.bt_close.Location = New System.Drawing.Point(155, 165)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(204, 65)
        Me.bt_close.TabIndex = 3
        Me.bt_close.Text = "Close"
        '
        'bt_restore
        '
        Me.bt_restore.BackColor = System.Drawing.Color.Transparent
        Me.bt_restore.BorderRadius = 5
        Me.bt_restore.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_restore.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_restore.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_restore.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_restore.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_restore.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_restore.ForeColor = System.Drawing.Color.White
        Me.bt_restore.Location = New System.Drawing.Point(295, 35)
        Me.bt_restore.Name = "bt_restore"
        Me.bt_restore.Size = New System.Drawing.Size(204, 65)
        Me.bt_restore.TabIndex = 2
        Me.bt_restore.Text = "Restore"
        '
        'bt_backup
        '
        Me.bt_backup.BackColor = System.Drawing.Color.Transparent
        Me.bt_backup.BorderRadius = 5
        Me.bt_backup.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_backup.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_backup.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_backup.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_backup.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_backup.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_backup.ForeColor = System.Drawing.Color.White
        Me.bt_backup.Location = New System.Drawing.Point(25, 35)
        Me.bt_backup.Name = "bt_backup"
        Me.bt_backup.Size = New System.Drawing.Size(204, 65)
        Me.bt_backup.TabIndex = 1
        Me.bt_backup.Text = "Backup"
        '
        'FR_Settings_Backup_Restore
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(519, 251)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.bt_restore)
        Me.Controls.Add(Me.bt_backup)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(537, 298)
        Me.MinimumSize = New System.Drawing.Size(537, 298)
        Me.Name = "FR_Settings_Backup_Restore"
        Me.Text = "BACKUP"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_restore As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_backup As Guna.UI2.WinForms.Guna2Button
End Class
