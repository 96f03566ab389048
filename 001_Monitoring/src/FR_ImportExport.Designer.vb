<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FR_ImportExport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_ImportExport))
        Me.bt_import = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_export = New Guna.UI2.WinForms.Guna2Button()
        Me.bt_close = New Guna.UI2.WinForms.Guna2Button()
        Me.SuspendLayout()
        '
        'bt_import
        '
        Me.bt_import.BackColor = System.Drawing.Color.Transparent
        Me.bt_import.BorderRadius = 5
        Me.bt_import.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_import.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_import.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_import.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_import.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_import.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_import.ForeColor = System.Drawing.Color.White
        Me.bt_import.Location = New System.Drawing.Point(12, 35)
        Me.bt_import.Name = "bt_import"
        Me.bt_import.Size = New System.Drawing.Size(204, 65)
        Me.bt_import.TabIndex = 1
        Me.bt_import.Text = "Import"
        '
        'bt_export
        '
        Me.bt_export.BackColor = System.Drawing.Color.Transparent
        Me.bt_export.BorderRadius = 5
        Me.bt_export.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_export.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_export.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_export.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_export.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_export.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_export.ForeColor = System.Drawing.Color.White
        Me.bt_export.Location = New System.Drawing.Point(282, 35)
        Me.bt_export.Name = "bt_export"
        Me.bt_export.Size = New System.Drawing.Size(204, 65)
        Me.bt_export.TabIndex = 2
        Me.bt_export.Text = "Export"
        '
        'bt_close
        '
        Me.bt_close.BackColor = System.Drawing.Color.Transparent
        Me.bt_close.BorderRadius = 5
        Me.bt_close.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bt_close.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bt_close.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bt_close.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bt_close.FillColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.bt_close.Font = New System.Drawing.Font("Segoe UI", 10.2!)
        Me.bt_close.ForeColor = System.Drawing.Color.White
        Me.bt_close.Location = New System.Drawing.Point(142, 165)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(204, 65)
        Me.bt_close.TabIndex = 3
        Me.bt_close.Text = "Close"
        '
        'FR_ImportExport
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(498, 242)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.bt_export)
        Me.Controls.Add(Me.bt_import)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(516, 289)
        Me.MinimumSize = New System.Drawing.Size(516, 289)
        Me.Name = "FR_ImportExport"
        Me.Text = "Import - Export"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bt_import As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_export As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents bt_close As Guna.UI2.WinForms.Guna2Button
End Class
