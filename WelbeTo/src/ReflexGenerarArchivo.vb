''' <summary>
''' Asks the server to generate the interface file of a new declaration from a transferred one, for
''' the destination office and regime chosen.
''' </summary>
Public Class ReflexGenerarArchivo
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/Reflex/GenerarArchivo"
    Public Property CUITUsuario As String
    Public Property AduanaOrigen As String
    Public Property DeclaracionOriginal As String
    Public Property Cliente As String
    Public Property AduanaDestino As String
    Public Property DestinacionDestino As String
    Public Property AutoCancelable As Boolean
End Class
