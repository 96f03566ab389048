<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FR_Settings_Info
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_Settings_Info))
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.Guna2PictureBox1 = New Guna.UI2.WinForms.Guna2PictureBox()
        Me.lb_version = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lb_dir = New System.Windows.Forms.Label()
        Me.lb_win = New System.Windows.Forms.Label()
        Me.lb_win2 = New System.Windows.Forms.Label()
        Me.lb_system = New System.Windows.Forms.Label()
        Me.tb_dir = New Guna.UI2.WinForms.Guna2TextBox()
        CType(Me.Guna2PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.bt_close.Location = New System.Drawing.Point(160, 402)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(204, 65)
        Me.bt_close.TabIndex = 1
        Me.bt_close.Text = "Close"
        '
        'Guna2PictureBox1
        '
        Me.Guna2PictureBox1.Image = My.Resources.Resources.Server_Iconxxxhdpi
        Me.Guna2PictureBox1.ImageRotate = 0!
        Me.Guna2PictureBox1.Location = New System.Drawing.Point(22, 12)
        Me.Guna2PictureBox1.Name = "Guna2PictureBox1"
        Me.Guna2PictureBox1.Size = New System.Drawing.Size(78, 78)
        Me.Guna2PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Guna2PictureBox1.TabIndex = 38
        Me.Guna2PictureBox1.TabStop = False
        '
        'lb_version
        '
        Me.lb_version.AutoSize = True
        Me.lb_version.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_version.Location = New System.Drawing.Point(120, 12)
        Me.lb_version.Name = "lb_version"
        Me.lb_version.Size = New System.Drawing.Size(192, 20)
        Me.lb_version.TabIndex = 56
        Me.lb_version.Text = "LORRITRA - VERSION: "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(120, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(249, 20)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "Copyright (C) 2022 Jan Beispiel"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(120, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 20)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = "Homepage:"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(221, 80)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(193, 20)
        Me.LinkLabel1.TabIndex = 2
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "https://www.sample-vendor.example"
        '
        'lb_dir
        '
        Me.lb_dir.AutoSize = True
        Me.lb_dir.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_dir.Location = New System.Drawing.Point(15, 324)
        Me.lb_dir.Name = "lb_dir"
        Me.lb_dir.Size = New System.Drawing.Size(124, 20)
        Me.lb_dir.TabIndex = 60
        Me.lb_dir.Text = "Data Directory:"
        '
        'lb_win
        '
        Me.lb_win.AutoSize = True
        Me.lb_win.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_win.Location = New System.Drawing.Point(12, 185)
        Me.lb_win.Name = "lb_win"
        Me.lb_win.Size = New System.Drawing.Size(224, 20)
        Me.lb_win.TabIndex = 61
        Me.lb_win.Text = "Data Directory: c:\programs\"
        '
        'lb_win2
        '
        Me.lb_win2.AutoSize = True
        Me.lb_win2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_win2.Location = New System.Drawing.Point(12, 221)
        Me.lb_win2.Name = "lb_win2"
        Me.lb_win2.Size = New System.Drawing.Size(224, 20)
        Me.lb_win2.TabIndex = 62
        Me.lb_win2.Text = "Data Directory: c:\programs\"
        '
        'lb_system
        '
        Me.lb_system.AutoSize = True
        Me.lb_system.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_system.Location = New System.Drawing.Point(12, 256)
        Me.lb_system.Name = "lb_system"
        Me.lb_system.Size = New System.Drawing.Size(224, 20)
        Me.lb_system.TabIndex = 63
        Me.lb_system.Text = "Data Directory: c:\programs\"
        '
        'tb_dir
        '
        Me.tb_dir.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_dir.DefaultText = "Data Directory:"
        Me.tb_dir.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_dir.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_dir.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_dir.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_dir.FillColor = System.Drawing.Color.WhiteSmoke
        Me.tb_dir.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tb_dir.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.tb_dir.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tb_dir.Location = New System.Drawing.Point(12, 347)
        Me.tb_dir.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.tb_dir.Name = "tb_dir"
        Me.tb_dir.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_dir.PlaceholderText = ""
        Me.tb_dir.ReadOnly = True
        Me.tb_dir.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.tb_dir.SelectedText = ""
        Me.tb_dir.Size = New System.Drawing.Size(497, 30)
        Me.tb_dir.TabIndex = 64
        '
        'FR_Settings_Info
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(521, 479)
        Me.Controls.Add(Me.tb_dir)
        Me.Controls.Add(Me.lb_system)
        Me.Controls.Add(Me.lb_win2)
        Me.Controls.Add(Me.lb_win)
        Me.Controls.Add(Me.lb_dir)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lb_version)
        Me.Controls.Add(Me.Guna2PictureBox1)
        Me.Controls.Add(Me.bt_close)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(539, 526)
        Me.MinimumSize = New System.Drawing.Size(539, 526)
        Me.Name = "FR_Settings_Info"
        Me.Text = "INFO"
        CType(Me.Guna2PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2PictureBox1 As Guna.UI2.WinForms.Guna2PictureBox
    Friend WithEvents lb_version As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents lb_dir As Label
    Friend WithEvents lb_win As Label
    Friend WithEvents lb_win2 As Label
    Friend WithEvents lb_system As Label
    Friend WithEvents tb_dir As Guna.UI2.WinForms.Guna2TextBox
End Class
