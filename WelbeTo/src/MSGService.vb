''' <summary>
''' Fetches every message for a broker CUIT by sending a request model through the shared GET
''' helper, which waits up to 300000 ms (five minutes).
''' </summary>
Public Class MSGService

    Private Const endPoint As String = "https://api.portal.example/WelbeToCoreEncrypt/Mensajes/"

    Public Function ConsultarMensajes(CuitDesp As String) As jsonMessajesConsultarTodos

        ' Messages are queried by broker CUIT only.
        Dim model As New MensajesConsultarTodos With {
            .CUITDespachante = CuitDesp
        }

        Return WSget(Of MensajesConsultarTodos, jsonMessajesConsultarTodos)(MensajesConsultarTodos.RemoteAddress, model, 300000)

    End Function

End Class
