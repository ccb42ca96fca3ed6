''' <summary>
''' Asks for the transfer of a declaration (to rectify it) to the broker with the destination CUIT.
''' </summary>
Public Class ReflexConsultarTransferencia
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/Reflex/ConsultarTransferencia"
    Public Property Iddtext As String
    Public Property CUITDestino As String
End Class
