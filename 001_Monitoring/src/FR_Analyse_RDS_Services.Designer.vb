<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FR_Analyse_RDS_Services
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.dgv_service = New Guna.UI2.WinForms.Guna2DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        CType(Me.dgv_service, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgv_service
        '
        Me.dgv_service.AllowUserToAddRows = False
        Me.dgv_service.AllowUserToDeleteRows = False
        Me.dgv_service.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_service.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgv_service.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        Me.dgv_service.Location = New System.Drawing.Point(12, 12)
        Me.dgv_service.Name = "dgv_service"
        Me.dgv_service.ReadOnly = True
        Me.dgv_service.RowHeadersVisible = False
        Me.dgv_service.Size = New System.Drawing.Size(560, 330)
        Me.dgv_service.TabIndex = 0
        Me.dgv_service.Theme = Guna.UI2.WinForms.Enums.DataGridViewPresetThemes.Custom
        Me.dgv_service.ThemeStyle.HeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.dgv_service.ThemeStyle.HeaderStyle.ForeColor = System.Drawing.Color.White
        '
        'Column1
        '
        Me.Column1.HeaderText = "Service"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.HeaderText = "Status"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.HeaderText = "Time"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'bt_close
        '
        Me.bt_close.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bt_close.BorderRadius = 5
        Me.bt_close.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_close.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_close.ForeColor = System.Drawing.Color.White
        Me.bt_close.Location = New System.Drawing.Point(190, 355)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(204, 50)
        Me.bt_close.TabIndex = 1
        Me.bt_close.Text = "Close"
        '
        'FR_Analyse_RDS_Services
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(584, 417)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.dgv_service)
        Me.Name = "FR_Analyse_RDS_Services"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RDS Services"
        CType(Me.dgv_service, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgv_service As Guna.UI2.WinForms.Guna2DataGridView
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
End Class
