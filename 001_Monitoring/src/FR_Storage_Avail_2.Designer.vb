<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FR_Storage_Avail_2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_Storage_Avail_2))
        Me.lb_bezeichnung = New System.Windows.Forms.Label()
        Me.lb_capa = New System.Windows.Forms.Label()
        Me.lb_free = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_add = New Guna.UI2.WinForms.Guna2Button()
        Me.tb_value = New Guna.UI2.WinForms.Guna2TextBox()
        Me.cb_more_less = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.cb_unit = New Guna.UI2.WinForms.Guna2ComboBox()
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
        Me.lb_capa.AutoSize = True
        Me.lb_capa.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_capa.ForeColor = System.Drawing.Color.White
        Me.lb_capa.Location = New System.Drawing.Point(417, 23)
        Me.lb_capa.Name = "lb_capa"
        Me.lb_capa.Size = New System.Drawing.Size(19, 25)
        Me.lb_capa.TabIndex = 11
        Me.lb_capa.Text = "-"
        '
        'lb_free
        '
        Me.lb_free.AutoSize = True
        Me.lb_free.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_free.ForeColor = System.Drawing.Color.White
        Me.lb_free.Location = New System.Drawing.Point(417, 64)
        Me.lb_free.Name = "lb_free"
        Me.lb_free.Size = New System.Drawing.Size(19, 25)
        Me.lb_free.TabIndex = 12
        Me.lb_free.Text = "-"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lb_bezeichnung)
        Me.Panel1.Controls.Add(Me.lb_capa)
        Me.Panel1.Controls.Add(Me.lb_free)
        Me.Panel1.Location = New System.Drawing.Point(-3, -5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(882, 104)
        Me.Panel1.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(21, 171)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(189, 25)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Warn if free space is"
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
        Me.bt_close.Location = New System.Drawing.Point(12, 275)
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
        Me.bt_add.Location = New System.Drawing.Point(661, 275)
        Me.bt_add.Name = "bt_add"
        Me.bt_add.Size = New System.Drawing.Size(204, 65)
        Me.bt_add.TabIndex = 4
        Me.bt_add.Text = "Add Sensor"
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
        Me.tb_value.Location = New System.Drawing.Point(478, 165)
        Me.tb_value.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_value.Name = "tb_value"
        Me.tb_value.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.tb_value.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_value.PlaceholderText = ""
        Me.tb_value.SelectedText = ""
        Me.tb_value.Size = New System.Drawing.Size(224, 38)
        Me.tb_value.TabIndex = 2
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
        Me.cb_more_less.Items.AddRange(New Object() {"less than", "more than"})
        Me.cb_more_less.Location = New System.Drawing.Point(255, 165)
        Me.cb_more_less.Name = "cb_more_less"
        Me.cb_more_less.Size = New System.Drawing.Size(184, 36)
        Me.cb_more_less.StartIndex = 0
        Me.cb_more_less.TabIndex = 1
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
        Me.cb_unit.Location = New System.Drawing.Point(752, 165)
        Me.cb_unit.Name = "cb_unit"
        Me.cb_unit.Size = New System.Drawing.Size(102, 36)
        Me.cb_unit.StartIndex = 0
        Me.cb_unit.TabIndex = 3
        '
        'FR_Storage_Avail_2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(877, 352)
        Me.Controls.Add(Me.cb_unit)
        Me.Controls.Add(Me.cb_more_less)
        Me.Controls.Add(Me.tb_value)
        Me.Controls.Add(Me.bt_add)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FR_Storage_Avail_2"
        Me.Text = "Storage"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lb_bezeichnung As Label
    Friend WithEvents lb_capa As Label
    Friend WithEvents lb_free As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_add As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents tb_value As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents cb_more_less As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents cb_unit As Guna.UI2.WinForms.Guna2ComboBox
End Class
