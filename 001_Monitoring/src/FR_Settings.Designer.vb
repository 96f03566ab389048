<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FR_Settings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_Settings))
        Me.bt_mail = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_recipient = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_export = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_licensing = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_info = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_backup = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_update = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_service = New Guna.UI2.WinForms.Guna2Button()
        Me.SuspendLayout()
        '
        'bt_mail
        '
        Me.bt_mail.BackColor = System.Drawing.Color.Transparent
        Me.bt_mail.BorderRadius = 5
        Me.bt_mail.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_mail.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_mail.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_mail.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_mail.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_mail.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_mail.ForeColor = System.Drawing.Color.White
        Me.bt_mail.Location = New System.Drawing.Point(39, 32)
        Me.bt_mail.Name = "bt_mail"
        Me.bt_mail.Size = New System.Drawing.Size(204, 65)
        Me.bt_mail.TabIndex = 1
        Me.bt_mail.Text = "Mail Server Settings"
        '
        'bt_recipient
        '
        Me.bt_recipient.BackColor = System.Drawing.Color.Transparent
        Me.bt_recipient.BorderRadius = 5
        Me.bt_recipient.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_recipient.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_recipient.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_recipient.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_recipient.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_recipient.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_recipient.ForeColor = System.Drawing.Color.White
        Me.bt_recipient.Location = New System.Drawing.Point(265, 32)
        Me.bt_recipient.Name = "bt_recipient"
        Me.bt_recipient.Size = New System.Drawing.Size(204, 65)
        Me.bt_recipient.TabIndex = 2
        Me.bt_recipient.Text = "Mail Recipient"
        '
        'bt_export
        '
        Me.bt_export.BackColor = System.Drawing.Color.Transparent
        Me.bt_export.BorderRadius = 5
        Me.bt_export.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_export.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_export.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_export.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_export.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_export.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_export.ForeColor = System.Drawing.Color.White
        Me.bt_export.Location = New System.Drawing.Point(494, 32)
        Me.bt_export.Name = "bt_export"
        Me.bt_export.Size = New System.Drawing.Size(204, 65)
        Me.bt_export.TabIndex = 3
        Me.bt_export.Text = "Export/Import"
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
        Me.bt_close.Location = New System.Drawing.Point(380, 319)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(204, 65)
        Me.bt_close.TabIndex = 7
        Me.bt_close.Text = "Close"
        '
        'bt_licensing
        '
        Me.bt_licensing.BackColor = System.Drawing.Color.Transparent
        Me.bt_licensing.BorderRadius = 5
        Me.bt_licensing.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_licensing.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_licensing.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_licensing.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_licensing.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_licensing.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_licensing.ForeColor = System.Drawing.Color.White
        Me.bt_licensing.Location = New System.Drawing.Point(39, 147)
        Me.bt_licensing.Name = "bt_licensing"
        Me.bt_licensing.Size = New System.Drawing.Size(204, 65)
        Me.bt_licensing.TabIndex = 4
        Me.bt_licensing.Text = "Licensing"
        '
        'bt_info
        '
        Me.bt_info.BackColor = System.Drawing.Color.Transparent
        Me.bt_info.BorderRadius = 5
        Me.bt_info.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_info.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_info.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_info.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_info.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_info.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_info.ForeColor = System.Drawing.Color.White
        Me.bt_info.Location = New System.Drawing.Point(724, 32)
        Me.bt_info.Name = "bt_info"
        Me.bt_info.Size = New System.Drawing.Size(204, 65)
        Me.bt_info.TabIndex = 6
        Me.bt_info.Text = "Info"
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
        Me.bt_backup.Location = New System.Drawing.Point(265, 147)
        Me.bt_backup.Name = "bt_backup"
        Me.bt_backup.Size = New System.Drawing.Size(204, 65)
        Me.bt_backup.TabIndex = 5
        Me.bt_backup.Text = "Backup"
        '
        'bt_update
        '
        Me.bt_update.BackColor = System.Drawing.Color.Transparent
        Me.bt_update.BorderRadius = 5
        Me.bt_update.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_update.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_update.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_update.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_update.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_update.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_update.ForeColor = System.Drawing.Color.White
        Me.bt_update.Location = New System.Drawing.Point(494, 147)
        Me.bt_update.Name = "bt_update"
        Me.bt_update.Size = New System.Drawing.Size(204, 65)
        Me.bt_update.TabIndex = 8
        Me.bt_update.Text = "Update"
        '
        'bt_service
        '
        Me.bt_service.BackColor = System.Drawing.Color.Transparent
        Me.bt_service.BorderRadius = 5
        Me.bt_service.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_service.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_service.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_service.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_service.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_service.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_service.ForeColor = System.Drawing.Color.White
        Me.bt_service.Location = New System.Drawing.Point(724, 147)
        Me.bt_service.Name = "bt_service"
        Me.bt_service.Size = New System.Drawing.Size(204, 65)
        Me.bt_service.TabIndex = 9
        Me.bt_service.Text = "Service"
        '
        'FR_Settings
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(968, 396)
        Me.Controls.Add(Me.bt_service)
        Me.Controls.Add(Me.bt_update)
        Me.Controls.Add(Me.bt_backup)
        Me.Controls.Add(Me.bt_info)
        Me.Controls.Add(Me.bt_licensing)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.bt_export)
        Me.Controls.Add(Me.bt_recipient)
        Me.Controls.Add(Me.bt_mail)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(986, 443)
        Me.MinimumSize = New System.Drawing.Size(986, 443)
        Me.Name = "FR_Settings"
        Me.Text = "Settings"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents bt_mail As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_recipient As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_export As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_licensing As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_info As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_backup As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_update As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_service As Guna.UI2.WinForms.Guna2Button
End Class
