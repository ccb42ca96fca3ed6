' Wraps the remote value-form service: each public method fills a request object from its
' arguments, sends it through WebRequestEncryped to BaseUrl plus an endpoint name, and returns the
' typed result. The query methods read forms, the seller address and the active logins for this
' workstation. The register and stop methods post changes, the download method writes the returned
' content to a file, and the two send methods post credentials and return nothing. The class keeps
' no state beyond the constant prefix. Most calls wait up to 300000 ms (300 s), while the send
' methods wait only 20 s.
Imports WelbeTo.AduanaService

Public Class ValueSheetService
    ''' <summary>
    ''' Every endpoint is this prefix plus a name: BaseUrl &amp; "ConsultarFDV" ends in
    ''' /FormularioValor/ConsultarFDV. The two send methods repeat the prefix as a literal, so a
    ''' change here must be made there too.
    ''' </summary>
    Private Const BaseUrl As String = "https://b2b.example/WelbeToCoreEncrypt/FormularioValor/"

#Region "Services"

    Public Function ConsultarDatosDespachoHojaValor(iddt As String, cuit As String) As List(Of jsonFDVConsultar)
        Dim oReq As New FDVConsultar
        Dim jsFormulario As List(Of jsonFDVConsultar)

        oReq.Iddtext = iddt
        oReq.CUITDespachante = cuit

        jsFormulario = WebRequestEncryped.WSget(Of FDVConsultar, List(Of jsonFDVConsultar))(BaseUrl & "ConsultarFDVDetalle", oReq, 300000)

        Return jsFormulario
    End Function

    Public Function ConsultarDomicilioVendedorHojaValor(cuitDespachante As String, vendedor As String) As jsonFDVConsultarVendedor
        Dim oReq As New FDVConsultarVendedor
        Dim jsFormulario As jsonFDVConsultarVendedor

        oReq.CUITDespachante = cuitDespachante
        oReq.Vendedor = vendedor

        jsFormulario = WebRequestEncryped.WSget(Of FDVConsultarVendedor, jsonFDVConsultarVendedor)(BaseUrl & "ConsultarFDVVendedor", oReq, 300000)

        Return jsFormulario
    End Function

    Public Function ConsultarTodasLasHojaValor(cuitDesp As String) As List(Of jsonFDVConsultarTodas)
        Dim oReq As New FDVConsultarTodos
        Dim jsListaFDV As List(Of jsonFDVConsultarTodas)

        oReq.CUITDespachante = cuitDesp

        jsListaFDV = WebRequestEncryped.WSget(Of FDVConsultarTodos, List(Of jsonFDVConsultarTodas))(BaseUrl & "ConsultarFDV", oReq, 300000)

        Return jsListaFDV
    End Function

    ''' <summary>
    ''' Identifies the workstation only by its kit ID. This method and the next differ only in the
    ''' endpoint, Login versus LoginOficializar.
    ''' </summary>
    Public Function GetSessionActivesForKitID() As String()
        Dim oReq As New AFIPConsultarLogin
        Dim jsLogins As String()

        oReq.IdentPuesto = GetKitID.GetKITID()
        jsLogins = WebRequestEncryped.WSget(Of AFIPConsultarLogin, String())(BaseUrl & "Login", oReq, 300000)

        Return jsLogins
    End Function

    Public Function GetSessionActivesOFICForKitID() As String()
        Dim oReq As New AFIPConsultarLogin
        Dim jsLogins As String()

        oReq.IdentPuesto = GetKitID.GetKITID()
        jsLogins = WebRequestEncryped.WSget(Of AFIPConsultarLogin, String())(BaseUrl & "LoginOficializar", oReq, 300000)

        Return jsLogins
    End Function

    ''' <summary>
    ''' Wraps the single form in a one-element list, so the service gets the same list shape as from
    ''' the overload below; hdv must convert to FDVGuardar.
    ''' </summary>
    Public Function RegistrarDatosDespachoHojaValor(hdv As jsonFDVConsultar) As jsonGenericResponse
        Dim jsResp As jsonGenericResponse

        jsResp = WebRequestEncryped.WSpostJson(Of List(Of FDVGuardar), jsonGenericResponse)(BaseUrl & "RegistrarFDV", New List(Of FDVGuardar) From {hdv}, 300000)

        Return jsResp
    End Function

    Public Function RegistrarDatosDespachoHojaValor(hdv As List(Of jsonFDVConsultar)) As jsonGenericResponse
        Dim jsResp As jsonGenericResponse

        ' ToList forces the Cast of every element before the post, so an element that is not an
        ' FDVGuardar throws InvalidCastException and nothing is sent. An empty list is posted as
        ' an empty list.
        jsResp = WebRequestEncryped.WSpostJson(Of List(Of FDVGuardar), jsonGenericResponse)(BaseUrl & "RegistrarFDV", hdv.Cast(Of FDVGuardar).ToList(), 300000)

        Return jsResp
    End Function


    ''' <summary>
    ''' Posts only the id text to the Detener endpoint and returns the service's generic response.
    ''' </summary>
    Public Function BorrarHojaValor(iddts As String) As jsonGenericResponse
        Dim oReq As New FDVDetener
        Dim jsResp As jsonGenericResponse

        oReq.Iddtext = iddts
        jsResp = WebRequestEncryped.WSpostJson(Of FDVDetener, jsonGenericResponse)(BaseUrl & "Detener", oReq, 300000)

        Return jsResp
    End Function

    Public Sub DescargarHojaValor(iddt As String, filename As String)
        Dim oReq As New FDVDescarga

        ' Every failure is rethrown as the same WelbeToException, whether the download returns
        ' False or the call itself throws, so callers see one message for every cause.
        Try

            oReq.Iddtext = iddt

            If Not WebRequestEncryped.WSpostJsonDownloadFile(Of FDVDescarga)(BaseUrl & "Descargar", oReq, filename, 300000) Then
                Throw New WelbeToException(ModMensajes.AFIPServiceENVFC0000)
            End If

        Catch ex As Exception
            Throw New WelbeToException(ModMensajes.AFIPServiceENVFC0000)
        End Try

    End Sub

    Public Sub EnviarAFIPHojaValor(cuit As String, clave As String, token As String, iddts As String)
        Dim oReq As New FDVEnviar
        oReq.CUITDespachante = cuit
        ' Cliente is the text of b.Client.NroCliente and IdentPuesto is the kit ID, so each send
        ' carries both along with cuit, clave and token.
        oReq.Cliente = CStr(b.Client.NroCliente)
        oReq.IdentPuesto = GetKitID.GetKITID()
        oReq.Clave = clave
        oReq.Token = token
        oReq.Iddtext = iddts

        ' Blocks the caller until the post ends, at most the request timeout of 20 s. Its response is
        ' not returned to the caller, but any exception from the send reaches the caller.
        WebRequestEncryped.WSpostJson(Of FDVEnviar, jsonGenericResponse)("https://b2b.example/WelbeToCoreEncrypt/FormularioValor/EnviarAFIP", oReq, 20000)
    End Sub


    Public Sub OficializarAFIPHojaValor(cuit As String, clave As String, token As String, rol As String, iddts As String)
        Dim oReq As New FDVOficializarEnviar

        ' Fills the same fields as the plain send, plus Rol.
        oReq.CUITDespachante = cuit
        oReq.Cliente = CStr(b.Client.NroCliente)
        oReq.IdentPuesto = GetKitID.GetKITID()
        oReq.Clave = clave
        oReq.Token = token
        oReq.Rol = rol
        oReq.Iddtext = iddts

        ' This is the same wait as in the plain send. Any exception from the send reaches the caller.
        WebRequestEncryped.WSpostJson(Of FDVOficializarEnviar, jsonGenericResponse)("https://b2b.example/WelbeToCoreEncrypt/FormularioValor/OficializarAFIP", oReq, 20000)

    End Sub


#End Region

End Class
