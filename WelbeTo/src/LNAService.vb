''' <summary>
''' Sends LNA requests to the remote service. Each public method copies its arguments into a request
''' model and sends it to that model's RemoteAddress through WSpostJson or WSget. Some methods also
''' add the client number from b.Client and this station's kit ID from GetKitID. Every call stands
''' alone, with no state shared between them, and DescargarLNA writes the returned file to disk.
''' </summary>
Public Class LNAService

    Private Const endPoint As String = "https://api.portal.example/WelbeToCoreEncrypt/LNA/"


    ''' <summary>
    ''' fileAnexo is required, because Convert.ToBase64String throws ArgumentNullException on
    ''' Nothing. fileAdicional may be Nothing, and is then sent as Nothing rather than as an empty
    ''' Base64 string. The 300000 ms timeout gives the upload five minutes.
    ''' </summary>
    Public Function RegistrarLNA(Iddtext As String, CUITDespachante As String, FechaOficializacion As Date?, Observaciones As String, fileAnexo As Byte(), Optional fileAdicional() As Byte = Nothing) As jsonGenericResponse

        Dim model As New LNAGuardar With {
            .Iddtext = Iddtext,
            .IdentPuesto = GetKitID.GetKITID(),
            .CUITDespachante = CUITDespachante,
            .NroCliente = b.Client.NroCliente,
            .FechaOficializacion = FechaOficializacion,
            .Observaciones = Observaciones,
            .FileAnexo = Convert.ToBase64String(fileAnexo),
            .FileAdicional = If(fileAdicional Is Nothing, Nothing, Convert.ToBase64String(fileAdicional))
        }

        Return WSpostJson(Of LNAGuardar, jsonGenericResponse)(LNAGuardar.RemoteAddress, model, 300000)

    End Function

    ''' <summary>
    ''' Only IdentPuesto is sent, and the server's string array is returned as it comes.
    ''' </summary>
    Public Function GetSessionActivesForKitID() As String()

        Dim model As New AFIPConsultarLogin With {
            .IdentPuesto = GetKitID.GetKITID()
        }

        Return WSget(Of AFIPConsultarLogin, String())(AFIPConsultarLogin.RemoteAddress, model, 300000)

    End Function

    Public Sub EnviarAFIPLNA(cuit As String, clave As String, token As String, declaraciones As String)

        Dim model As New LNAEnviar With {
            .CUITDespachante = cuit,
            .Cliente = b.Client.NroCliente,
            .IdentPuesto = GetKitID.GetKITID(),
            .Clave = clave,
            .Token = token,
            .Iddtext = declaraciones
        }

        ' The caller is held until the post ends, at most the request timeout of 20000 ms. The
        ' response is not returned to the caller; an exception from the post reaches the caller.
        WSpostJson(Of LNAEnviar, jsonGenericResponse)(LNAEnviar.RemoteAddress, model, 20000)

    End Sub

    ''' <summary>
    ''' Only the Iddtext is sent, with no client number or kit ID.
    ''' </summary>
    Public Function BorrarLNA(Declaraciones As String) As jsonGenericResponse

        Dim model As New LNADetener With {
            .Iddtext = Declaraciones
        }

        Return WSpostJson(Of LNADetener, jsonGenericResponse)(LNADetener.RemoteAddress, model, 300000)

    End Function

    Public Function ConsultarTodaslasLNA(cuitDesp As String) As List(Of jsonLNAConsultarTodas)

        Dim model As New LNAConsultarTodas With {
            .CUITDespachante = cuitDesp
        }

        Return WSget(Of LNAConsultarTodas, List(Of jsonLNAConsultarTodas))(LNAConsultarTodas.RemoteAddress, model, 300000)

    End Function

    Public Function ConsultarLNA(Iddtext As String, CUITDespachante As String) As List(Of jsonDeclarationsResponse)

        Dim model As New LNAConsultar With {
            .CUITDespachante = CUITDespachante,
            .Iddtext = Iddtext
        }

        Return WSget(Of LNAConsultar, List(Of jsonDeclarationsResponse))(LNAConsultar.RemoteAddress, model, 300000)

    End Function

    ''' <summary>
    ''' A False return from the download helper and any exception both end as a new WelbeToException
    ''' with the same service-unavailable message. The exception thrown inside the Try is also
    ''' caught and rethrown anew, so callers cannot tell the two cases apart.
    ''' </summary>
    Public Sub DescargarLNA(CUITDesp As String, iddtext As String, filename As String)

        Try

            Dim model As New LNADescarga With {
                .CUITDespachante = CUITDesp,
                .Iddtext = iddtext
            }
            If Not WSpostJsonDownloadFile(Of LNADescarga)(LNADescarga.RemoteAddress, model, filename, 300000) Then
                Throw New WelbeToException(ValidationString.WelbeToServiceNotAvailable)
            End If

        Catch ex As Exception
            Throw New WelbeToException(ValidationString.WelbeToServiceNotAvailable)
        End Try

    End Sub

End Class
