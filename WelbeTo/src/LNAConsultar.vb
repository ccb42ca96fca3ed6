''' <summary>
''' Looks up one declaration of the broker for an LNA request.
''' </summary>
Public Class LNAConsultar
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/LNA/Consultar"
    Public Property CUITDespachante As String
    Public Property Iddtext As String
End Class
