<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FR_Settings_Mail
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lb_fromname = New System.Windows.Forms.Label()
        Me.TXB_FromName = New Guna.UI2.WinForms.Guna2TextBox()
        Me.lb_frommail = New System.Windows.Forms.Label()
        Me.TXB_FromMail = New Guna.UI2.WinForms.Guna2TextBox()
        Me.lb_server = New System.Windows.Forms.Label()
        Me.TXB_SMTPServer = New Guna.UI2.WinForms.Guna2TextBox()
        Me.lb_user = New System.Windows.Forms.Label()
        Me.TXB_Username = New Guna.UI2.WinForms.Guna2TextBox()
        Me.lb_password = New System.Windows.Forms.Label()
        Me.TXB_Password = New Guna.UI2.WinForms.Guna2TextBox()
        Me.lb_port = New System.Windows.Forms.Label()
        Me.TXB_Port = New Guna.UI2.WinForms.Guna2TextBox()
        Me.lb_tls = New System.Windows.Forms.Label()
        Me.CB_TLS = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.CB_SSL = New Guna.UI2.WinForms.Guna2CustomCheckBox()
        Me.lb_ssl = New System.Windows.Forms.Label()
        Me.bt_test = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_save = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(483, 48)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Mail server for notifications"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb_fromname
        '
        Me.lb_fromname.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_fromname.ForeColor = System.Drawing.Color.Black
        Me.lb_fromname.Location = New System.Drawing.Point(13, 55)
        Me.lb_fromname.Name = "lb_fromname"
        Me.lb_fromname.Size = New System.Drawing.Size(457, 23)
        Me.lb_fromname.TabIndex = 21
        Me.lb_fromname.Text = "Sender Name"
        '
        'TXB_FromName
        '
        Me.TXB_FromName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXB_FromName.BorderColor = System.Drawing.Color.DimGray
        Me.TXB_FromName.BorderRadius = 5
        Me.TXB_FromName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TXB_FromName.DefaultText = ""
        Me.TXB_FromName.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.TXB_FromName.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.TXB_FromName.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.TXB_FromName.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.TXB_FromName.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.TXB_FromName.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXB_FromName.ForeColor = System.Drawing.Color.Black
        Me.TXB_FromName.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.TXB_FromName.Location = New System.Drawing.Point(13, 80)
        Me.TXB_FromName.Margin = New System.Windows.Forms.Padding(4)
        Me.TXB_FromName.Name = "TXB_FromName"
        Me.TXB_FromName.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.TXB_FromName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TXB_FromName.PlaceholderText = ""
        Me.TXB_FromName.SelectedText = ""
        Me.TXB_FromName.Size = New System.Drawing.Size(457, 38)
        Me.TXB_FromName.TabIndex = 1
        '
        'lb_frommail
        '
        Me.lb_frommail.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_frommail.ForeColor = System.Drawing.Color.Black
        Me.lb_frommail.Location = New System.Drawing.Point(13, 125)
        Me.lb_frommail.Name = "lb_frommail"
        Me.lb_frommail.Size = New System.Drawing.Size(457, 23)
        Me.lb_frommail.TabIndex = 22
        Me.lb_frommail.Text = "Sender Mail Address"
        '
        'TXB_FromMail
        '
        Me.TXB_FromMail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXB_FromMail.BorderColor = System.Drawing.Color.DimGray
        Me.TXB_FromMail.BorderRadius = 5
        Me.TXB_FromMail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TXB_FromMail.DefaultText = ""
        Me.TXB_FromMail.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.TXB_FromMail.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.TXB_FromMail.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.TXB_FromMail.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.TXB_FromMail.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.TXB_FromMail.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXB_FromMail.ForeColor = System.Drawing.Color.Black
        Me.TXB_FromMail.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.TXB_FromMail.Location = New System.Drawing.Point(13, 150)
        Me.TXB_FromMail.Margin = New System.Windows.Forms.Padding(4)
        Me.TXB_FromMail.Name = "TXB_FromMail"
        Me.TXB_FromMail.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.TXB_FromMail.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TXB_FromMail.PlaceholderText = ""
        Me.TXB_FromMail.SelectedText = ""
        Me.TXB_FromMail.Size = New System.Drawing.Size(457, 38)
        Me.TXB_FromMail.TabIndex = 2
        '
        'lb_server
        '
        Me.lb_server.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_server.ForeColor = System.Drawing.Color.Black
        Me.lb_server.Location = New System.Drawing.Point(13, 195)
        Me.lb_server.Name = "lb_server"
        Me.lb_server.Size = New System.Drawing.Size(457, 23)
        Me.lb_server.TabIndex = 23
        Me.lb_server.Text = "SMTP Server"
        '
        'TXB_SMTPServer
        '
        Me.TXB_SMTPServer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXB_SMTPServer.BorderColor = System.Drawing.Color.DimGray
        Me.TXB_SMTPServer.BorderRadius = 5
        Me.TXB_SMTPServer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TXB_SMTPServer.DefaultText = ""
        Me.TXB_SMTPServer.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.TXB_SMTPServer.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.TXB_SMTPServer.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.TXB_SMTPServer.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.TXB_SMTPServer.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.TXB_SMTPServer.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXB_SMTPServer.ForeColor = System.Drawing.Color.Black
        Me.TXB_SMTPServer.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.TXB_SMTPServer.Location = New System.Drawing.Point(13, 220)
        Me.TXB_SMTPServer.Margin = New System.Windows.Forms.Padding(4)
        Me.TXB_SMTPServer.Name = "TXB_SMTPServer"
        Me.TXB_SMTPServer.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.TXB_SMTPServer.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TXB_SMTPServer.PlaceholderText = ""
        Me.TXB_SMTPServer.SelectedText = ""
        Me.TXB_SMTPServer.Size = New System.Drawing.Size(457, 38)
        Me.TXB_SMTPServer.TabIndex = 3
        '
        'lb_user
        '
        Me.lb_user.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_user.ForeColor = System.Drawing.Color.Black
        Me.lb_user.Location = New System.Drawing.Point(13, 265)
        Me.lb_user.Name = "lb_user"
        Me.lb_user.Size = New System.Drawing.Size(457, 23)
        Me.lb_user.TabIndex = 24
        Me.lb_user.Text = "Username"
        '
        'TXB_Username
        '
        Me.TXB_Username.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXB_Username.BorderColor = System.Drawing.Color.DimGray
        Me.TXB_Username.BorderRadius = 5
        Me.TXB_Username.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TXB_Username.DefaultText = ""
        Me.TXB_Username.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.TXB_Username.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.TXB_Username.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.TXB_Username.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.TXB_Username.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.TXB_Username.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXB_Username.ForeColor = System.Drawing.Color.Black
        Me.TXB_Username.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.TXB_Username.Location = New System.Drawing.Point(13, 290)
        Me.TXB_Username.Margin = New System.Windows.Forms.Padding(4)
        Me.TXB_Username.Name = "TXB_Username"
        Me.TXB_Username.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.TXB_Username.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TXB_Username.PlaceholderText = ""
        Me.TXB_Username.SelectedText = ""
        Me.TXB_Username.Size = New System.Drawing.Size(457, 38)
        Me.TXB_Username.TabIndex = 4
        '
        'lb_password
        '
        Me.lb_password.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_password.ForeColor = System.Drawing.Color.Black
        Me.lb_password.Location = New System.Drawing.Point(13, 335)
        Me.lb_password.Name = "lb_password"
        Me.lb_password.Size = New System.Drawing.Size(457, 23)
        Me.lb_password.TabIndex = 25
        Me.lb_password.Text = "Password"
        '
        'TXB_Password
        '
        Me.TXB_Password.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXB_Password.BorderColor = System.Drawing.Color.DimGray
        Me.TXB_Password.BorderRadius = 5
        Me.TXB_Password.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TXB_Password.DefaultText = ""
        Me.TXB_Password.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.TXB_Password.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.TXB_Password.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.TXB_Password.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.TXB_Password.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.TXB_Password.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXB_Password.ForeColor = System.Drawing.Color.Black
        Me.TXB_Password.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.TXB_Password.Location = New System.Drawing.Point(13, 360)
        Me.TXB_Password.Margin = New System.Windows.Forms.Padding(4)
        Me.TXB_Password.Name = "TXB_Password"
        Me.TXB_Password.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.TXB_Password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TXB_Password.PlaceholderText = ""
        Me.TXB_Password.SelectedText = ""
        Me.TXB_Password.Size = New System.Drawing.Size(457, 38)
        Me.TXB_Password.TabIndex = 5
        '
        'lb_port
        '
        Me.lb_port.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_port.ForeColor = System.Drawing.Color.Black
        Me.lb_port.Location = New System.Drawing.Point(13, 405)
        Me.lb_port.Name = "lb_port"
        Me.lb_port.Size = New System.Drawing.Size(457, 23)
        Me.lb_port.TabIndex = 26
        Me.lb_port.Text = "Port"
        '
        'TXB_Port
        '
        Me.TXB_Port.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXB_Port.BorderColor = System.Drawing.Color.DimGray
        Me.TXB_Port.BorderRadius = 5
        Me.TXB_Port.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TXB_Port.DefaultText = ""
        Me.TXB_Port.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.TXB_Port.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.TXB_Port.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.TXB_Port.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.TXB_Port.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.TXB_Port.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXB_Port.ForeColor = System.Drawing.Color.Black
        Me.TXB_Port.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.TXB_Port.Location = New System.Drawing.Point(13, 430)
        Me.TXB_Port.Margin = New System.Windows.Forms.Padding(4)
        Me.TXB_Port.Name = "TXB_Port"
        Me.TXB_Port.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.TXB_Port.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TXB_Port.PlaceholderText = ""
        Me.TXB_Port.SelectedText = ""
        Me.TXB_Port.Size = New System.Drawing.Size(457, 38)
        Me.TXB_Port.TabIndex = 6
        '
        'lb_tls
        '
        Me.lb_tls.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_tls.ForeColor = System.Drawing.Color.Black
        Me.lb_tls.Location = New System.Drawing.Point(13, 475)
        Me.lb_tls.Name = "lb_tls"
        Me.lb_tls.Size = New System.Drawing.Size(457, 23)
        Me.lb_tls.TabIndex = 27
        Me.lb_tls.Text = "Encryption (with SSL)"
        '
        'CB_TLS
        '
        Me.CB_TLS.BorderColor = System.Drawing.Color.DimGray
        Me.CB_TLS.BorderRadius = 5
        Me.CB_TLS.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CB_TLS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_TLS.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.CB_TLS.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.CB_TLS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.CB_TLS.ForeColor = System.Drawing.Color.Black
        Me.CB_TLS.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.CB_TLS.ItemHeight = 30
        Me.CB_TLS.Items.AddRange(New Object() {"TLS 1.0", "TLS 1.1", "TLS 1.2", "SSL"})
        Me.CB_TLS.Location = New System.Drawing.Point(13, 500)
        Me.CB_TLS.Name = "CB_TLS"
        Me.CB_TLS.Size = New System.Drawing.Size(340, 36)
        Me.CB_TLS.StartIndex = 0
        Me.CB_TLS.TabIndex = 7
        '
        'CB_SSL
        '
        Me.CB_SSL.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CB_SSL.CheckedState.BorderRadius = 5
        Me.CB_SSL.CheckedState.BorderThickness = 1
        Me.CB_SSL.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.CB_SSL.Location = New System.Drawing.Point(370, 503)
        Me.CB_SSL.Name = "CB_SSL"
        Me.CB_SSL.Size = New System.Drawing.Size(30, 30)
        Me.CB_SSL.TabIndex = 8
        Me.CB_SSL.UncheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.CB_SSL.UncheckedState.BorderRadius = 5
        Me.CB_SSL.UncheckedState.BorderThickness = 1
        Me.CB_SSL.UncheckedState.FillColor = System.Drawing.Color.White
        '
        'lb_ssl
        '
        Me.lb_ssl.AutoSize = True
        Me.lb_ssl.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_ssl.ForeColor = System.Drawing.Color.Black
        Me.lb_ssl.Location = New System.Drawing.Point(410, 506)
        Me.lb_ssl.Name = "lb_ssl"
        Me.lb_ssl.Size = New System.Drawing.Size(40, 23)
        Me.lb_ssl.TabIndex = 28
        Me.lb_ssl.Text = "SSL"
        '
        'bt_test
        '
        Me.bt_test.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_test.BackColor = System.Drawing.Color.Transparent
        Me.bt_test.BorderRadius = 5
        Me.bt_test.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_test.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_test.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_test.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_test.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_test.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_test.ForeColor = System.Drawing.Color.White
        Me.bt_test.Location = New System.Drawing.Point(12, 560)
        Me.bt_test.Name = "bt_test"
        Me.bt_test.Size = New System.Drawing.Size(459, 34)
        Me.bt_test.TabIndex = 9
        Me.bt_test.Text = "Send Test Mail"
        '
        'bt_save
        '
        Me.bt_save.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_save.BackColor = System.Drawing.Color.Transparent
        Me.bt_save.BorderRadius = 5
        Me.bt_save.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_save.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_save.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_save.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_save.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_save.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_save.ForeColor = System.Drawing.Color.White
        Me.bt_save.Location = New System.Drawing.Point(12, 605)
        Me.bt_save.Name = "bt_save"
        Me.bt_save.Size = New System.Drawing.Size(459, 34)
        Me.bt_save.TabIndex = 10
        Me.bt_save.Text = "Save"
        '
        'bt_close
        '
        Me.bt_close.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_close.BackColor = System.Drawing.Color.Transparent
        Me.bt_close.BorderRadius = 5
        Me.bt_close.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_close.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_close.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_close.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_close.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_close.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_close.ForeColor = System.Drawing.Color.White
        Me.bt_close.Location = New System.Drawing.Point(12, 650)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(459, 34)
        Me.bt_close.TabIndex = 11
        Me.bt_close.Text = "Close"
        '
        'FR_Settings_Mail
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(483, 707)
        Me.Controls.Add(Me.TXB_FromName)
        Me.Controls.Add(Me.lb_fromname)
        Me.Controls.Add(Me.TXB_FromMail)
        Me.Controls.Add(Me.lb_frommail)
        Me.Controls.Add(Me.TXB_SMTPServer)
        Me.Controls.Add(Me.lb_server)
        Me.Controls.Add(Me.TXB_Username)
        Me.Controls.Add(Me.lb_user)
        Me.Controls.Add(Me.TXB_Password)
        Me.Controls.Add(Me.lb_password)
        Me.Controls.Add(Me.TXB_Port)
        Me.Controls.Add(Me.lb_port)
        Me.Controls.Add(Me.CB_TLS)
        Me.Controls.Add(Me.lb_tls)
        Me.Controls.Add(Me.CB_SSL)
        Me.Controls.Add(Me.lb_ssl)
        Me.Controls.Add(Me.bt_test)
        Me.Controls.Add(Me.bt_save)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FR_Settings_Mail"
        Me.Text = "Mail Server"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents lb_fromname As Label
    Friend WithEvents TXB_FromName As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents lb_frommail As Label
    Friend WithEvents TXB_FromMail As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents lb_server As Label
    Friend WithEvents TXB_SMTPServer As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents lb_user As Label
    Friend WithEvents TXB_Username As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents lb_password As Label
    Friend WithEvents TXB_Password As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents lb_port As Label
    Friend WithEvents TXB_Port As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents lb_tls As Label
    Friend WithEvents CB_TLS As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents CB_SSL As Guna.UI2.WinForms.Guna2CustomCheckBox
    Friend WithEvents lb_ssl As Label
    Friend WithEvents bt_test As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_save As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
End Class
