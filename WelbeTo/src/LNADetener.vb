''' <summary>
''' Deletes the LNA requests of Iddtext (joined by Constants.C_SCOMMA).
''' </summary>
Public Class LNADetener
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/LNA/Detener"
    Public Property Iddtext As String
End Class
