''' <summary>
''' Lists the broker's LNA requests.
''' </summary>
Public Class LNAConsultarTodas
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/LNA/ConsultarTodas"
    Public Property CUITDespachante As String
End Class
