''' <summary>
''' Sends four requests to a remote service, each built by filling one request model from the
''' arguments and passing it, with an endpoint name appended to ServiceUrl, to WebRequestEncryped,
''' which returns the typed result. RegistrarTitulo and UpdateTitulo fill almost the same fields but
''' take the client number from different places, and no method keeps state between calls.
''' </summary>
Public Class BULService
    Private Const ServiceUrl = "https://gateway.example/WelbeToCoreEncrypt/BUL/"
    ''' <summary>
    ''' WebService for BUL POST
    ''' </summary>
    Public Function RegistrarTitulo(PrefDocTransporte As String, NumTituloTransporte As String, DecSumaria As String, pBUR As String, CUITDesp As String, KitID As String, Cli As Integer) As jsonGenericResponse
        Dim model As New BULRegistrar
        model.PrefDocTransporte = PrefDocTransporte
        model.NumTituloTransporte = NumTituloTransporte
        model.DecSumaria = DecSumaria
        model.Aduana = pBUR
        model.CUITDesp = CUITDesp
        model.KitID = KitID
        ' Cliente is the Integer Cli turned into text by CStr, e.g. 42 becomes "42".
        model.Cliente = CStr(Cli)
        Return WebRequestEncryped.WSpostJson(Of BULRegistrar, jsonGenericResponse)(ServiceUrl + "registrar", model, 300000)
    End Function

    Public Function ConsultarBultos(CuitDesp As String) As List(Of jsonBultosConsultaTodos)
        Dim model As New BULConsultarTodos
        model.CUITDespachante = CuitDesp
        Return WebRequestEncryped.WSget(Of BULConsultarTodos, List(Of jsonBultosConsultaTodos))(ServiceUrl + "consultartodos", model, 300000)
    End Function

    Public Function DetenerBultos(KitID As String, titles As String) As jsonGenericResponse
        Dim model As New BULDetener
        model.IdentPuestoBaja = KitID
        ' titles travels as one string in Titulos, so combining several titles into it is up to
        ' the caller.
        model.Titulos = titles
        Return WebRequestEncryped.WSpostJson(Of BULDetener, jsonGenericResponse)(ServiceUrl + "detener", model, 300000)
    End Function

    Public Function UpdateTitulo(PrefDocTransporte As String, NumTituloTransporte As String, DecSumaria As String, pBUR As String, CUITDesp As String, KitID As String) As jsonGenericResponse
        Dim model As New BULActualizar
        model.PrefDocTransporte = PrefDocTransporte
        model.NumTituloTransporte = NumTituloTransporte
        model.DecSumaria = DecSumaria
        model.Aduana = pBUR
        model.CUITDesp = CUITDesp
        ' UpdateTitulo has no client parameter, so Cliente reflects b.Client.NroCliente at the
        ' moment of the call.
        model.Cliente = CStr(b.Client.NroCliente)
        model.KitID = KitID
        Return WebRequestEncryped.WSpostJson(Of BULActualizar, jsonGenericResponse)(ServiceUrl + "actualizar", model, 300000)
    End Function

End Class
