<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FR_Testmail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_Testmail))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Guna2Button1 = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_send = New Guna.UI2.WinForms.Guna2Button()
        Me.tb_mail = New Guna.UI2.WinForms.Guna2TextBox()
        Me.lb_status = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(442, 36)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Testmail"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Guna2Button1
        '
        Me.Guna2Button1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Guna2Button1.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Button1.BorderRadius = 5
        Me.Guna2Button1.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button1.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button1.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button1.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button1.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Guna2Button1.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.Guna2Button1.ForeColor = System.Drawing.Color.White
        Me.Guna2Button1.Location = New System.Drawing.Point(139, 282)
        Me.Guna2Button1.Name = "Guna2Button1"
        Me.Guna2Button1.ShadowDecoration.BorderRadius = 60
        Me.Guna2Button1.Size = New System.Drawing.Size(176, 43)
        Me.Guna2Button1.TabIndex = 3
        Me.Guna2Button1.Text = "Close"
        '
        'bt_send
        '
        Me.bt_send.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bt_send.BackColor = System.Drawing.Color.Transparent
        Me.bt_send.BorderRadius = 5
        Me.bt_send.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_send.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_send.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_send.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_send.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_send.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_send.ForeColor = System.Drawing.Color.White
        Me.bt_send.Location = New System.Drawing.Point(139, 199)
        Me.bt_send.Name = "bt_send"
        Me.bt_send.ShadowDecoration.BorderRadius = 60
        Me.bt_send.Size = New System.Drawing.Size(176, 43)
        Me.bt_send.TabIndex = 2
        Me.bt_send.Text = "Send Mail"
        '
        'tb_mail
        '
        Me.tb_mail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb_mail.BorderColor = System.Drawing.Color.DimGray
        Me.tb_mail.BorderRadius = 5
        Me.tb_mail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_mail.DefaultText = "mail@domain.com"
        Me.tb_mail.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_mail.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_mail.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_mail.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_mail.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_mail.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_mail.ForeColor = System.Drawing.Color.Black
        Me.tb_mail.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_mail.Location = New System.Drawing.Point(33, 58)
        Me.tb_mail.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_mail.Name = "tb_mail"
        Me.tb_mail.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.tb_mail.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_mail.PlaceholderText = ""
        Me.tb_mail.SelectedText = ""
        Me.tb_mail.Size = New System.Drawing.Size(387, 38)
        Me.tb_mail.TabIndex = 1
        Me.tb_mail.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_status
        '
        Me.lb_status.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lb_status.BackColor = System.Drawing.Color.LightGreen
        Me.lb_status.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_status.Location = New System.Drawing.Point(84, 103)
        Me.lb_status.Name = "lb_status"
        Me.lb_status.Size = New System.Drawing.Size(289, 33)
        Me.lb_status.TabIndex = 6
        Me.lb_status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FR_Testmail
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(442, 337)
        Me.Controls.Add(Me.lb_status)
        Me.Controls.Add(Me.tb_mail)
        Me.Controls.Add(Me.bt_send)
        Me.Controls.Add(Me.Guna2Button1)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(387, 339)
        Me.Name = "FR_Testmail"
        Me.Text = "Test Mail Settings"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Guna2Button1 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_send As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents tb_mail As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents lb_status As Label
End Class
