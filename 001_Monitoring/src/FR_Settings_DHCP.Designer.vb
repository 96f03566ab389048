<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FR_Settings_DHCP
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_Settings_DHCP))
        Me.cb_anzhal = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_add = New Guna.UI2.WinForms.Guna2Button()
        Me.lb_bezeichnung = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bt_mail = New Guna.UI2.WinForms.Guna2Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tb_interval = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.cb_anzhal.Location = New System.Drawing.Point(349, 127)
        Me.cb_anzhal.MaxDropDownItems = 4
        Me.cb_anzhal.Name = "cb_anzhal"
        Me.cb_anzhal.Size = New System.Drawing.Size(132, 36)
        Me.cb_anzhal.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(44, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(290, 25)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "warn, if less addresses free than"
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
        Me.bt_close.Location = New System.Drawing.Point(12, 434)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(204, 65)
        Me.bt_close.TabIndex = 5
        Me.bt_close.Text = "Close"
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
        Me.bt_add.Location = New System.Drawing.Point(612, 434)
        Me.bt_add.Name = "bt_add"
        Me.bt_add.Size = New System.Drawing.Size(204, 65)
        Me.bt_add.TabIndex = 4
        Me.bt_add.Text = "Save"
        '
        'lb_bezeichnung
        '
        Me.lb_bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb_bezeichnung.BackColor = System.Drawing.Color.White
        Me.lb_bezeichnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_bezeichnung.Location = New System.Drawing.Point(-5, 6)
        Me.lb_bezeichnung.Name = "lb_bezeichnung"
        Me.lb_bezeichnung.Size = New System.Drawing.Size(874, 73)
        Me.lb_bezeichnung.TabIndex = 10
        Me.lb_bezeichnung.Text = "DHCP"
        Me.lb_bezeichnung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.lb_bezeichnung)
        Me.Panel1.Location = New System.Drawing.Point(-3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(989, 66)
        Me.Panel1.TabIndex = 49
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(64, 299)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(352, 20)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "(Interval for checking the sensor for new data)"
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
        Me.bt_mail.Location = New System.Drawing.Point(612, 111)
        Me.bt_mail.Name = "bt_mail"
        Me.bt_mail.Size = New System.Drawing.Size(204, 65)
        Me.bt_mail.TabIndex = 3
        Me.bt_mail.Text = "Mail Settings"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(330, 261)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 25)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = "seconds"
        '
        'tb_interval
        '
        Me.tb_interval.BorderColor = System.Drawing.Color.DimGray
        Me.tb_interval.BorderRadius = 5
        Me.tb_interval.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_interval.DefaultText = ""
        Me.tb_interval.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_interval.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_interval.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_interval.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_interval.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_interval.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_interval.ForeColor = System.Drawing.Color.Black
        Me.tb_interval.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_interval.Location = New System.Drawing.Point(201, 256)
        Me.tb_interval.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_interval.Name = "tb_interval"
        Me.tb_interval.Padding = New System.Windows.Forms.Padding(14, 0, 0, 0)
        Me.tb_interval.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_interval.PlaceholderText = ""
        Me.tb_interval.SelectedText = ""
        Me.tb_interval.Size = New System.Drawing.Size(124, 39)
        Me.tb_interval.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(42, 261)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(149, 25)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "Update Interval:"
        '
        'FR_Settings_DHCP
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(828, 511)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt_mail)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tb_interval)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cb_anzhal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.bt_add)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(846, 558)
        Me.MinimumSize = New System.Drawing.Size(846, 558)
        Me.Name = "FR_Settings_DHCP"
        Me.Text = "Settings"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cb_anzhal As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_add As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents lb_bezeichnung As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents bt_mail As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Label2 As Label
    Friend WithEvents tb_interval As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Label4 As Label
End Class
