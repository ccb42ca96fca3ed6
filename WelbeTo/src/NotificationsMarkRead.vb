''' <summary>
''' Marks the notification ID read for the client at this workstation.
''' </summary>
Public Class NotificationsMarkRead
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/Notificaciones/MarcarLeida"
    Public Property ID As Guid
    Public Property Cliente As String
    Public Property IdentPuesto As String
End Class
