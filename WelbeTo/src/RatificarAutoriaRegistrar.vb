''' <summary>
''' Registers one declaration to ratify, for this client and workstation.
''' </summary>
Public Class RatificarAutoriaRegistrar
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/RatificacionAutoria/Registrar"
    Public Property Cliente As String
    Public Property Iddtext As String
    Public Property IdentPuesto As String
End Class
