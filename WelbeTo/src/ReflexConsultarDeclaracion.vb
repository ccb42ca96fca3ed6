''' <summary>
''' Asks for the Reflex state of one declaration.
''' </summary>
Public Class ReflexConsultarDeclaracion
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/Reflex/ConsultarDeclaracion"
    Public Property Iddtext As String
End Class
