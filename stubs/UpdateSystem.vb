' Stand-in for updateSystemDotNet (not served here).
Namespace Global.updateSystemDotNet
    Public Class updateController : Inherits System.ComponentModel.Component
        Public Event updateFound As EventHandler(Of updateSystemDotNet.appEventArgs.updateFoundEventArgs)
    End Class
End Namespace
Namespace Global.updateSystemDotNet.appEventArgs
    Public Class updateFoundEventArgs : Inherits EventArgs : End Class
End Namespace
