<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FR_Sensros
    Inherits System.Windows.Forms.Form

    'Форма overrides dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_Sensros))
        Me.bt_storage = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_backup = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_services = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_eventlogs = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_snmp = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_cpu = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_ping = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_network = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_roles = New Guna.UI2.WinForms.Guna2Button()
        Me.SuspendLayout()
        '
        'bt_storage
        '
        Me.bt_storage.BackColor = System.Drawing.Color.Transparent
        Me.bt_storage.BorderRadius = 5
        Me.bt_storage.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_storage.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_storage.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_storage.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_storage.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_storage.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_storage.ForeColor = System.Drawing.Color.White
        Me.bt_storage.Location = New System.Drawing.Point(12, 12)
        Me.bt_storage.Name = "bt_storage"
        Me.bt_storage.Size = New System.Drawing.Size(204, 65)
        Me.bt_storage.TabIndex = 1
        Me.bt_storage.Text = "Storage"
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
        Me.bt_backup.Location = New System.Drawing.Point(222, 12)
        Me.bt_backup.Name = "bt_backup"
        Me.bt_backup.Size = New System.Drawing.Size(204, 65)
        Me.bt_backup.TabIndex = 2
        Me.bt_backup.Text = "Windows Backup"
        '
        'bt_services
        '
        Me.bt_services.BackColor = System.Drawing.Color.Transparent
        Me.bt_services.BorderRadius = 5
        Me.bt_services.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_services.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_services.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_services.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_services.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_services.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_services.ForeColor = System.Drawing.Color.White
        Me.bt_services.Location = New System.Drawing.Point(432, 12)
        Me.bt_services.Name = "bt_services"
        Me.bt_services.Size = New System.Drawing.Size(204, 65)
        Me.bt_services.TabIndex = 3
        Me.bt_services.Text = "Services"
        '
        'bt_eventlogs
        '
        Me.bt_eventlogs.BackColor = System.Drawing.Color.Transparent
        Me.bt_eventlogs.BorderRadius = 5
        Me.bt_eventlogs.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_eventlogs.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_eventlogs.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_eventlogs.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_eventlogs.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_eventlogs.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_eventlogs.ForeColor = System.Drawing.Color.White
        Me.bt_eventlogs.Location = New System.Drawing.Point(642, 12)
        Me.bt_eventlogs.Name = "bt_eventlogs"
        Me.bt_eventlogs.Size = New System.Drawing.Size(204, 65)
        Me.bt_eventlogs.TabIndex = 4
        Me.bt_eventlogs.Text = "Event Logs"
        '
        'bt_snmp
        '
        Me.bt_snmp.BackColor = System.Drawing.Color.Transparent
        Me.bt_snmp.BorderRadius = 5
        Me.bt_snmp.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_snmp.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_snmp.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_snmp.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_snmp.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_snmp.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_snmp.ForeColor = System.Drawing.Color.White
        Me.bt_snmp.Location = New System.Drawing.Point(12, 83)
        Me.bt_snmp.Name = "bt_snmp"
        Me.bt_snmp.Size = New System.Drawing.Size(204, 65)
        Me.bt_snmp.TabIndex = 5
        Me.bt_snmp.Text = "SNMP"
        '
        'bt_cpu
        '
        Me.bt_cpu.BackColor = System.Drawing.Color.Transparent
        Me.bt_cpu.BorderRadius = 5
        Me.bt_cpu.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_cpu.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_cpu.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_cpu.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_cpu.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_cpu.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_cpu.ForeColor = System.Drawing.Color.White
        Me.bt_cpu.Location = New System.Drawing.Point(432, 83)
        Me.bt_cpu.Name = "bt_cpu"
        Me.bt_cpu.Size = New System.Drawing.Size(204, 65)
        Me.bt_cpu.TabIndex = 7
        Me.bt_cpu.Text = "CPU | RAM"
        '
        'bt_ping
        '
        Me.bt_ping.BackColor = System.Drawing.Color.Transparent
        Me.bt_ping.BorderRadius = 5
        Me.bt_ping.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_ping.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_ping.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_ping.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_ping.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_ping.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_ping.ForeColor = System.Drawing.Color.White
        Me.bt_ping.Location = New System.Drawing.Point(222, 83)
        Me.bt_ping.Name = "bt_ping"
        Me.bt_ping.Size = New System.Drawing.Size(204, 65)
        Me.bt_ping.TabIndex = 6
        Me.bt_ping.Text = "PING"
        '
        'bt_network
        '
        Me.bt_network.BackColor = System.Drawing.Color.Transparent
        Me.bt_network.BorderRadius = 5
        Me.bt_network.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_network.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_network.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_network.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_network.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_network.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_network.ForeColor = System.Drawing.Color.White
        Me.bt_network.Location = New System.Drawing.Point(642, 83)
        Me.bt_network.Name = "bt_network"
        Me.bt_network.Size = New System.Drawing.Size(204, 65)
        Me.bt_network.TabIndex = 8
        Me.bt_network.Text = "Network"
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
        Me.bt_close.Location = New System.Drawing.Point(323, 273)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(204, 65)
        Me.bt_close.TabIndex = 10
        Me.bt_close.Text = "Close"
        '
        'bt_roles
        '
        Me.bt_roles.BackColor = System.Drawing.Color.Transparent
        Me.bt_roles.BorderRadius = 5
        Me.bt_roles.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_roles.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_roles.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_roles.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_roles.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_roles.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_roles.ForeColor = System.Drawing.Color.White
        Me.bt_roles.Location = New System.Drawing.Point(323, 154)
        Me.bt_roles.Name = "bt_roles"
        Me.bt_roles.Size = New System.Drawing.Size(204, 65)
        Me.bt_roles.TabIndex = 9
        Me.bt_roles.Text = "WINDOWS SERVER"
        '
        'FR_Sensros
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(857, 358)
        Me.Controls.Add(Me.bt_roles)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.bt_network)
        Me.Controls.Add(Me.bt_ping)
        Me.Controls.Add(Me.bt_cpu)
        Me.Controls.Add(Me.bt_snmp)
        Me.Controls.Add(Me.bt_eventlogs)
        Me.Controls.Add(Me.bt_services)
        Me.Controls.Add(Me.bt_backup)
        Me.Controls.Add(Me.bt_storage)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(875, 405)
        Me.MinimumSize = New System.Drawing.Size(875, 317)
        Me.Name = "FR_Sensros"
        Me.Text = "Sensors"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bt_storage As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_backup As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_services As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_eventlogs As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_snmp As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_cpu As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_ping As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_network As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_roles As Guna.UI2.WinForms.Guna2Button
End Class
