''' <summary>
''' Calls the authorship-ratification endpoints in the same way as the LNA service. Each method
''' fills a request model, adding the client number and kit ID on some calls, and posts or gets it
''' at the model's RemoteAddress. The timeout is 300000 ms, except for the AFIP send, which uses
''' 20000 ms. No state is kept between calls.
''' </summary>
Public Class RatifyAuthorshipService

    Private Const endPoint As String = "https://api.portal.example/WelbeToCoreEncrypt/RatificacionAutoria/"

    Public Function RegistrarDeclaracionesParaAutoria(declaration As String) As jsonGenericResponse

        Dim model As New RatificarAutoriaRegistrar With {
            .Cliente = b.Client.NroCliente,
            .Iddtext = declaration,
            .IdentPuesto = GetKitID.GetKITID()
        }

        Return WSpostJson(Of RatificarAutoriaRegistrar, jsonGenericResponse)(RatificarAutoriaRegistrar.RemoteAddress, model, 300000)

    End Function

    ''' <summary>
    ''' This is the same query as LNAService.GetSessionActivesForKitID: it uses AFIPConsultarLogin
    ''' and sends only this station's kit ID.
    ''' </summary>
    Public Function GetSessionActivesForKitID() As String()

        Dim model As New AFIPConsultarLogin With {
            .IdentPuesto = GetKitID.GetKITID()
        }

        Return WSget(Of AFIPConsultarLogin, String())(AFIPConsultarLogin.RemoteAddress, model, 300000)

    End Function

    ''' <summary>
    ''' Looks up one declaration by broker CUIT and Iddtext, while
    ''' ConsultarTodasLasDeclaracionesARatificar below takes the CUIT alone.
    ''' </summary>
    Public Function ConsultarDeclaracionARatificar(cuitDesp As String, iddt As String) As List(Of jsonDeclarationsResponse)

        Dim model As New RatificarAutoriaConsultar With {
            .CUITDespachante = cuitDesp,
            .Iddtext = iddt
        }

        Return WSget(Of RatificarAutoriaConsultar, List(Of jsonDeclarationsResponse))(RatificarAutoriaConsultar.RemoteAddress, model, 300000)

    End Function

    Public Function ConsultarTodasLasDeclaracionesARatificar(cuitDesp As String) As List(Of jsonRatificarAutoriaConsultarTodas)

        Dim model As New RatificarAutoriaConsultarTodas With {
            .CUITDespachante = cuitDesp
        }

        Return WSget(Of RatificarAutoriaConsultarTodas, List(Of jsonRatificarAutoriaConsultarTodas))(RatificarAutoriaConsultarTodas.RemoteAddress, model, 300000)

    End Function

    ''' <summary>
    ''' Sends only the Iddtext, with no client number or kit ID.
    ''' </summary>
    Public Function BorrarDeclaracion(Declarations As String) As jsonGenericResponse

        Dim model As New RatificarAutoriaDetener With {
            .Iddtext = Declarations
        }

        Return WSpostJson(Of RatificarAutoriaDetener, jsonGenericResponse)(RatificarAutoriaDetener.RemoteAddress, model, 300000)

    End Function

    ''' <summary>
    ''' The declarations travel in the Iddtext field, together with the broker's CUIT, password and
    ''' token.
    ''' </summary>
    Public Sub EnviarAFIPRatificarAutoria(cuit As String, clave As String, token As String, iddts As String)

        Dim model As New RatificarAutoriaEnviar With {
            .CUITDespachante = cuit,
            .Cliente = b.Client.NroCliente,
            .IdentPuesto = GetKitID.GetKITID(),
            .Clave = clave,
            .Token = token,
            .Iddtext = iddts
        }

        ' Like the LNA send, the caller waits until the post ends, at most the 20000 ms timeout. The
        ' result is not returned; an exception reaches the caller.
        WSpostJson(Of RatificarAutoriaEnviar, jsonGenericResponse)(RatificarAutoriaEnviar.RemoteAddress, model, 20000)

    End Sub

End Class
