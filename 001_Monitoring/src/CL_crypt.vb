''' <summary>
''' The data stores create an instance of this class but call none of its members.
''' </summary>
Public Class CL_crypt
End Class
