<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FR_Treesize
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
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("", "(none)")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_Treesize))
        Me.bt_close = New System.Windows.Forms.Button()
        Me.NodeTextBox1 = New Aga.Controls.Tree.NodeControls.NodeTextBox()
        Me.NodeTextBox2 = New Aga.Controls.Tree.NodeControls.NodeTextBox()
        Me.NodeTextBox3 = New Aga.Controls.Tree.NodeControls.NodeTextBox()
        Me.NodeTextBox4 = New Aga.Controls.Tree.NodeControls.NodeTextBox()
        Me.NodeTextBox5 = New Aga.Controls.Tree.NodeControls.NodeTextBox()
        Me.NodeIcon1 = New Aga.Controls.Tree.NodeControls.NodeIcon()
        Me.ExpandingIcon1 = New Aga.Controls.Tree.NodeControls.ExpandingIcon()
        Me.ExpandingIcon2 = New Aga.Controls.Tree.NodeControls.ExpandingIcon()
        Me.NodeTextBox6 = New Aga.Controls.Tree.NodeControls.NodeTextBox()
        Me.TreeColumn1 = New Aga.Controls.Tree.TreeColumn()
        Me.TreeColumn2 = New Aga.Controls.Tree.TreeColumn()
        Me.TreeColumn3 = New Aga.Controls.Tree.TreeColumn()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.NameHeader = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SizeHeader = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TypeHeader = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LastModifiedHeader = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.bt_dir_up = New System.Windows.Forms.Button()
        Me.bt_open_dir = New System.Windows.Forms.Button()
        Me.lb_folder = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'bt_close
        '
        Me.bt_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_close.Location = New System.Drawing.Point(947, 450)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(204, 62)
        Me.bt_close.TabIndex = 11
        Me.bt_close.Text = "Close"
        Me.bt_close.UseVisualStyleBackColor = True
        '
        'NodeTextBox1
        '
        Me.NodeTextBox1.IncrementalSearchEnabled = True
        Me.NodeTextBox1.LeftMargin = 3
        Me.NodeTextBox1.ParentColumn = Nothing
        '
        'NodeTextBox2
        '
        Me.NodeTextBox2.IncrementalSearchEnabled = True
        Me.NodeTextBox2.LeftMargin = 3
        Me.NodeTextBox2.ParentColumn = Nothing
        '
        'NodeTextBox3
        '
        Me.NodeTextBox3.IncrementalSearchEnabled = True
        Me.NodeTextBox3.LeftMargin = 3
        Me.NodeTextBox3.ParentColumn = Nothing
        '
        'NodeTextBox4
        '
        Me.NodeTextBox4.IncrementalSearchEnabled = True
        Me.NodeTextBox4.LeftMargin = 3
        Me.NodeTextBox4.ParentColumn = Nothing
        '
        'NodeTextBox5
        '
        Me.NodeTextBox5.IncrementalSearchEnabled = True
        Me.NodeTextBox5.LeftMargin = 3
        Me.NodeTextBox5.ParentColumn = Nothing
        '
        'NodeIcon1
        '
        Me.NodeIcon1.LeftMargin = 1
        Me.NodeIcon1.ParentColumn = Nothing
        Me.NodeIcon1.ScaleMode = Aga.Controls.Tree.ImageScaleMode.ShrinkOnly
        '
        'ExpandingIcon1
        '
        Me.ExpandingIcon1.LeftMargin = 0
        Me.ExpandingIcon1.ParentColumn = Nothing
        '
        'ExpandingIcon2
        '
        Me.ExpandingIcon2.LeftMargin = 0
        Me.ExpandingIcon2.ParentColumn = Nothing
        '
        'NodeTextBox6
        '
        Me.NodeTextBox6.IncrementalSearchEnabled = True
        Me.NodeTextBox6.LeftMargin = 3
        Me.NodeTextBox6.ParentColumn = Nothing
        '
        'TreeColumn1
        '
        Me.TreeColumn1.Header = "Name"
        Me.TreeColumn1.SortOrder = System.Windows.Forms.SortOrder.None
        Me.TreeColumn1.TooltipText = Nothing
        '
        'TreeColumn2
        '
        Me.TreeColumn2.Header = "Size"
        Me.TreeColumn2.SortOrder = System.Windows.Forms.SortOrder.None
        Me.TreeColumn2.TooltipText = Nothing
        '
        'TreeColumn3
        '
        Me.TreeColumn3.Header = "Files"
        Me.TreeColumn3.SortOrder = System.Windows.Forms.SortOrder.None
        Me.TreeColumn3.TooltipText = Nothing
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.BackColor = System.Drawing.Color.LightBlue
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.NameHeader, Me.SizeHeader, Me.TypeHeader, Me.LastModifiedHeader})
        Me.ListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.Color.Black
        Me.ListView1.HideSelection = False
        Me.ListView1.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1})
        Me.ListView1.Location = New System.Drawing.Point(13, 46)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(4)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(889, 486)
        Me.ListView1.TabIndex = 13
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'NameHeader
        '
        Me.NameHeader.Text = "Name"
        Me.NameHeader.Width = 249
        '
        'SizeHeader
        '
        Me.SizeHeader.Text = "Size"
        Me.SizeHeader.Width = 109
        '
        'TypeHeader
        '
        Me.TypeHeader.Text = "Type"
        Me.TypeHeader.Width = 124
        '
        'LastModifiedHeader
        '
        Me.LastModifiedHeader.Text = "Last Modified"
        Me.LastModifiedHeader.Width = 208
        '
        'bt_dir_up
        '
        Me.bt_dir_up.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_dir_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_dir_up.Location = New System.Drawing.Point(947, 86)
        Me.bt_dir_up.Name = "bt_dir_up"
        Me.bt_dir_up.Size = New System.Drawing.Size(204, 62)
        Me.bt_dir_up.TabIndex = 14
        Me.bt_dir_up.Text = "Directory Up"
        Me.bt_dir_up.UseVisualStyleBackColor = True
        '
        'bt_open_dir
        '
        Me.bt_open_dir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_open_dir.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_open_dir.Location = New System.Drawing.Point(947, 200)
        Me.bt_open_dir.Name = "bt_open_dir"
        Me.bt_open_dir.Size = New System.Drawing.Size(204, 62)
        Me.bt_open_dir.TabIndex = 15
        Me.bt_open_dir.Text = "Open Directory"
        Me.bt_open_dir.UseVisualStyleBackColor = True
        '
        'lb_folder
        '
        Me.lb_folder.AutoSize = True
        Me.lb_folder.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_folder.Location = New System.Drawing.Point(15, 17)
        Me.lb_folder.Name = "lb_folder"
        Me.lb_folder.Size = New System.Drawing.Size(56, 20)
        Me.lb_folder.TabIndex = 16
        Me.lb_folder.Text = "Folder"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(947, 351)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(204, 62)
        Me.Button1.TabIndex = 17
        Me.Button1.Text = "Test"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'FR_Treesize
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1191, 533)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lb_folder)
        Me.Controls.Add(Me.bt_open_dir)
        Me.Controls.Add(Me.bt_dir_up)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.bt_close)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FR_Treesize"
        Me.Text = "Folder Size"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bt_close As Button
    Friend WithEvents NodeTextBox1 As Aga.Controls.Tree.NodeControls.NodeTextBox
    Friend WithEvents NodeTextBox2 As Aga.Controls.Tree.NodeControls.NodeTextBox
    Friend WithEvents NodeTextBox3 As Aga.Controls.Tree.NodeControls.NodeTextBox
    Friend WithEvents NodeTextBox4 As Aga.Controls.Tree.NodeControls.NodeTextBox
    Friend WithEvents NodeTextBox5 As Aga.Controls.Tree.NodeControls.NodeTextBox
    Friend WithEvents NodeIcon1 As Aga.Controls.Tree.NodeControls.NodeIcon
    Friend WithEvents ExpandingIcon1 As Aga.Controls.Tree.NodeControls.ExpandingIcon
    Friend WithEvents ExpandingIcon2 As Aga.Controls.Tree.NodeControls.ExpandingIcon
    Friend WithEvents NodeTextBox6 As Aga.Controls.Tree.NodeControls.NodeTextBox
    Friend WithEvents TreeColumn1 As Aga.Controls.Tree.TreeColumn
    Friend WithEvents TreeColumn2 As Aga.Controls.Tree.TreeColumn
    Friend WithEvents TreeColumn3 As Aga.Controls.Tree.TreeColumn
    Friend WithEvents ListView1 As ListView
    Friend WithEvents NameHeader As ColumnHeader
    Friend WithEvents SizeHeader As ColumnHeader
    Friend WithEvents TypeHeader As ColumnHeader
    Friend WithEvents LastModifiedHeader As ColumnHeader
    Friend WithEvents bt_dir_up As Button
    Friend WithEvents bt_open_dir As Button
    Friend WithEvents lb_folder As Label
    Friend WithEvents Button1 As Button
End Class
