<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FR_Tree2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_Tree2))
        Me.lb_folder = New System.Windows.Forms.Label()
        Me.bt_dir_up = New System.Windows.Forms.Button()
        Me.TreeColumn3 = New Aga.Controls.Tree.TreeColumn()
        Me.TreeColumn2 = New Aga.Controls.Tree.TreeColumn()
        Me.bt_open_dir = New System.Windows.Forms.Button()
        Me.TreeColumn1 = New Aga.Controls.Tree.TreeColumn()
        Me.ExpandingIcon2 = New Aga.Controls.Tree.NodeControls.ExpandingIcon()
        Me.ExpandingIcon1 = New Aga.Controls.Tree.NodeControls.ExpandingIcon()
        Me.NodeIcon1 = New Aga.Controls.Tree.NodeControls.NodeIcon()
        Me.NodeTextBox5 = New Aga.Controls.Tree.NodeControls.NodeTextBox()
        Me.NodeTextBox4 = New Aga.Controls.Tree.NodeControls.NodeTextBox()
        Me.NodeTextBox3 = New Aga.Controls.Tree.NodeControls.NodeTextBox()
        Me.NodeTextBox2 = New Aga.Controls.Tree.NodeControls.NodeTextBox()
        Me.NodeTextBox1 = New Aga.Controls.Tree.NodeControls.NodeTextBox()
        Me.NodeTextBox6 = New Aga.Controls.Tree.NodeControls.NodeTextBox()
        Me.bt_close = New System.Windows.Forms.Button()
        Me.dgv_tree = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgv_tree, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lb_folder
        '
        Me.lb_folder.AutoSize = True
        Me.lb_folder.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_folder.Location = New System.Drawing.Point(32, 28)
        Me.lb_folder.Name = "lb_folder"
        Me.lb_folder.Size = New System.Drawing.Size(56, 20)
        Me.lb_folder.TabIndex = 21
        Me.lb_folder.Text = "Folder"
        '
        'bt_dir_up
        '
        Me.bt_dir_up.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_dir_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_dir_up.Location = New System.Drawing.Point(964, 97)
        Me.bt_dir_up.Name = "bt_dir_up"
        Me.bt_dir_up.Size = New System.Drawing.Size(204, 62)
        Me.bt_dir_up.TabIndex = 19
        Me.bt_dir_up.Text = "Directory Up"
        Me.bt_dir_up.UseVisualStyleBackColor = True
        '
        'TreeColumn3
        '
        Me.TreeColumn3.Header = "Files"
        Me.TreeColumn3.SortOrder = System.Windows.Forms.SortOrder.None
        Me.TreeColumn3.TooltipText = Nothing
        '
        'TreeColumn2
        '
        Me.TreeColumn2.Header = "Size"
        Me.TreeColumn2.SortOrder = System.Windows.Forms.SortOrder.None
        Me.TreeColumn2.TooltipText = Nothing
        '
        'bt_open_dir
        '
        Me.bt_open_dir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_open_dir.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_open_dir.Location = New System.Drawing.Point(964, 211)
        Me.bt_open_dir.Name = "bt_open_dir"
        Me.bt_open_dir.Size = New System.Drawing.Size(204, 62)
        Me.bt_open_dir.TabIndex = 20
        Me.bt_open_dir.Text = "Open Directory"
        Me.bt_open_dir.UseVisualStyleBackColor = True
        '
        'TreeColumn1
        '
        Me.TreeColumn1.Header = "Name"
        Me.TreeColumn1.SortOrder = System.Windows.Forms.SortOrder.None
        Me.TreeColumn1.TooltipText = Nothing
        '
        'ExpandingIcon2
        '
        Me.ExpandingIcon2.LeftMargin = 0
        Me.ExpandingIcon2.ParentColumn = Nothing
        '
        'ExpandingIcon1
        '
        Me.ExpandingIcon1.LeftMargin = 0
        Me.ExpandingIcon1.ParentColumn = Nothing
        '
        'NodeIcon1
        '
        Me.NodeIcon1.LeftMargin = 1
        Me.NodeIcon1.ParentColumn = Nothing
        Me.NodeIcon1.ScaleMode = Aga.Controls.Tree.ImageScaleMode.Clip
        '
        'NodeTextBox5
        '
        Me.NodeTextBox5.IncrementalSearchEnabled = True
        Me.NodeTextBox5.LeftMargin = 3
        Me.NodeTextBox5.ParentColumn = Nothing
        '
        'NodeTextBox4
        '
        Me.NodeTextBox4.IncrementalSearchEnabled = True
        Me.NodeTextBox4.LeftMargin = 3
        Me.NodeTextBox4.ParentColumn = Nothing
        '
        'NodeTextBox3
        '
        Me.NodeTextBox3.IncrementalSearchEnabled = True
        Me.NodeTextBox3.LeftMargin = 3
        Me.NodeTextBox3.ParentColumn = Nothing
        '
        'NodeTextBox2
        '
        Me.NodeTextBox2.IncrementalSearchEnabled = True
        Me.NodeTextBox2.LeftMargin = 3
        Me.NodeTextBox2.ParentColumn = Nothing
        '
        'NodeTextBox1
        '
        Me.NodeTextBox1.IncrementalSearchEnabled = True
        Me.NodeTextBox1.LeftMargin = 3
        Me.NodeTextBox1.ParentColumn = Nothing
        '
        'NodeTextBox6
        '
        Me.NodeTextBox6.IncrementalSearchEnabled = True
        Me.NodeTextBox6.LeftMargin = 3
        Me.NodeTextBox6.ParentColumn = Nothing
        '
        'bt_close
        '
        Me.bt_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_close.Location = New System.Drawing.Point(964, 461)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(204, 62)
        Me.bt_close.TabIndex = 17
        Me.bt_close.Text = "Close"
        Me.bt_close.UseVisualStyleBackColor = True
        '
        'dgv_tree
        '
        Me.dgv_tree.AllowUserToAddRows = False
        Me.dgv_tree.AllowUserToDeleteRows = False
        Me.dgv_tree.AllowUserToResizeRows = False
        Me.dgv_tree.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_tree.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgv_tree.BackgroundColor = System.Drawing.Color.LightBlue
        Me.dgv_tree.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dgv_tree.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_tree.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.dgv_tree.Location = New System.Drawing.Point(36, 63)
        Me.dgv_tree.MultiSelect = False
        Me.dgv_tree.Name = "dgv_tree"
        Me.dgv_tree.ReadOnly = True
        Me.dgv_tree.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgv_tree.RowHeadersVisible = False
        Me.dgv_tree.RowHeadersWidth = 51
        Me.dgv_tree.RowTemplate.Height = 24
        Me.dgv_tree.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_tree.Size = New System.Drawing.Size(863, 476)
        Me.dgv_tree.TabIndex = 24
        '
        'Column1
        '
        Me.Column1.HeaderText = "Name"
        Me.Column1.MinimumWidth = 6
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.HeaderText = "Size"
        Me.Column2.MinimumWidth = 6
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.HeaderText = "Type"
        Me.Column3.MinimumWidth = 6
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.HeaderText = "Last Modified"
        Me.Column4.MinimumWidth = 6
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'FR_Tree2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1199, 570)
        Me.Controls.Add(Me.dgv_tree)
        Me.Controls.Add(Me.lb_folder)
        Me.Controls.Add(Me.bt_dir_up)
        Me.Controls.Add(Me.bt_open_dir)
        Me.Controls.Add(Me.bt_close)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FR_Tree2"
        Me.Text = "FR_Treesize2"
        CType(Me.dgv_tree, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lb_folder As Label
    Friend WithEvents bt_dir_up As Button
    Friend WithEvents TreeColumn3 As Aga.Controls.Tree.TreeColumn
    Friend WithEvents TreeColumn2 As Aga.Controls.Tree.TreeColumn
    Friend WithEvents bt_open_dir As Button
    Friend WithEvents TreeColumn1 As Aga.Controls.Tree.TreeColumn
    Friend WithEvents ExpandingIcon2 As Aga.Controls.Tree.NodeControls.ExpandingIcon
    Friend WithEvents ExpandingIcon1 As Aga.Controls.Tree.NodeControls.ExpandingIcon
    Friend WithEvents NodeIcon1 As Aga.Controls.Tree.NodeControls.NodeIcon
    Friend WithEvents NodeTextBox5 As Aga.Controls.Tree.NodeControls.NodeTextBox
    Friend WithEvents NodeTextBox4 As Aga.Controls.Tree.NodeControls.NodeTextBox
    Friend WithEvents NodeTextBox3 As Aga.Controls.Tree.NodeControls.NodeTextBox
    Friend WithEvents NodeTextBox2 As Aga.Controls.Tree.NodeControls.NodeTextBox
    Friend WithEvents NodeTextBox1 As Aga.Controls.Tree.NodeControls.NodeTextBox
    Friend WithEvents NodeTextBox6 As Aga.Controls.Tree.NodeControls.NodeTextBox
    Friend WithEvents bt_close As Button
    Friend WithEvents dgv_tree As DataGridView
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
End Class
