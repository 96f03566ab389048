' Stand-in for Aga.Controls.Tree (TreeViewAdv, not served here).
Namespace Global.Aga.Controls.Tree
    Public Class TreeColumn : Inherits System.ComponentModel.Component : End Class
End Namespace
Namespace Global.Aga.Controls.Tree.NodeControls
    Public Class NodeTextBox : Inherits System.ComponentModel.Component : End Class
    Public Class NodeIcon : Inherits System.ComponentModel.Component : End Class
    Public Class ExpandingIcon : Inherits System.ComponentModel.Component : End Class
End Namespace
