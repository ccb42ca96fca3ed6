''' <summary>
''' Asks for the first unread notification of the client at this workstation.
''' </summary>
Public Class NotificationsConsultar
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/Notificaciones/Consultar"
    Public Property Cliente As String
    Public Property IdentPuesto As String
End Class
