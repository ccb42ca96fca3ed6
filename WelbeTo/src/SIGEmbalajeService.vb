''' <summary>
''' Wraps the remote endpoints for linking declarations. Each public member copies its arguments
''' into a request object and adds the workstation id or client number where the endpoint needs
''' them. It sends the request through the shared WSget or WSpostJson helpers and returns the reply
''' unchanged. ConsultarDeclaracionAVincular returns the jsonSenasaConsulta that
''' GuardaVinculacionDeDeclaracion takes as input, so a link is registered from a queried
''' declaration. No state is kept between calls, and every request is built fresh.
''' </summary>
Public Class SIGEmbalajeService

    ''' <summary>
    ''' Every endpoint constant below is this base plus an action name.
    ''' </summary>
    Const url As String = "https://b2b.example/WelbeToCoreEncrypt/Senasa/"
    Const ApiRegistrarVinc As String = url & "RegistrarVinc"
    Const ApiConsultarAfipLogeado As String = url & "ConsultarAfipLogeado"
    Const ApiConsultarVinc As String = url & "ConsultarVinc"
    Const ApiConsultarAllDeclaraciones As String = url & "ConsultarAllDeclaraciones"
    Const ApiDetenerVinculacion As String = url & "DetenerVinculacion"
    Const ApiEnviarVinc As String = url & "EnviarVinc"
    Const ApiDownloadPDF As String = url & "DownloadPDF"

#Region "Vinculación Senasa"

    Public Function GuardaVinculacionDeDeclaracion(ByVal data As jsonSenasaConsulta) As jsonGenericResponse

        ' Copies the queried declaration field by field, then adds NroCliente from b.Client and
        ' the workstation id from GetKitID.
        Dim reg = New SenasaRegistrar With {
            .NroCliente = b.Client.NroCliente,
            .CUITDespachante = data.CUITDespachante,
            .Iddtext = data.Iddtext,
            .IdentPuesto = GetKitID.GetKITID(),
            .DDJJSENASA = data.DDJJSENASA,
            .CUITImportador = data.CUITImportador,
            .FechaOficializacion = data.FechaOficializacion,
            .Manifiesto = data.Manifiesto,
            .RazonSocialImportador = data.RazonSocialImportador,
            .TituloNroGuia = data.TituloNroGuia,
            .TituloPuertoCompAerea = data.TituloPuertoCompAerea
        }

        Dim response = WSpostJson(Of SenasaRegistrar, jsonGenericResponse)(ApiRegistrarVinc, reg, 300000)

        Return response

    End Function

    Public Function GetSessionActivesForKitID() As String()

        Dim reg = New AFIPConsultarLogin With {
            .IdentPuesto = GetKitID.GetKITID()
        }

        ' Only the workstation id is sent, and the reply is read as a plain string array. The
        ' TokenService method of the same name instead reads a list of jsonSesionesActivas from
        ' its own endpoint.
        Dim response = WSget(Of AFIPConsultarLogin, String())(ApiConsultarAfipLogeado, reg, 300000)

        Return response

    End Function

    Public Function ConsultarDeclaracionAVincular(cuitDesp As String, iddt As String) As jsonSenasaConsulta

        Dim reg = New SenasaConsultar With {
            .CUITDespachante = cuitDesp,
            .Iddtext = iddt
        }

        Dim response = WSget(Of SenasaConsultar, jsonSenasaConsulta)(ApiConsultarVinc, reg, 300000)

        Return response

    End Function

    Public Function ConsultarTodasLasDeclaracionesAVincular(cuitDesp As String) As List(Of jsonSenasaConsultarTodas)

        Dim reg = New SenasaConsultarTodas With {
            .CUITDespachante = cuitDesp
        }

        Dim response = WSget(Of SenasaConsultarTodas, List(Of jsonSenasaConsultarTodas))(ApiConsultarAllDeclaraciones, reg, 300000)

        Return response

    End Function

    Public Function BorrarVinculacion(Declarations As String) As jsonGenericResponse

        ' The parameter name is plural, but its text is sent unchanged as the single Iddtext
        ' field.
        Dim reg = New SenasaDetener With {
            .Iddtext = Declarations
        }

        Dim response = WSpostJson(Of SenasaDetener, jsonGenericResponse)(ApiDetenerVinculacion, reg, 300000)

        Return response

    End Function

    Public Sub EnviarAFIPVinculacion(cuit As String, clave As String, token As String, iddts As String)

        Dim reg = New SenasaEnviar With {
            .CUITDespachante = cuit,
            .Cliente = b.Client.NroCliente,
            .IdentPuesto = GetKitID.GetKITID(),
            .Clave = clave,
            .Token = token,
            .Iddtext = iddts
        }

        ' The post runs on a background task and its jsonGenericResponse is never read, so the
        ' caller gets no success or error result.
        Task.Factory.StartNew(Sub()

                                  WSpostJson(Of SenasaEnviar, jsonGenericResponse)(ApiEnviarVinc, reg, 20000)

                              End Sub)

        ' Blocks the calling thread for 20000 ms, the same value given as the request timeout. The
        ' method returns after that time whether or not the post has finished.
        Threading.Thread.Sleep(20000)

    End Sub

    Public Sub DescargarDDJJSenasa(iddt As String, filename As String)

        Dim data = New SenasaDescargaPDF With {
            .Iddtext = iddt
        }

        ' The helper writes the PDF to filename and reports success as a Boolean. A False result
        ' becomes a WelbeToException with the service-unavailable message.
        If Not WSpostJsonDownloadFile(Of SenasaDescargaPDF)(ApiDownloadPDF, data, filename, 300000) Then
            Throw New WelbeToException(ValidationString.WelbeToServiceNotAvailable)
        End If

    End Sub

#End Region


End Class
