''' <summary>
''' Lists the broker's declarations to ratify.
''' </summary>
Public Class RatificarAutoriaConsultarTodas
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/RatificacionAutoria/ConsultarTodas"
    Public Property CUITDespachante As String
End Class
