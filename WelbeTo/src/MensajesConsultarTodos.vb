''' <summary>
''' The messages query of MSGService: the broker whose exporters' messages are asked, and where it is sent.
''' </summary>
Public Class MensajesConsultarTodos
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/Mensajes/ConsultarTodos"
    Public Property CUITDespachante As String
End Class
