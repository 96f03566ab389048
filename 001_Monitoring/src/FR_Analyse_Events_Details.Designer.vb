<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FR_Analyse_Events_Details
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_Analyse_Events_Details))
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.tb_event = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tb_source = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tb_date = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tb_eventid = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tb_message = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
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
        Me.bt_close.Location = New System.Drawing.Point(431, 442)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.ShadowDecoration.BorderRadius = 60
        Me.bt_close.Size = New System.Drawing.Size(204, 65)
        Me.bt_close.TabIndex = 6
        Me.bt_close.Text = "Close"
        '
        'tb_event
        '
        Me.tb_event.BorderColor = System.Drawing.Color.DimGray
        Me.tb_event.BorderRadius = 5
        Me.tb_event.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_event.DefaultText = ""
        Me.tb_event.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_event.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_event.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_event.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_event.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_event.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_event.ForeColor = System.Drawing.Color.Black
        Me.tb_event.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_event.Location = New System.Drawing.Point(23, 49)
        Me.tb_event.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_event.Name = "tb_event"
        Me.tb_event.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.tb_event.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_event.PlaceholderText = ""
        Me.tb_event.SelectedText = ""
        Me.tb_event.Size = New System.Drawing.Size(443, 38)
        Me.tb_event.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 23)
        Me.Label1.TabIndex = 59
        Me.Label1.Text = "Event"
        '
        'tb_source
        '
        Me.tb_source.BorderColor = System.Drawing.Color.DimGray
        Me.tb_source.BorderRadius = 5
        Me.tb_source.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_source.DefaultText = ""
        Me.tb_source.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_source.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_source.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_source.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_source.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_source.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_source.ForeColor = System.Drawing.Color.Black
        Me.tb_source.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_source.Location = New System.Drawing.Point(23, 141)
        Me.tb_source.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_source.Name = "tb_source"
        Me.tb_source.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.tb_source.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_source.PlaceholderText = ""
        Me.tb_source.SelectedText = ""
        Me.tb_source.Size = New System.Drawing.Size(443, 38)
        Me.tb_source.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 23)
        Me.Label2.TabIndex = 61
        Me.Label2.Text = "Source"
        '
        'tb_date
        '
        Me.tb_date.BorderColor = System.Drawing.Color.DimGray
        Me.tb_date.BorderRadius = 5
        Me.tb_date.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_date.DefaultText = ""
        Me.tb_date.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_date.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_date.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_date.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_date.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_date.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_date.ForeColor = System.Drawing.Color.Black
        Me.tb_date.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_date.Location = New System.Drawing.Point(594, 141)
        Me.tb_date.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_date.Name = "tb_date"
        Me.tb_date.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.tb_date.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_date.PlaceholderText = ""
        Me.tb_date.SelectedText = ""
        Me.tb_date.Size = New System.Drawing.Size(443, 38)
        Me.tb_date.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(591, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 23)
        Me.Label3.TabIndex = 65
        Me.Label3.Text = "Date/Time"
        '
        'tb_eventid
        '
        Me.tb_eventid.BorderColor = System.Drawing.Color.DimGray
        Me.tb_eventid.BorderRadius = 5
        Me.tb_eventid.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_eventid.DefaultText = ""
        Me.tb_eventid.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_eventid.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_eventid.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_eventid.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_eventid.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_eventid.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_eventid.ForeColor = System.Drawing.Color.Black
        Me.tb_eventid.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_eventid.Location = New System.Drawing.Point(594, 49)
        Me.tb_eventid.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_eventid.Name = "tb_eventid"
        Me.tb_eventid.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.tb_eventid.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_eventid.PlaceholderText = ""
        Me.tb_eventid.SelectedText = ""
        Me.tb_eventid.Size = New System.Drawing.Size(443, 38)
        Me.tb_eventid.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(590, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 23)
        Me.Label4.TabIndex = 63
        Me.Label4.Text = "Event ID"
        '
        'tb_message
        '
        Me.tb_message.BorderColor = System.Drawing.Color.DimGray
        Me.tb_message.BorderRadius = 5
        Me.tb_message.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_message.DefaultText = ""
        Me.tb_message.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.tb_message.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.tb_message.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_message.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.tb_message.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_message.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_message.ForeColor = System.Drawing.Color.Black
        Me.tb_message.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.tb_message.Location = New System.Drawing.Point(24, 245)
        Me.tb_message.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_message.Multiline = True
        Me.tb_message.Name = "tb_message"
        Me.tb_message.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.tb_message.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_message.PlaceholderText = ""
        Me.tb_message.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tb_message.SelectedText = ""
        Me.tb_message.Size = New System.Drawing.Size(1013, 173)
        Me.tb_message.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(20, 218)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 23)
        Me.Label5.TabIndex = 68
        Me.Label5.Text = "Message"
        '
        'FR_Analyse_Events_Details
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1072, 519)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tb_message)
        Me.Controls.Add(Me.tb_date)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tb_eventid)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tb_source)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tb_event)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt_close)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(1090, 566)
        Me.MinimumSize = New System.Drawing.Size(1090, 566)
        Me.Name = "FR_Analyse_Events_Details"
        Me.Text = "Event Logs Details"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents tb_event As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents tb_source As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents tb_date As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents tb_eventid As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents tb_message As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Label5 As Label
End Class
