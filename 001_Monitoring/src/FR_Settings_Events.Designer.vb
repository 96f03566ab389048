<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FR_Settings_Events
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_Settings_Events))
        Me.bt_back = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_next = New Guna.UI2.WinForms.Guna2Button()
        Me.lb_eventlog = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.bt_mail = New Guna.UI2.WinForms.Guna2Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tb_interval = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Guna2Panel1 = New Guna.UI2.WinForms.Guna2Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cb_critical = New System.Windows.Forms.CheckBox()
        Me.cb_information = New System.Windows.Forms.CheckBox()
        Me.cb_warning = New System.Windows.Forms.CheckBox()
        Me.cb_error = New System.Windows.Forms.CheckBox()
        Me.cb_all = New System.Windows.Forms.CheckBox()
        Me.Guna2Panel2 = New Guna.UI2.WinForms.Guna2Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tb_source = New System.Windows.Forms.TextBox()
        Me.cb_source = New System.Windows.Forms.CheckBox()
        Me.Guna2Panel3 = New Guna.UI2.WinForms.Guna2Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tb_id = New System.Windows.Forms.TextBox()
        Me.cb_events = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.Guna2Panel1.SuspendLayout()
        Me.Guna2Panel2.SuspendLayout()
        Me.Guna2Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt_back
        '
        Me.bt_back.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt_back.BackColor = System.Drawing.Color.Transparent
        Me.bt_back.BorderRadius = 5
        Me.bt_back.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_back.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_back.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_back.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_back.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_back.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_back.ForeColor = System.Drawing.Color.White
        Me.bt_back.Location = New System.Drawing.Point(12, 527)
        Me.bt_back.Name = "bt_back"
        Me.bt_back.Size = New System.Drawing.Size(204, 65)
        Me.bt_back.TabIndex = 13
        Me.bt_back.Text = "Close"
        '
        'bt_next
        '
        Me.bt_next.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_next.BackColor = System.Drawing.Color.Transparent
        Me.bt_next.BorderRadius = 5
        Me.bt_next.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_next.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_next.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_next.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_next.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_next.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_next.ForeColor = System.Drawing.Color.White
        Me.bt_next.Location = New System.Drawing.Point(549, 527)
        Me.bt_next.Name = "bt_next"
        Me.bt_next.Size = New System.Drawing.Size(204, 65)
        Me.bt_next.TabIndex = 12
        Me.bt_next.Text = "Update"
        '
        'lb_eventlog
        '
        Me.lb_eventlog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb_eventlog.BackColor = System.Drawing.Color.White
        Me.lb_eventlog.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_eventlog.Location = New System.Drawing.Point(18, 14)
        Me.lb_eventlog.Name = "lb_eventlog"
        Me.lb_eventlog.Size = New System.Drawing.Size(745, 49)
        Me.lb_eventlog.TabIndex = 8
        Me.lb_eventlog.Text = "Choose the Event Log"
        Me.lb_eventlog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.lb_eventlog)
        Me.Panel1.Location = New System.Drawing.Point(-8, -2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(784, 90)
        Me.Panel1.TabIndex = 37
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(34, 438)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(352, 20)
        Me.Label4.TabIndex = 52
        Me.Label4.Text = "(Interval for checking the sensor for new data)"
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
        Me.bt_mail.Location = New System.Drawing.Point(549, 400)
        Me.bt_mail.Name = "bt_mail"
        Me.bt_mail.Size = New System.Drawing.Size(204, 65)
        Me.bt_mail.TabIndex = 11
        Me.bt_mail.Text = "Mail Settings"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(300, 400)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 25)
        Me.Label5.TabIndex = 50
        Me.Label5.Text = "seconds"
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
        Me.tb_interval.Location = New System.Drawing.Point(171, 395)
        Me.tb_interval.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_interval.Name = "tb_interval"
        Me.tb_interval.Padding = New System.Windows.Forms.Padding(14, 0, 0, 0)
        Me.tb_interval.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tb_interval.PlaceholderText = ""
        Me.tb_interval.SelectedText = ""
        Me.tb_interval.Size = New System.Drawing.Size(124, 39)
        Me.tb_interval.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 400)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(149, 25)
        Me.Label6.TabIndex = 48
        Me.Label6.Text = "Update Interval:"
        '
        'Guna2Panel1
        '
        Me.Guna2Panel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Guna2Panel1.BorderRadius = 5
        Me.Guna2Panel1.BorderThickness = 2
        Me.Guna2Panel1.Controls.Add(Me.Label3)
        Me.Guna2Panel1.Controls.Add(Me.cb_critical)
        Me.Guna2Panel1.Controls.Add(Me.cb_information)
        Me.Guna2Panel1.Controls.Add(Me.cb_warning)
        Me.Guna2Panel1.Controls.Add(Me.cb_error)
        Me.Guna2Panel1.Controls.Add(Me.cb_all)
        Me.Guna2Panel1.Location = New System.Drawing.Point(15, 132)
        Me.Guna2Panel1.Name = "Guna2Panel1"
        Me.Guna2Panel1.Size = New System.Drawing.Size(281, 188)
        Me.Guna2Panel1.TabIndex = 53
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(67, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 20)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "Category"
        '
        'cb_critical
        '
        Me.cb_critical.AutoSize = True
        Me.cb_critical.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_critical.Location = New System.Drawing.Point(20, 144)
        Me.cb_critical.Name = "cb_critical"
        Me.cb_critical.Size = New System.Drawing.Size(84, 24)
        Me.cb_critical.TabIndex = 3
        Me.cb_critical.Text = "Critical"
        Me.cb_critical.UseVisualStyleBackColor = True
        '
        'cb_information
        '
        Me.cb_information.AutoSize = True
        Me.cb_information.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_information.Location = New System.Drawing.Point(147, 102)
        Me.cb_information.Name = "cb_information"
        Me.cb_information.Size = New System.Drawing.Size(114, 24)
        Me.cb_information.TabIndex = 5
        Me.cb_information.Text = "Information"
        Me.cb_information.UseVisualStyleBackColor = True
        '
        'cb_warning
        '
        Me.cb_warning.AutoSize = True
        Me.cb_warning.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_warning.Location = New System.Drawing.Point(147, 60)
        Me.cb_warning.Name = "cb_warning"
        Me.cb_warning.Size = New System.Drawing.Size(93, 24)
        Me.cb_warning.TabIndex = 4
        Me.cb_warning.Text = "Warning"
        Me.cb_warning.UseVisualStyleBackColor = True
        '
        'cb_error
        '
        Me.cb_error.AutoSize = True
        Me.cb_error.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_error.Location = New System.Drawing.Point(20, 100)
        Me.cb_error.Name = "cb_error"
        Me.cb_error.Size = New System.Drawing.Size(69, 24)
        Me.cb_error.TabIndex = 2
        Me.cb_error.Text = "Error"
        Me.cb_error.UseVisualStyleBackColor = True
        '
        'cb_all
        '
        Me.cb_all.AutoSize = True
        Me.cb_all.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_all.Location = New System.Drawing.Point(20, 60)
        Me.cb_all.Name = "cb_all"
        Me.cb_all.Size = New System.Drawing.Size(50, 24)
        Me.cb_all.TabIndex = 1
        Me.cb_all.Text = "All"
        Me.cb_all.UseVisualStyleBackColor = True
        '
        'Guna2Panel2
        '
        Me.Guna2Panel2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Guna2Panel2.BorderRadius = 5
        Me.Guna2Panel2.BorderThickness = 2
        Me.Guna2Panel2.Controls.Add(Me.Label1)
        Me.Guna2Panel2.Controls.Add(Me.tb_source)
        Me.Guna2Panel2.Controls.Add(Me.cb_source)
        Me.Guna2Panel2.Location = New System.Drawing.Point(333, 132)
        Me.Guna2Panel2.Name = "Guna2Panel2"
        Me.Guna2Panel2.Size = New System.Drawing.Size(407, 83)
        Me.Guna2Panel2.TabIndex = 54
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(26, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 20)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Source"
        '
        'tb_source
        '
        Me.tb_source.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_source.Location = New System.Drawing.Point(25, 41)
        Me.tb_source.Name = "tb_source"
        Me.tb_source.Size = New System.Drawing.Size(266, 27)
        Me.tb_source.TabIndex = 6
        '
        'cb_source
        '
        Me.cb_source.AutoSize = True
        Me.cb_source.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_source.Location = New System.Drawing.Point(331, 41)
        Me.cb_source.Name = "cb_source"
        Me.cb_source.Size = New System.Drawing.Size(50, 24)
        Me.cb_source.TabIndex = 7
        Me.cb_source.Text = "All"
        Me.cb_source.UseVisualStyleBackColor = True
        '
        'Guna2Panel3
        '
        Me.Guna2Panel3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Guna2Panel3.BorderRadius = 5
        Me.Guna2Panel3.BorderThickness = 2
        Me.Guna2Panel3.Controls.Add(Me.Label2)
        Me.Guna2Panel3.Controls.Add(Me.tb_id)
        Me.Guna2Panel3.Controls.Add(Me.cb_events)
        Me.Guna2Panel3.Location = New System.Drawing.Point(333, 237)
        Me.Guna2Panel3.Name = "Guna2Panel3"
        Me.Guna2Panel3.Size = New System.Drawing.Size(407, 83)
        Me.Guna2Panel3.TabIndex = 55
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(27, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 20)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Event-ID"
        '
        'tb_id
        '
        Me.tb_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_id.Location = New System.Drawing.Point(25, 41)
        Me.tb_id.Name = "tb_id"
        Me.tb_id.Size = New System.Drawing.Size(267, 27)
        Me.tb_id.TabIndex = 8
        '
        'cb_events
        '
        Me.cb_events.AutoSize = True
        Me.cb_events.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_events.Location = New System.Drawing.Point(332, 43)
        Me.cb_events.Name = "cb_events"
        Me.cb_events.Size = New System.Drawing.Size(50, 24)
        Me.cb_events.TabIndex = 9
        Me.cb_events.Text = "All"
        Me.cb_events.UseVisualStyleBackColor = True
        '
        'FR_Settings_Events
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(769, 604)
        Me.Controls.Add(Me.Guna2Panel3)
        Me.Controls.Add(Me.Guna2Panel2)
        Me.Controls.Add(Me.Guna2Panel1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.bt_mail)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tb_interval)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.bt_back)
        Me.Controls.Add(Me.bt_next)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(787, 651)
        Me.MinimumSize = New System.Drawing.Size(787, 497)
        Me.Name = "FR_Settings_Events"
        Me.Text = "Settings Events"
        Me.Panel1.ResumeLayout(False)
        Me.Guna2Panel1.ResumeLayout(False)
        Me.Guna2Panel1.PerformLayout()
        Me.Guna2Panel2.ResumeLayout(False)
        Me.Guna2Panel2.PerformLayout()
        Me.Guna2Panel3.ResumeLayout(False)
        Me.Guna2Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents bt_back As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_next As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents lb_eventlog As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents bt_mail As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Label5 As Label
    Friend WithEvents tb_interval As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Guna2Panel1 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents cb_critical As CheckBox
    Friend WithEvents cb_information As CheckBox
    Friend WithEvents cb_warning As CheckBox
    Friend WithEvents cb_error As CheckBox
    Friend WithEvents cb_all As CheckBox
    Friend WithEvents Guna2Panel2 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents tb_source As TextBox
    Friend WithEvents cb_source As CheckBox
    Friend WithEvents Guna2Panel3 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents tb_id As TextBox
    Friend WithEvents cb_events As CheckBox
End Class
