''' <summary>
''' Deletes the declarations of Iddtext (joined by Constantes.COMMA_STRING).
''' </summary>
Public Class RatificarAutoriaDetener
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/RatificacionAutoria/Detener"
    Public Property Iddtext As String
End Class
