Public Class jsonAVCRegistrar
    Public Property IdentificadorAVC As String
End Class
