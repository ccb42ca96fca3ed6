''' <summary>
''' Registers a virtual token: its raw bytes, for the CUIT it is enabled for, from this workstation.
''' </summary>
Public Class TokenVirtualRegistrar
    Public Property TokenCuitHabilitado As String
    Public Property IdentPuesto As String
    Public Property NombreEquipo As String
    Public Property Token As Byte()
End Class
