''' <summary>
''' Asks whether a declaration of the origin destination may be transformed into the final one.
''' </summary>
Public Class ReflexConsultaPermiteTransformacion
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/Reflex/ConsultaPermiteTransformacion"
    Public Property DestinationOrigen As String
    Public Property DestinationDestino As String
End Class
