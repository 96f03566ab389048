<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FR_DHCP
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_DHCP))
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_add = New Guna.UI2.WinForms.Guna2Button()
        Me.lb_bezeichnung = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Guna2Panel2 = New Guna.UI2.WinForms.Guna2Panel()
        Me.cb_service = New Guna.UI2.WinForms.Guna2CustomCheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lb_sc = New System.Windows.Forms.Label()
        Me.Guna2Panel1 = New Guna.UI2.WinForms.Guna2Panel()
        Me.cb_anzhal = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.cb_ip = New Guna.UI2.WinForms.Guna2CustomCheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lb_free = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Guna2Panel2.SuspendLayout()
        Me.Guna2Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt_close
        '
        Me.bt_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt_close.BackColor = System.Drawing.Color.Transparent
        Me.bt_close.BorderRadius = 5
        Me.bt_close.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_close.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_close.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_close.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_close.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_close.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_close.ForeColor = System.Drawing.Color.White
        Me.bt_close.Location = New System.Drawing.Point(12, 598)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(204, 65)
        Me.bt_close.TabIndex = 5
        Me.bt_close.Text = "Back"
        '
        'bt_add
        '
        Me.bt_add.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_add.BackColor = System.Drawing.Color.Transparent
        Me.bt_add.BorderRadius = 5
        Me.bt_add.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_add.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_add.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_add.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_add.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_add.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_add.ForeColor = System.Drawing.Color.White
        Me.bt_add.Location = New System.Drawing.Point(831, 598)
        Me.bt_add.Name = "bt_add"
        Me.bt_add.Size = New System.Drawing.Size(204, 65)
        Me.bt_add.TabIndex = 4
        Me.bt_add.Text = "Add Sensor"
        '
        'lb_bezeichnung
        '
        Me.lb_bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb_bezeichnung.BackColor = System.Drawing.Color.White
        Me.lb_bezeichnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_bezeichnung.Location = New System.Drawing.Point(3, 0)
        Me.lb_bezeichnung.Name = "lb_bezeichnung"
        Me.lb_bezeichnung.Size = New System.Drawing.Size(1048, 73)
        Me.lb_bezeichnung.TabIndex = 10
        Me.lb_bezeichnung.Text = "DHCP"
        Me.lb_bezeichnung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.lb_bezeichnung)
        Me.Panel1.Location = New System.Drawing.Point(-3, -5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(989, 66)
        Me.Panel1.TabIndex = 31
        '
        'Guna2Panel2
        '
        Me.Guna2Panel2.BackColor = System.Drawing.Color.White
        Me.Guna2Panel2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Guna2Panel2.BorderRadius = 5
        Me.Guna2Panel2.BorderThickness = 2
        Me.Guna2Panel2.Controls.Add(Me.cb_service)
        Me.Guna2Panel2.Controls.Add(Me.Label1)
        Me.Guna2Panel2.Controls.Add(Me.lb_sc)
        Me.Guna2Panel2.Location = New System.Drawing.Point(25, 91)
        Me.Guna2Panel2.Name = "Guna2Panel2"
        Me.Guna2Panel2.Size = New System.Drawing.Size(996, 103)
        Me.Guna2Panel2.TabIndex = 103
        '
        'cb_service
        '
        Me.cb_service.Animated = True
        Me.cb_service.Checked = True
        Me.cb_service.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cb_service.CheckedState.BorderRadius = 5
        Me.cb_service.CheckedState.BorderThickness = 1
        Me.cb_service.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_service.Location = New System.Drawing.Point(52, 24)
        Me.cb_service.Name = "cb_service"
        Me.cb_service.Size = New System.Drawing.Size(50, 50)
        Me.cb_service.TabIndex = 1
        Me.cb_service.Text = "Sensor - Windows Backup"
        Me.cb_service.UncheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.cb_service.UncheckedState.BorderRadius = 5
        Me.cb_service.UncheckedState.BorderThickness = 1
        Me.cb_service.UncheckedState.FillColor = System.Drawing.Color.White
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(132, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(175, 25)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "monitor the service"
        '
        'lb_sc
        '
        Me.lb_sc.AutoSize = True
        Me.lb_sc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_sc.ForeColor = System.Drawing.Color.Black
        Me.lb_sc.Location = New System.Drawing.Point(493, 36)
        Me.lb_sc.Name = "lb_sc"
        Me.lb_sc.Size = New System.Drawing.Size(19, 25)
        Me.lb_sc.TabIndex = 40
        Me.lb_sc.Text = "-"
        '
        'Guna2Panel1
        '
        Me.Guna2Panel1.BackColor = System.Drawing.Color.White
        Me.Guna2Panel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Guna2Panel1.BorderRadius = 5
        Me.Guna2Panel1.BorderThickness = 2
        Me.Guna2Panel1.Controls.Add(Me.cb_anzhal)
        Me.Guna2Panel1.Controls.Add(Me.cb_ip)
        Me.Guna2Panel1.Controls.Add(Me.Label3)
        Me.Guna2Panel1.Controls.Add(Me.lb_free)
        Me.Guna2Panel1.Location = New System.Drawing.Point(25, 251)
        Me.Guna2Panel1.Name = "Guna2Panel1"
        Me.Guna2Panel1.Size = New System.Drawing.Size(996, 225)
        Me.Guna2Panel1.TabIndex = 104
        '
        'cb_anzhal
        '
        Me.cb_anzhal.BackColor = System.Drawing.Color.Transparent
        Me.cb_anzhal.BorderRadius = 5
        Me.cb_anzhal.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cb_anzhal.DropDownHeight = 150
        Me.cb_anzhal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_anzhal.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cb_anzhal.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cb_anzhal.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cb_anzhal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_anzhal.IntegralHeight = False
        Me.cb_anzhal.ItemHeight = 30
        Me.cb_anzhal.Location = New System.Drawing.Point(450, 45)
        Me.cb_anzhal.MaxDropDownItems = 4
        Me.cb_anzhal.Name = "cb_anzhal"
        Me.cb_anzhal.Size = New System.Drawing.Size(181, 36)
        Me.cb_anzhal.TabIndex = 3
        '
        'cb_ip
        '
        Me.cb_ip.Animated = True
        Me.cb_ip.Checked = True
        Me.cb_ip.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cb_ip.CheckedState.BorderRadius = 5
        Me.cb_ip.CheckedState.BorderThickness = 1
        Me.cb_ip.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_ip.Location = New System.Drawing.Point(52, 37)
        Me.cb_ip.Name = "cb_ip"
        Me.cb_ip.Size = New System.Drawing.Size(50, 50)
        Me.cb_ip.TabIndex = 2
        Me.cb_ip.Text = "Sensor - Windows Backup"
        Me.cb_ip.UncheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.cb_ip.UncheckedState.BorderRadius = 5
        Me.cb_ip.UncheckedState.BorderThickness = 1
        Me.cb_ip.UncheckedState.FillColor = System.Drawing.Color.White
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(132, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(290, 25)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "warn, if less addresses free than"
        '
        'lb_free
        '
        Me.lb_free.AutoSize = True
        Me.lb_free.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_free.ForeColor = System.Drawing.Color.Black
        Me.lb_free.Location = New System.Drawing.Point(132, 156)
        Me.lb_free.Name = "lb_free"
        Me.lb_free.Size = New System.Drawing.Size(19, 25)
        Me.lb_free.TabIndex = 42
        Me.lb_free.Text = "-"
        '
        'FR_DHCP
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1047, 675)
        Me.Controls.Add(Me.Guna2Panel1)
        Me.Controls.Add(Me.Guna2Panel2)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.bt_add)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FR_DHCP"
        Me.Text = "DHCP"
        Me.Panel1.ResumeLayout(False)
        Me.Guna2Panel2.ResumeLayout(False)
        Me.Guna2Panel2.PerformLayout()
        Me.Guna2Panel1.ResumeLayout(False)
        Me.Guna2Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_add As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents lb_bezeichnung As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Guna2Panel2 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents cb_service As Guna.UI2.WinForms.Guna2CustomCheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents lb_sc As Label
    Friend WithEvents Guna2Panel1 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents cb_anzhal As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents cb_ip As Guna.UI2.WinForms.Guna2CustomCheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents lb_free As Label
End Class
