' Stand-in for SnmpSharpNet and Lextm.SharpSnmpLib (not served here).
Namespace Global.Lextm.SharpSnmpLib.Security
    Public Interface IAuthenticationProvider : End Interface
End Namespace
