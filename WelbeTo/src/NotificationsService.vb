''' <summary>
''' Reads and marks notifications for this client and workstation. Both methods are Shared and send
''' the client number from b.Client and the kit ID with each request.
''' </summary>
Public Class NotificationsService

    Private Const endPoint As String = "https://api.portal.example/WelbeToCoreEncrypt/Notificaciones/"

    Public Shared Function GetNotifications() As jsonNotificacionesConsultar

        Dim model As New NotificationsConsultar With {
            .Cliente = b.Client.NroCliente,
            .IdentPuesto = GetKitID.GetKITID()
        }

        Return WSget(Of NotificationsConsultar, jsonNotificacionesConsultar)(NotificationsConsultar.RemoteAddress, model, 300000)

    End Function

    ''' <summary>
    ''' The server's response is discarded, so only an exception from WSpostJson reaches the caller.
    ''' </summary>
    Public Shared Sub MarkReadNotifications(id As Guid)

        Dim model As New NotificationsMarkRead With {
            .ID = id,
            .Cliente = b.Client.NroCliente,
            .IdentPuesto = GetKitID.GetKITID()
        }

        WSpostJson(Of NotificationsMarkRead, jsonGenericResponse)(NotificationsMarkRead.RemoteAddress, model, 300000)

    End Sub

End Class
