''' <summary>
''' Sends the registered LNA requests of Iddtext (joined by Constants.C_SCOMMA) to AFIP with the
''' login's user, key and token.
''' </summary>
Public Class LNAEnviar
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/LNA/Enviar"
    Public Property CUITDespachante As String
    Public Property Cliente As String
    Public Property IdentPuesto As String
    Public Property Clave As String
    Public Property Token As String
    Public Property Iddtext As String
End Class
