''' <summary>
''' Bundles client, declaration and two CUIT strings with a VerificaDespacho flag that the
''' constructor sets to True. RemoteAddress is a shared constant holding a fixed endpoint.
''' </summary>
Public Class ReflexTransferirDeclaracion

    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/Reflex/Transferir"

    Public Sub New()
        VerificaDespacho = True
    End Sub

    Public Property Cliente As String
    Public Property Declaracion As String
    Public Property CUITDespachante As String
    Public Property CUITDestino As String
    Public Property VerificaDespacho As Boolean

End Class
