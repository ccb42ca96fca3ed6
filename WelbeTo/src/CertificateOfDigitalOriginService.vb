''' <summary>
''' Each method builds one request model, appends an endpoint name to ServiceUrl and passes it to
''' WebRequestEncryped, returning its typed result. Several fields are not parameters but are read
''' at call time from GetKitID.GetKITID() and b.Client.NroCliente, so those must be usable before
''' any call that fills IdentPuesto or a client number. The two download calls pass a caller-given
''' filename to WSpostJsonDownloadFile and get back a Boolean, which DescargarCOD turns into a
''' WelbeToException when it is False.
''' </summary>
Public Class CertificateOfDigitalOriginService
    Private Const ServiceUrl = "https://gateway.example/WelbeToCoreEncrypt/CertificadoOrigenDigital/"
    Public Function RegistrarCertificadoOrigenDigital(CertificateID As String, CertificateDate As String, ExporterCountry As String, ExporterBusinessName As String, ImporterBusinessName As String, cuitDesp As String, cuitImpo As String, referencia As String, file() As Byte) As jsonGenericResponse
        Dim model As New CODRegistrar
        model.CertificateID = CertificateID
        ' CType to Date parses CertificateDate like CDate does, so unreadable text throws
        ' InvalidCastException before anything is sent.
        model.CertificateDate = CType(CertificateDate, Date)
        model.ExporterCountry = ExporterCountry
        model.ExporterBusinessName = ExporterBusinessName
        model.ImporterBusinessName = ImporterBusinessName
        model.CUITDespachante = cuitDesp
        model.CUITImpoExpo = cuitImpo
        model.Referencia = referencia
        model.IdentPuesto = GetKitID.GetKITID()
        model.NroCliente = CType(b.Client.NroCliente, Decimal?)
        ' The whole byte array goes as one Base64 string of about four characters per three bytes,
        ' e.g. 300 bytes become 400 characters; a Nothing array makes Convert.ToBase64String throw
        ' ArgumentNullException.
        model.File = Convert.ToBase64String(file)
        Return WebRequestEncryped.WSpostJson(Of CODRegistrar, jsonGenericResponse)(ServiceUrl + "registrarCOD", model, 300000)
    End Function

    Public Function GetSessionActivesForKitID() As String()
        Dim model As New AFIPConsultarLogin
        model.IdentPuesto = GetKitID.GetKITID()
        Return WebRequestEncryped.WSget(Of AFIPConsultarLogin, String())(ServiceUrl + "sessionActiveForKitid", model, 300000)
    End Function

    Public Function ConsultarTodosLosCOD(cuitDesp As String) As List(Of jsonCODConsultarTodos)
        Dim model As New CODConsultarTodos
        model.CUITDespachante = cuitDesp
        Return WebRequestEncryped.WSget(Of CODConsultarTodos, List(Of jsonCODConsultarTodos))(ServiceUrl + "consultarTodos", model, 300000)
    End Function

    Public Function BorrarCOD(CertificateIDs As String) As jsonGenericResponse
        Dim model As New CODDetener
        model.CertificateID = CertificateIDs
        Return WebRequestEncryped.WSpostJson(Of CODDetener, jsonGenericResponse)(ServiceUrl + "detenerCOD", model, 300000)
    End Function

    Public Sub EnviarAFIPCOD(cuit As String, clave As String, token As String, cods As String)
        Dim model As New CODEnviar
        model.CUITDespachante = cuit
        model.Cliente = CStr(b.Client.NroCliente)
        model.IdentPuesto = GetKitID.GetKITID()
        model.Clave = clave
        model.Token = token
        model.CertificateID = cods

        ' This call uses the timeout argument 20000 instead of 300000, and its jsonGenericResponse
        ' is discarded, so the caller learns nothing of the outcome unless WSpostJson throws.
        WebRequestEncryped.WSpostJson(Of CODEnviar, jsonGenericResponse)(ServiceUrl + "enviarCOD", model, 20000)

    End Sub

    Public Function VisualizarCertificadoOrigenDigital(filename As String, lstCod As List(Of CODVisualizar)) As Boolean
        Return WebRequestEncryped.WSpostJsonDownloadFile(Of List(Of CODVisualizar))(ServiceUrl + "visualizarCOD", lstCod, filename, 300000)
    End Function

    Public Sub DescargarCOD(CUITDesp As String, NroTransaction As String, filename As String)
        Try
            Dim model As New CODDescargar
            model.CUITDespachante = CUITDesp
            model.NroTransaccion = NroTransaction
            model.IdentPuesto = GetKitID.GetKITID()
            If Not WebRequestEncryped.WSpostJsonDownloadFile(Of CODDescargar)(ServiceUrl + "descargarCOD", model, filename, 300000) Then
                Throw New WelbeToException(a.hy.hpk())
            End If
        Catch ex As Exception
            Throw New WelbeToException(a.hy.hpk())
        End Try
    End Sub

End Class
