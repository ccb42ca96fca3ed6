''' <summary>
''' One physical token to register for the CUIT it is enabled for, from this workstation.
''' </summary>
Public Class TokenFisicoRegistrar
    Public Property TokenCuitHabilitado As String
    Public Property IdentPuesto As String
    Public Property Token As String
End Class
