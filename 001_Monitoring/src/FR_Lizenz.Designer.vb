<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FR_Lizenz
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_Lizenz))
        Me.bt_activate = New Guna.UI2.WinForms.Guna2Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lb_eventlog = New System.Windows.Forms.Label()
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.tb_key = New Guna.UI2.WinForms.Guna2TextBox()
        Me.lb_licensing = New System.Windows.Forms.Label()
        Me.lb_activ = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt_activate
        '
        Me.bt_activate.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bt_activate.Animated = True
        Me.bt_activate.BackColor = System.Drawing.Color.Transparent
        Me.bt_activate.BorderRadius = 5
        Me.bt_activate.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_activate.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_activate.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_activate.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_activate.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_activate.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_activate.ForeColor = System.Drawing.Color.White
        Me.bt_activate.Location = New System.Drawing.Point(300, 265)
        Me.bt_activate.Name = "bt_activate"
        Me.bt_activate.Size = New System.Drawing.Size(204, 65)
        Me.bt_activate.TabIndex = 2
        Me.bt_activate.Text = "Activate"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.lb_eventlog)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 90)
        Me.Panel1.TabIndex = 62
        '
        'lb_eventlog
        '
        Me.lb_eventlog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb_eventlog.BackColor = System.Drawing.Color.White
        Me.lb_eventlog.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_eventlog.Location = New System.Drawing.Point(19, 28)
        Me.lb_eventlog.Name = "lb_eventlog"
        Me.lb_eventlog.Size = New System.Drawing.Size(761, 49)
        Me.lb_eventlog.TabIndex = 8
        Me.lb_eventlog.Text = "LICENSING"
        Me.lb_eventlog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.bt_close.Location = New System.Drawing.Point(300, 373)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(204, 65)
        Me.bt_close.TabIndex = 3
        Me.bt_close.Text = "Close"
        '
        'tb_key
        '
        Me.tb_key.BorderColor = System.Drawing.Color.DimGray
        Me.tb_key.BorderRadius = 5
        Me.tb_key.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_key.DefaultText = ""
        Me.tb_key.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_key.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_key.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_key.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_key.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_key.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_key.ForeColor = System.Drawing.Color.Black
        Me.tb_key.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_key.Location = New System.Drawing.Point(195, 158)
        Me.tb_key.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_key.Name = "tb_key"
        Me.tb_key.Padding = New System.Windows.Forms.Padding(14, 0, 0, 0)
        Me.tb_key.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_key.PlaceholderText = ""
        Me.tb_key.SelectedText = ""
        Me.tb_key.Size = New System.Drawing.Size(420, 39)
        Me.tb_key.TabIndex = 1
        '
        'lb_licensing
        '
        Me.lb_licensing.AutoSize = True
        Me.lb_licensing.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_licensing.Location = New System.Drawing.Point(337, 118)
        Me.lb_licensing.Name = "lb_licensing"
        Me.lb_licensing.Size = New System.Drawing.Size(137, 25)
        Me.lb_licensing.TabIndex = 65
        Me.lb_licensing.Text = "Licensing key:"
        '
        'lb_activ
        '
        Me.lb_activ.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_activ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.lb_activ.Location = New System.Drawing.Point(63, 109)
        Me.lb_activ.MaximumSize = New System.Drawing.Size(674, 221)
        Me.lb_activ.MinimumSize = New System.Drawing.Size(674, 221)
        Me.lb_activ.Name = "lb_activ"
        Me.lb_activ.Size = New System.Drawing.Size(674, 221)
        Me.lb_activ.TabIndex = 66
        Me.lb_activ.Text = "Program is activated successfully"
        Me.lb_activ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lb_activ.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(323, 212)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(279, 20)
        Me.LinkLabel1.TabIndex = 67
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "https://www.vendor.example/pricing.php"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(212, 212)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 20)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "Get your key:"
        '
        'FR_Lizenz
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.lb_activ)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lb_licensing)
        Me.Controls.Add(Me.tb_key)
        Me.Controls.Add(Me.bt_activate)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.bt_close)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(818, 497)
        Me.MinimumSize = New System.Drawing.Size(818, 497)
        Me.Name = "FR_Lizenz"
        Me.Text = "Licensing"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents bt_activate As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lb_eventlog As Label
    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents tb_key As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents lb_licensing As Label
    Friend WithEvents lb_activ As Label
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents Label2 As Label
End Class
