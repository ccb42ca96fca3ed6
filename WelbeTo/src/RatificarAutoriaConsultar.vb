''' <summary>
''' Looks up one declaration of the broker to ratify.
''' </summary>
Public Class RatificarAutoriaConsultar
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/RatificacionAutoria/Consultar"
    Public Property CUITDespachante As String
    Public Property Iddtext As String
End Class
