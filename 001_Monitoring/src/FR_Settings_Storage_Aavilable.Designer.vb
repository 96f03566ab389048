<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FR_Settings_Storage_Aavilable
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_Settings_Storage_Aavilable))
        Me.lb_bezeichnung = New System.Windows.Forms.Label()
        Me.lb_capa = New System.Windows.Forms.Label()
        Me.lb_free = New System.Windows.Forms.Label()
        Me.cb_unit = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.cb_more_less = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.tb_value = New Guna.UI2.WinForms.Guna2TextBox()
        Me.bt_add = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.bt_mail = New Guna.UI2.WinForms.Guna2Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tb_interval = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lb_bezeichnung
        '
        Me.lb_bezeichnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_bezeichnung.ForeColor = System.Drawing.Color.White
        Me.lb_bezeichnung.Location = New System.Drawing.Point(15, 23)
        Me.lb_bezeichnung.Name = "lb_bezeichnung"
        Me.lb_bezeichnung.Size = New System.Drawing.Size(375, 62)
        Me.lb_bezeichnung.TabIndex = 10
        Me.lb_bezeichnung.Text = "-"
        '
        'lb_capa
        '
        Me.lb_capa.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_capa.ForeColor = System.Drawing.Color.White
        Me.lb_capa.Location = New System.Drawing.Point(417, 23)
        Me.lb_capa.Name = "lb_capa"
        Me.lb_capa.Size = New System.Drawing.Size(357, 41)
        Me.lb_capa.TabIndex = 11
        Me.lb_capa.Text = "-"
        '
        'lb_free
        '
        Me.lb_free.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_free.ForeColor = System.Drawing.Color.White
        Me.lb_free.Location = New System.Drawing.Point(417, 64)
        Me.lb_free.Name = "lb_free"
        Me.lb_free.Size = New System.Drawing.Size(357, 40)
        Me.lb_free.TabIndex = 12
        Me.lb_free.Text = "-"
        '
        'cb_unit
        '
        Me.cb_unit.BackColor = System.Drawing.Color.Transparent
        Me.cb_unit.BorderRadius = 5
        Me.cb_unit.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cb_unit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_unit.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_unit.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_unit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cb_unit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cb_unit.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_unit.ItemHeight = 30
        Me.cb_unit.Items.AddRange(New Object() {"KB", "MB", "GB", "TB", "%"})
        Me.cb_unit.Location = New System.Drawing.Point(672, 148)
        Me.cb_unit.Name = "cb_unit"
        Me.cb_unit.Size = New System.Drawing.Size(102, 36)
        Me.cb_unit.StartIndex = 0
        Me.cb_unit.TabIndex = 3
        '
        'cb_more_less
        '
        Me.cb_more_less.BackColor = System.Drawing.Color.Transparent
        Me.cb_more_less.BorderRadius = 5
        Me.cb_more_less.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cb_more_less.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_more_less.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_more_less.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_more_less.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cb_more_less.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cb_more_less.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cb_more_less.ItemHeight = 30
        Me.cb_more_less.Items.AddRange(New Object() {"more than", "less than"})
        Me.cb_more_less.Location = New System.Drawing.Point(163, 148)
        Me.cb_more_less.Name = "cb_more_less"
        Me.cb_more_less.Size = New System.Drawing.Size(184, 36)
        Me.cb_more_less.StartIndex = 0
        Me.cb_more_less.TabIndex = 1
        '
        'tb_value
        '
        Me.tb_value.BorderColor = System.Drawing.Color.DimGray
        Me.tb_value.BorderRadius = 5
        Me.tb_value.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_value.DefaultText = ""
        Me.tb_value.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_value.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_value.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_value.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_value.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_value.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_value.ForeColor = System.Drawing.Color.Black
        Me.tb_value.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_value.Location = New System.Drawing.Point(398, 148)
        Me.tb_value.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_value.Name = "tb_value"
        Me.tb_value.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.tb_value.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_value.PlaceholderText = ""
        Me.tb_value.SelectedText = ""
        Me.tb_value.Size = New System.Drawing.Size(224, 38)
        Me.tb_value.TabIndex = 2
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
        Me.bt_add.Location = New System.Drawing.Point(587, 392)
        Me.bt_add.Name = "bt_add"
        Me.bt_add.Size = New System.Drawing.Size(204, 65)
        Me.bt_add.TabIndex = 6
        Me.bt_add.Text = "Update"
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
        Me.bt_close.Location = New System.Drawing.Point(18, 392)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(204, 65)
        Me.bt_close.TabIndex = 7
        Me.bt_close.Text = "Back"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 154)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 25)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Free Space"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lb_bezeichnung)
        Me.Panel1.Controls.Add(Me.lb_capa)
        Me.Panel1.Controls.Add(Me.lb_free)
        Me.Panel1.Location = New System.Drawing.Point(-1, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(807, 104)
        Me.Panel1.TabIndex = 49
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(46, 304)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(352, 20)
        Me.Label3.TabIndex = 60
        Me.Label3.Text = "(Interval for checking the sensor for new data)"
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
        Me.bt_mail.Location = New System.Drawing.Point(587, 259)
        Me.bt_mail.Name = "bt_mail"
        Me.bt_mail.Size = New System.Drawing.Size(204, 65)
        Me.bt_mail.TabIndex = 5
        Me.bt_mail.Text = "Mail Settings"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(312, 266)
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
        Me.tb_interval.Location = New System.Drawing.Point(183, 261)
        Me.tb_interval.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_interval.Name = "tb_interval"
        Me.tb_interval.Padding = New System.Windows.Forms.Padding(14, 0, 0, 0)
        Me.tb_interval.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_interval.PlaceholderText = ""
        Me.tb_interval.SelectedText = ""
        Me.tb_interval.Size = New System.Drawing.Size(124, 39)
        Me.tb_interval.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(24, 266)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(149, 25)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "Update Interval:"
        '
        'FR_Settings_Storage_Aavilable
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(803, 469)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.bt_mail)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tb_interval)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cb_unit)
        Me.Controls.Add(Me.cb_more_less)
        Me.Controls.Add(Me.tb_value)
        Me.Controls.Add(Me.bt_add)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(821, 516)
        Me.MinimumSize = New System.Drawing.Size(821, 516)
        Me.Name = "FR_Settings_Storage_Aavilable"
        Me.Text = "Settings"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lb_bezeichnung As Windows.Forms.Label
    Friend WithEvents lb_capa As Windows.Forms.Label
    Friend WithEvents lb_free As Windows.Forms.Label
    Friend WithEvents cb_unit As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents cb_more_less As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents tb_value As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents bt_add As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents Panel1 As Windows.Forms.Panel
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents bt_mail As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents tb_interval As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Label4 As Windows.Forms.Label
End Class
