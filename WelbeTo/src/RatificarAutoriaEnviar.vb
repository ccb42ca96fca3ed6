''' <summary>
''' Sends the declarations of Iddtext (joined by Constantes.COMMA_STRING) to AFIP to ratify, with the login's user, key and token.
''' </summary>
Public Class RatificarAutoriaEnviar
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/RatificacionAutoria/Enviar"
    Public Property CUITDespachante As String
    Public Property Cliente As String
    Public Property IdentPuesto As String
    Public Property Clave As String
    Public Property Token As String
    Public Property Iddtext As String
End Class
