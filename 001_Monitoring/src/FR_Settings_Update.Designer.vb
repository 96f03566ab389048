<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FR_Settings_Update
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_Settings_Update))
        Me.tb_dir = New Guna.UI2.WinForms.Guna2TextBox()
        Me.lb_dir = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lb_version = New System.Windows.Forms.Label()
        Me.Guna2PictureBox1 = New Guna.UI2.WinForms.Guna2PictureBox()
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_update = New Guna.UI2.WinForms.Guna2Button()
        Me.lb_new_version = New System.Windows.Forms.Label()
        Me.upc = New updateSystemDotNet.updateController()
        CType(Me.Guna2PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.tb_dir.Location = New System.Drawing.Point(12, 408)
        Me.tb_dir.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.tb_dir.Name = "tb_dir"
        Me.tb_dir.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_dir.PlaceholderText = ""
        Me.tb_dir.ReadOnly = True
        Me.tb_dir.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.tb_dir.SelectedText = ""
        Me.tb_dir.Size = New System.Drawing.Size(776, 30)
        Me.tb_dir.TabIndex = 75
        '
        'lb_dir
        '
        Me.lb_dir.AutoSize = True
        Me.lb_dir.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_dir.Location = New System.Drawing.Point(15, 385)
        Me.lb_dir.Name = "lb_dir"
        Me.lb_dir.Size = New System.Drawing.Size(124, 20)
        Me.lb_dir.TabIndex = 71
        Me.lb_dir.Text = "Data Directory:"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(229, 80)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(153, 20)
        Me.LinkLabel1.TabIndex = 66
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "https://app.example"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(128, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 20)
        Me.Label2.TabIndex = 70
        Me.Label2.Text = "Homepage:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(128, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(249, 20)
        Me.Label1.TabIndex = 69
        Me.Label1.Text = "Copyright (C) 2022 Jane Doe"
        '
        'lb_version
        '
        Me.lb_version.AutoSize = True
        Me.lb_version.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_version.Location = New System.Drawing.Point(128, 12)
        Me.lb_version.Name = "lb_version"
        Me.lb_version.Size = New System.Drawing.Size(192, 20)
        Me.lb_version.TabIndex = 68
        Me.lb_version.Text = "LORRITRA - VERSION: "
        '
        'Guna2PictureBox1
        '
        Me.Guna2PictureBox1.Image = My.Resources.Resources.Server_Iconxxxhdpi
        Me.Guna2PictureBox1.ImageRotate = 0!
        Me.Guna2PictureBox1.Location = New System.Drawing.Point(21, 18)
        Me.Guna2PictureBox1.Name = "Guna2PictureBox1"
        Me.Guna2PictureBox1.Size = New System.Drawing.Size(78, 78)
        Me.Guna2PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Guna2PictureBox1.TabIndex = 67
        Me.Guna2PictureBox1.TabStop = False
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
        Me.bt_close.Location = New System.Drawing.Point(305, 460)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(204, 65)
        Me.bt_close.TabIndex = 65
        Me.bt_close.Text = "Close"
        '
        'bt_update
        '
        Me.bt_update.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bt_update.BackColor = System.Drawing.Color.Transparent
        Me.bt_update.BorderRadius = 5
        Me.bt_update.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_update.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_update.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_update.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_update.Enabled = False
        Me.bt_update.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_update.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_update.ForeColor = System.Drawing.Color.White
        Me.bt_update.Location = New System.Drawing.Point(305, 274)
        Me.bt_update.Name = "bt_update"
        Me.bt_update.Size = New System.Drawing.Size(204, 65)
        Me.bt_update.TabIndex = 76
        Me.bt_update.Text = "Update"
        '
        'lb_new_version
        '
        Me.lb_new_version.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb_new_version.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_new_version.Location = New System.Drawing.Point(17, 215)
        Me.lb_new_version.Name = "lb_new_version"
        Me.lb_new_version.Size = New System.Drawing.Size(771, 33)
        Me.lb_new_version.TabIndex = 77
        Me.lb_new_version.Text = "NEW VERSION: -"
        Me.lb_new_version.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'upc
        '
        Me.upc.applicationLocation = ""
        Me.upc.autoCloseHostApplication = True
        Me.upc.Language = updateSystemDotNet.Languages.English
        Me.upc.projectId = "YOUR-PROJECT-ID"
        Me.upc.proxyPassword = Nothing
        Me.upc.proxyUrl = Nothing
        Me.upc.proxyUsername = Nothing
        Me.upc.publicKey = resources.GetString("upc.publicKey")
        Me.upc.releaseFilter.checkForAlpha = False
        Me.upc.releaseFilter.checkForBeta = False
        Me.upc.releaseFilter.checkForFinal = True
        Me.upc.releaseInfo.Version = ""
        Me.upc.requestElevation = True
        Me.upc.retrieveHostVersion = True
        Me.upc.updateUrl = "https://app.example/update"
        '
        'FR_Settings_Update
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(800, 537)
        Me.Controls.Add(Me.lb_new_version)
        Me.Controls.Add(Me.bt_update)
        Me.Controls.Add(Me.tb_dir)
        Me.Controls.Add(Me.lb_dir)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lb_version)
        Me.Controls.Add(Me.Guna2PictureBox1)
        Me.Controls.Add(Me.bt_close)
        Me.Name = "FR_Settings_Update"
        Me.Text = "LORRITRA UPDATE"
        CType(Me.Guna2PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tb_dir As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents lb_dir As Label
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lb_version As Label
    Friend WithEvents Guna2PictureBox1 As Guna.UI2.WinForms.Guna2PictureBox
    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_update As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents lb_new_version As Label
    Friend WithEvents upc As updateSystemDotNet.updateController
End Class
