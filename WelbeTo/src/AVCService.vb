''' <summary>
''' Wraps five calls to a remote service behind ordinary methods. Each method copies its arguments
''' into one request model, appends an endpoint name to ServiceUrl and passes both to
''' WebRequestEncryped.WSget or WSpostJson with the timeout argument 300000, returning that call's
''' typed result unchanged. The class holds no state besides the constant base address, so the
''' methods can be called in any order and on any instance.
''' </summary>
Public Class AVCService
    Private Const ServiceUrl = "https://gateway.example/WelbeToCoreEncrypt/AVC/"

    ''' <summary>
    ''' dateINI and dateFIN go through CDate, which parses by the current culture and throws
    ''' InvalidCastException on text it cannot read, so a bad date fails here before any request is
    ''' sent; CUITImpo defaults to Nothing and is sent as given.
    ''' </summary>
    Public Function ConsultarDeclaraciones(dateINI As String, dateFIN As String, CUITDesp As String, BUR As String, Optional CUITImpo As String = Nothing) As List(Of jsonDeclarationsResponse)
        Dim model As New ACVConsultaDeclaraciones

        model.dateINI = CDate(dateINI)
        model.dateFIN = CDate(dateFIN)
        model.CUITDesp = CUITDesp
        model.BUR = BUR
        model.CUITImpo = CUITImpo

        ' ServiceUrl ends with a slash, so the endpoint name such as "declaraciones" becomes the
        ' last path segment.
        Return WebRequestEncryped.WSget(Of ACVConsultaDeclaraciones, List(Of jsonDeclarationsResponse))(ServiceUrl + "declaraciones", model, 300000)
    End Function

    Public Function ConsultarAvisoCarga(iddt As String, BUR As String, CuitDesp As String) As jsonAVCConsultar
        Dim model As New AVCConsultar
        model.Iddtext = iddt
        model.Aduana = BUR
        model.CUITDespachante = CuitDesp
        Return WebRequestEncryped.WSget(Of AVCConsultar, jsonAVCConsultar)(ServiceUrl + "infoiddt", model, 300000)
    End Function

    Public Function RegistrarAvisoCarga(BUR As String, Declaration As String, CUITImpo As String, CUITDesp As String,
                                        Deposito As String, FechaAVC As String, Hora As String, CDDTRAMO As String,
                                        CDDTCIRVIS As String, Calle As String, Puerta As String, Localidad As String,
                                        Telefono As String, KitID As String, Cli As Integer, Estado As String, FechaOfic As String,
                                        Optional Observations As String = Nothing) As jsonAVCRegistrar
        Dim model As New AVCRegistrar
        model.Aduana = BUR
        model.Iddtext = Declaration
        model.CUITImportador = CUITImpo
        model.CUITDespachante = CUITDesp
        model.Deposito = Deposito
        ' FechaAvisoCarga and HoraAvisoCarga keep the caller's strings as they are, while only
        ' FechaOfic is converted with CDate below.
        model.FechaAvisoCarga = FechaAVC
        model.HoraAvisoCarga = Hora
        model.Ramo = CDDTRAMO
        model.Canal = CDDTCIRVIS
        model.Calle = Calle
        model.Puerta = Puerta
        model.Localidad = Localidad
        model.Telefono = Telefono
        model.KitID = KitID
        ' Cli is an Integer turned into text by CStr, e.g. 1234 becomes "1234".
        model.Cliente = CStr(Cli)
        model.Estado = Estado
        model.FechaOficializacion = CDate(FechaOfic)
        model.Observaciones = Observations
        Return WebRequestEncryped.WSpostJson(Of AVCRegistrar, jsonAVCRegistrar)(ServiceUrl + "registrarAVC", model, 300000)
    End Function

    Public Function ConsultarAvisosDeCarga(CuitDesp As String) As List(Of jsonAVCConsultarTodos)
        Dim model As New AVCConsultarTodos
        model.CUITDespachante = CuitDesp
        Return WebRequestEncryped.WSget(Of AVCConsultarTodos, List(Of jsonAVCConsultarTodos))(ServiceUrl + "consultaravctodos", model, 300000)
    End Function

    Public Function DetenerAvisosDeCarga(KitID As String, declarations As String) As jsonGenericResponse
        Dim model As New AVCDetener
        model.IdentPuestoBaja = KitID
        model.Iddtext = declarations
        Return WebRequestEncryped.WSpostJson(Of AVCDetener, jsonGenericResponse)(ServiceUrl + "DetenerAVC", model, 300000)
    End Function
End Class
