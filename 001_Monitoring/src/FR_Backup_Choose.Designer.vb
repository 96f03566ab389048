<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FR_Backup_Choose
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_Backup_Choose))
        Me.bt_backup = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.bt_close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'bt_backup
        '
        Me.bt_backup.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_backup.Location = New System.Drawing.Point(62, 44)
        Me.bt_backup.Name = "bt_backup"
        Me.bt_backup.Size = New System.Drawing.Size(204, 62)
        Me.bt_backup.TabIndex = 2
        Me.bt_backup.Text = "Windows Backup"
        Me.bt_backup.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(523, 44)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(204, 62)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Veeam"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'bt_close
        '
        Me.bt_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_close.Location = New System.Drawing.Point(291, 376)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(204, 62)
        Me.bt_close.TabIndex = 5
        Me.bt_close.Text = "Close"
        Me.bt_close.UseVisualStyleBackColor = True
        '
        'FR_Backup_Choose
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.bt_backup)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FR_Backup_Choose"
        Me.Text = "Backup"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bt_backup As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents bt_close As Button
End Class
