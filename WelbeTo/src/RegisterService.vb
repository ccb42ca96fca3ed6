''' <summary>
''' The licence call: registers this product, version and workstation and reads whether the
''' program may be used.
''' </summary>
Public Class RegisterService

    Private Const endPoint As String = "https://api.portal.example/WelbeToCoreEncrypt/Activacion/"

    Public Function IsAuthorizedApp(producto As String, version As String, informacionExtra As String) As jsonActivacionResponse

        Dim model As New ActivacionRegistrar With {
            .Producto = producto,
            .Version = version,
            .IdentPuesto = GetKitID.GetKITID(),
            .InformacionExtra = informacionExtra
        }

        Return WebRequestEncryped.WSpostJson(Of ActivacionRegistrar, jsonActivacionResponse)(endPoint & "Registrar", model, 300000)

    End Function

End Class
