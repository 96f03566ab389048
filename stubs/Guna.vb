' Stand-in for Guna.UI2.WinForms and Guna.Charts.WinForms (not served here).
Namespace Global.Guna.UI2.WinForms
    Public Class Guna2Button : Inherits Button : End Class
    Public Class Guna2CircleProgressBar : Inherits Control : End Class
    Public Class Guna2ComboBox : Inherits ComboBox : End Class
    Public Class Guna2CustomCheckBox : Inherits CheckBox : End Class
    Public Class Guna2DataGridView : Inherits DataGridView : End Class
    Public Class Guna2Panel : Inherits Panel : End Class
    Public Class Guna2PictureBox : Inherits PictureBox : End Class
    Public Class Guna2TextBox : Inherits TextBox : End Class
    Public Class Guna2ToggleSwitch : Inherits CheckBox : End Class
End Namespace
Namespace Global.Guna.Charts.WinForms
    Public Class GunaChart : Inherits Control : End Class
    Public Class GunaSplineDataset : Inherits System.ComponentModel.Component : End Class
    Public Class GunaBarDataset : Inherits System.ComponentModel.Component : End Class
End Namespace
