<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FR_Settings_Sensor_Mail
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_Settings_Sensor_Mail))
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_add = New Guna.UI2.WinForms.Guna2Button()
        Me.lb_bezeichnung = New System.Windows.Forms.Label()
        Me.tb_subject = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tb_body = New Guna.UI2.WinForms.Guna2TextBox()
        Me.bt_send = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_recipient = New Guna.UI2.WinForms.Guna2Button()
        Me.dgv_placeholder = New Guna.UI2.WinForms.Guna2DataGridView()
        Me.Service = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.desc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tb_description = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.dgv_placeholder, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.bt_close.Location = New System.Drawing.Point(12, 599)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(204, 65)
        Me.bt_close.TabIndex = 7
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
        Me.bt_add.Location = New System.Drawing.Point(890, 599)
        Me.bt_add.Name = "bt_add"
        Me.bt_add.Size = New System.Drawing.Size(204, 65)
        Me.bt_add.TabIndex = 6
        Me.bt_add.Text = "Save"
        '
        'lb_bezeichnung
        '
        Me.lb_bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb_bezeichnung.BackColor = System.Drawing.Color.White
        Me.lb_bezeichnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_bezeichnung.Location = New System.Drawing.Point(-1, -1)
        Me.lb_bezeichnung.Name = "lb_bezeichnung"
        Me.lb_bezeichnung.Size = New System.Drawing.Size(1112, 73)
        Me.lb_bezeichnung.TabIndex = 38
        Me.lb_bezeichnung.Text = "MAIL SETTINGS"
        Me.lb_bezeichnung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tb_subject
        '
        Me.tb_subject.AutoScroll = True
        Me.tb_subject.BorderColor = System.Drawing.Color.DimGray
        Me.tb_subject.BorderRadius = 5
        Me.tb_subject.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_subject.DefaultText = ""
        Me.tb_subject.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_subject.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_subject.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_subject.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_subject.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_subject.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.tb_subject.ForeColor = System.Drawing.Color.Black
        Me.tb_subject.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_subject.Location = New System.Drawing.Point(102, 103)
        Me.tb_subject.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_subject.Multiline = True
        Me.tb_subject.Name = "tb_subject"
        Me.tb_subject.Padding = New System.Windows.Forms.Padding(14, 0, 0, 0)
        Me.tb_subject.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_subject.PlaceholderText = ""
        Me.tb_subject.SelectedText = ""
        Me.tb_subject.Size = New System.Drawing.Size(603, 82)
        Me.tb_subject.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 111)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 25)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Subject"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(33, 230)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 25)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Body"
        '
        'tb_body
        '
        Me.tb_body.AutoScroll = True
        Me.tb_body.BorderColor = System.Drawing.Color.DimGray
        Me.tb_body.BorderRadius = 5
        Me.tb_body.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_body.DefaultText = ""
        Me.tb_body.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_body.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_body.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_body.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_body.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_body.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.tb_body.ForeColor = System.Drawing.Color.Black
        Me.tb_body.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_body.Location = New System.Drawing.Point(102, 220)
        Me.tb_body.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_body.Multiline = True
        Me.tb_body.Name = "tb_body"
        Me.tb_body.Padding = New System.Windows.Forms.Padding(14, 0, 0, 0)
        Me.tb_body.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_body.PlaceholderText = ""
        Me.tb_body.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tb_body.SelectedText = ""
        Me.tb_body.Size = New System.Drawing.Size(603, 257)
        Me.tb_body.TabIndex = 2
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
        Me.bt_send.Location = New System.Drawing.Point(433, 494)
        Me.bt_send.Name = "bt_send"
        Me.bt_send.Size = New System.Drawing.Size(272, 35)
        Me.bt_send.TabIndex = 4
        Me.bt_send.Text = "Send Test Mail"
        '
        'bt_recipient
        '
        Me.bt_recipient.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bt_recipient.BackColor = System.Drawing.Color.Transparent
        Me.bt_recipient.BorderRadius = 5
        Me.bt_recipient.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_recipient.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_recipient.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_recipient.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_recipient.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_recipient.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_recipient.ForeColor = System.Drawing.Color.White
        Me.bt_recipient.Location = New System.Drawing.Point(102, 494)
        Me.bt_recipient.Name = "bt_recipient"
        Me.bt_recipient.Size = New System.Drawing.Size(174, 35)
        Me.bt_recipient.TabIndex = 3
        Me.bt_recipient.Text = "Add Recipient"
        '
        'dgv_placeholder
        '
        Me.dgv_placeholder.AllowUserToAddRows = False
        Me.dgv_placeholder.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle1.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.dgv_placeholder.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_placeholder.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_placeholder.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.[Single]
        Me.dgv_placeholder.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_placeholder.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv_placeholder.ColumnHeadersHeight = 27
        Me.dgv_placeholder.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.dgv_placeholder.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Service, Me.desc})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(252, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_placeholder.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgv_placeholder.GridColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.dgv_placeholder.Location = New System.Drawing.Point(775, 103)
        Me.dgv_placeholder.MultiSelect = False
        Me.dgv_placeholder.Name = "dgv_placeholder"
        Me.dgv_placeholder.ReadOnly = True
        Me.dgv_placeholder.RowHeadersVisible = False
        Me.dgv_placeholder.RowHeadersWidth = 51
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.dgv_placeholder.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv_placeholder.RowTemplate.Height = 50
        Me.dgv_placeholder.ShowCellErrors = False
        Me.dgv_placeholder.ShowEditingIcon = False
        Me.dgv_placeholder.ShowRowErrors = False
        Me.dgv_placeholder.Size = New System.Drawing.Size(294, 258)
        Me.dgv_placeholder.TabIndex = 5
        Me.dgv_placeholder.Theme = Guna.UI2.WinForms.Enums.DataGridViewPresetThemes.Guna_Royal
        Me.dgv_placeholder.ThemeStyle.AlternatingRowsStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.dgv_placeholder.ThemeStyle.AlternatingRowsStyle.Font = Nothing
        Me.dgv_placeholder.ThemeStyle.AlternatingRowsStyle.ForeColor = System.Drawing.Color.Empty
        Me.dgv_placeholder.ThemeStyle.AlternatingRowsStyle.SelectionBackColor = System.Drawing.Color.Empty
        Me.dgv_placeholder.ThemeStyle.AlternatingRowsStyle.SelectionForeColor = System.Drawing.Color.Empty
        Me.dgv_placeholder.ThemeStyle.BackColor = System.Drawing.Color.White
        Me.dgv_placeholder.ThemeStyle.GridColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.dgv_placeholder.ThemeStyle.HeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.dgv_placeholder.ThemeStyle.HeaderStyle.BorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgv_placeholder.ThemeStyle.HeaderStyle.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.dgv_placeholder.ThemeStyle.HeaderStyle.ForeColor = System.Drawing.Color.White
        Me.dgv_placeholder.ThemeStyle.HeaderStyle.HeaightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.dgv_placeholder.ThemeStyle.HeaderStyle.Height = 27
        Me.dgv_placeholder.ThemeStyle.ReadOnly = True
        Me.dgv_placeholder.ThemeStyle.RowsStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.dgv_placeholder.ThemeStyle.RowsStyle.BorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.[Single]
        Me.dgv_placeholder.ThemeStyle.RowsStyle.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv_placeholder.ThemeStyle.RowsStyle.ForeColor = System.Drawing.Color.Black
        Me.dgv_placeholder.ThemeStyle.RowsStyle.Height = 50
        Me.dgv_placeholder.ThemeStyle.RowsStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.dgv_placeholder.ThemeStyle.RowsStyle.SelectionForeColor = System.Drawing.Color.Black
        '
        'Service
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Service.DefaultCellStyle = DataGridViewCellStyle5
        Me.Service.HeaderText = "Placeholder"
        Me.Service.MinimumWidth = 6
        Me.Service.Name = "Service"
        Me.Service.ReadOnly = True
        '
        'desc
        '
        Me.desc.HeaderText = "desc"
        Me.desc.MinimumWidth = 6
        Me.desc.Name = "desc"
        Me.desc.ReadOnly = True
        Me.desc.Visible = False
        '
        'tb_description
        '
        Me.tb_description.AutoScroll = True
        Me.tb_description.BorderColor = System.Drawing.Color.DimGray
        Me.tb_description.BorderRadius = 5
        Me.tb_description.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_description.DefaultText = ""
        Me.tb_description.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_description.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_description.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_description.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_description.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_description.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_description.ForeColor = System.Drawing.Color.Black
        Me.tb_description.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_description.Location = New System.Drawing.Point(775, 400)
        Me.tb_description.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_description.Multiline = True
        Me.tb_description.Name = "tb_description"
        Me.tb_description.Padding = New System.Windows.Forms.Padding(14, 0, 0, 0)
        Me.tb_description.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_description.PlaceholderText = ""
        Me.tb_description.SelectedText = ""
        Me.tb_description.Size = New System.Drawing.Size(294, 129)
        Me.tb_description.TabIndex = 46
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(772, 379)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 17)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "Description"
        '
        'FR_Settings_Sensor_Mail
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1106, 676)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tb_description)
        Me.Controls.Add(Me.dgv_placeholder)
        Me.Controls.Add(Me.bt_recipient)
        Me.Controls.Add(Me.bt_send)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tb_body)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb_subject)
        Me.Controls.Add(Me.lb_bezeichnung)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.bt_add)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FR_Settings_Sensor_Mail"
        Me.Text = "Mail Settings"
        CType(Me.dgv_placeholder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_add As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents lb_bezeichnung As Label
    Friend WithEvents tb_subject As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents tb_body As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents bt_send As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_recipient As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents dgv_placeholder As Guna.UI2.WinForms.Guna2DataGridView
    Friend WithEvents tb_description As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Service As DataGridViewTextBoxColumn
    Friend WithEvents desc As DataGridViewTextBoxColumn
    Friend WithEvents Label3 As Label
End Class
