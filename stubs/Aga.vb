' Stand-in for Aga.Controls.Tree (TreeViewAdv, not served here): the columns and node controls that the
' FR_Treesize/FR_Tree2 designers declare, with the members they set.
Namespace Global.Aga.Controls.Tree
    Public Enum ImageScaleMode
        Clip
        ShrinkOnly
    End Enum
    Public Class TreeColumn : Inherits System.ComponentModel.Component
        Public Property Header As String
        Public Property SortOrder As SortOrder
        Public Property TooltipText As String
    End Class
End Namespace
Namespace Global.Aga.Controls.Tree.NodeControls
    Public Class NodeControl : Inherits System.ComponentModel.Component
        Public Property LeftMargin As Integer
        Public Property ParentColumn As TreeColumn
    End Class
    Public Class NodeTextBox : Inherits NodeControl
        Public Property IncrementalSearchEnabled As Boolean
    End Class
    Public Class NodeIcon : Inherits NodeControl
        Public Property ScaleMode As ImageScaleMode
    End Class
    Public Class ExpandingIcon : Inherits NodeControl : End Class
End Namespace
