<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FR_Settings_Recipient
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_Settings_Recipient))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.BT_Delete = New Guna.UI2.WinForms.Guna2Button()
        Me.BT_Add = New Guna.UI2.WinForms.Guna2Button()
        Me.TXB_Mail = New Guna.UI2.WinForms.Guna2TextBox()
        Me.DGV_Mail_Addresses = New Guna.UI2.WinForms.Guna2DataGridView()
        Me.Mailto1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lb_info = New System.Windows.Forms.Label()
        CType(Me.DGV_Mail_Addresses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(0, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(494, 31)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Add Mail Adress"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(483, 48)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Recipients for notifications"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.bt_close.Location = New System.Drawing.Point(12, 570)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(459, 34)
        Me.bt_close.TabIndex = 5
        Me.bt_close.Text = "Close"
        '
        'BT_Delete
        '
        Me.BT_Delete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BT_Delete.BackColor = System.Drawing.Color.Transparent
        Me.BT_Delete.BorderRadius = 5
        Me.BT_Delete.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.BT_Delete.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.BT_Delete.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.BT_Delete.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.BT_Delete.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.BT_Delete.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.BT_Delete.ForeColor = System.Drawing.Color.White
        Me.BT_Delete.Location = New System.Drawing.Point(12, 512)
        Me.BT_Delete.Name = "BT_Delete"
        Me.BT_Delete.Size = New System.Drawing.Size(459, 34)
        Me.BT_Delete.TabIndex = 4
        Me.BT_Delete.Text = "Remove"
        '
        'BT_Add
        '
        Me.BT_Add.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BT_Add.BackColor = System.Drawing.Color.Transparent
        Me.BT_Add.BorderRadius = 5
        Me.BT_Add.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.BT_Add.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.BT_Add.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.BT_Add.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.BT_Add.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.BT_Add.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.BT_Add.ForeColor = System.Drawing.Color.White
        Me.BT_Add.Location = New System.Drawing.Point(12, 130)
        Me.BT_Add.Name = "BT_Add"
        Me.BT_Add.Size = New System.Drawing.Size(459, 34)
        Me.BT_Add.TabIndex = 2
        Me.BT_Add.Text = "Add"
        '
        'TXB_Mail
        '
        Me.TXB_Mail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXB_Mail.BorderColor = System.Drawing.Color.DimGray
        Me.TXB_Mail.BorderRadius = 5
        Me.TXB_Mail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TXB_Mail.DefaultText = "mail@domain.com"
        Me.TXB_Mail.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.TXB_Mail.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.TXB_Mail.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.TXB_Mail.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.TXB_Mail.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.TXB_Mail.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXB_Mail.ForeColor = System.Drawing.Color.Black
        Me.TXB_Mail.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.TXB_Mail.Location = New System.Drawing.Point(13, 85)
        Me.TXB_Mail.Margin = New System.Windows.Forms.Padding(4)
        Me.TXB_Mail.Name = "TXB_Mail"
        Me.TXB_Mail.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.TXB_Mail.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TXB_Mail.PlaceholderText = ""
        Me.TXB_Mail.SelectedText = ""
        Me.TXB_Mail.Size = New System.Drawing.Size(457, 38)
        Me.TXB_Mail.TabIndex = 1
        Me.TXB_Mail.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DGV_Mail_Addresses
        '
        Me.DGV_Mail_Addresses.AllowUserToAddRows = False
        Me.DGV_Mail_Addresses.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle1.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.DGV_Mail_Addresses.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_Mail_Addresses.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Mail_Addresses.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.[Single]
        Me.DGV_Mail_Addresses.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Mail_Addresses.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_Mail_Addresses.ColumnHeadersHeight = 27
        Me.DGV_Mail_Addresses.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.DGV_Mail_Addresses.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Mailto1})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(252, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Mail_Addresses.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_Mail_Addresses.GridColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.DGV_Mail_Addresses.Location = New System.Drawing.Point(13, 197)
        Me.DGV_Mail_Addresses.MultiSelect = False
        Me.DGV_Mail_Addresses.Name = "DGV_Mail_Addresses"
        Me.DGV_Mail_Addresses.ReadOnly = True
        Me.DGV_Mail_Addresses.RowHeadersVisible = False
        Me.DGV_Mail_Addresses.RowHeadersWidth = 51
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.DGV_Mail_Addresses.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV_Mail_Addresses.RowTemplate.Height = 50
        Me.DGV_Mail_Addresses.ShowCellErrors = False
        Me.DGV_Mail_Addresses.ShowEditingIcon = False
        Me.DGV_Mail_Addresses.ShowRowErrors = False
        Me.DGV_Mail_Addresses.Size = New System.Drawing.Size(453, 266)
        Me.DGV_Mail_Addresses.TabIndex = 3
        Me.DGV_Mail_Addresses.Theme = CType(14, Guna.UI2.WinForms.Enums.DataGridViewPresetThemes)
        Me.DGV_Mail_Addresses.ThemeStyle.AlternatingRowsStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.DGV_Mail_Addresses.ThemeStyle.AlternatingRowsStyle.Font = Nothing
        Me.DGV_Mail_Addresses.ThemeStyle.AlternatingRowsStyle.ForeColor = System.Drawing.Color.Empty
        Me.DGV_Mail_Addresses.ThemeStyle.AlternatingRowsStyle.SelectionBackColor = System.Drawing.Color.Empty
        Me.DGV_Mail_Addresses.ThemeStyle.AlternatingRowsStyle.SelectionForeColor = System.Drawing.Color.Empty
        Me.DGV_Mail_Addresses.ThemeStyle.BackColor = System.Drawing.Color.White
        Me.DGV_Mail_Addresses.ThemeStyle.GridColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.DGV_Mail_Addresses.ThemeStyle.HeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.DGV_Mail_Addresses.ThemeStyle.HeaderStyle.BorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGV_Mail_Addresses.ThemeStyle.HeaderStyle.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.DGV_Mail_Addresses.ThemeStyle.HeaderStyle.ForeColor = System.Drawing.Color.White
        Me.DGV_Mail_Addresses.ThemeStyle.HeaderStyle.HeaightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.DGV_Mail_Addresses.ThemeStyle.HeaderStyle.Height = 27
        Me.DGV_Mail_Addresses.ThemeStyle.ReadOnly = True
        Me.DGV_Mail_Addresses.ThemeStyle.RowsStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.DGV_Mail_Addresses.ThemeStyle.RowsStyle.BorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.[Single]
        Me.DGV_Mail_Addresses.ThemeStyle.RowsStyle.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_Mail_Addresses.ThemeStyle.RowsStyle.ForeColor = System.Drawing.Color.Black
        Me.DGV_Mail_Addresses.ThemeStyle.RowsStyle.Height = 50
        Me.DGV_Mail_Addresses.ThemeStyle.RowsStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.DGV_Mail_Addresses.ThemeStyle.RowsStyle.SelectionForeColor = System.Drawing.Color.Black
        '
        'Mailto1
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Mailto1.DefaultCellStyle = DataGridViewCellStyle5
        Me.Mailto1.HeaderText = "Mail to"
        Me.Mailto1.MinimumWidth = 6
        Me.Mailto1.Name = "Mailto1"
        Me.Mailto1.ReadOnly = True
        '
        'lb_info
        '
        Me.lb_info.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lb_info.AutoSize = True
        Me.lb_info.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.lb_info.Location = New System.Drawing.Point(59, 473)
        Me.lb_info.Name = "lb_info"
        Me.lb_info.Size = New System.Drawing.Size(372, 17)
        Me.lb_info.TabIndex = 48
        Me.lb_info.Text = "if no email addresses are added, the global settings apply"
        Me.lb_info.Visible = False
        '
        'FR_Settings_Recipient
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(483, 616)
        Me.Controls.Add(Me.lb_info)
        Me.Controls.Add(Me.DGV_Mail_Addresses)
        Me.Controls.Add(Me.TXB_Mail)
        Me.Controls.Add(Me.BT_Add)
        Me.Controls.Add(Me.BT_Delete)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(501, 663)
        Me.MinimumSize = New System.Drawing.Size(501, 663)
        Me.Name = "FR_Settings_Recipient"
        Me.Text = "Recipient"
        CType(Me.DGV_Mail_Addresses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents BT_Delete As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents BT_Add As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents TXB_Mail As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents DGV_Mail_Addresses As Guna.UI2.WinForms.Guna2DataGridView
    Friend WithEvents Mailto1 As DataGridViewTextBoxColumn
    Friend WithEvents lb_info As Label
End Class
