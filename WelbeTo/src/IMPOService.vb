''' <summary>
''' The importers and exporters linked to the broker: those registered for the broker, their
''' registration and stop, and the importers the broker has operated for.
''' </summary>
Public Class IMPOService
    Private Const ServiceUrl = "https://gateway.example/WelbeToCoreEncrypt/IMPO/"

    Public Function ConsultarImportadores(CuitDesp As String) As List(Of jsonIMPOConsultaTodos)
        Dim model As New IMPOConsultarTodos
        model.CUITDespachante = CuitDesp
        Return WebRequestEncryped.WSget(Of IMPOConsultarTodos, List(Of jsonIMPOConsultaTodos))(ServiceUrl + "consultartodos", model, 300000)
    End Function

    Public Function RegistrarImportador(CuitImpo As String, CuitDesp As String, KitID As String, Cli As Integer) As jsonGenericResponse
        Dim model As New IMPORegistrar
        model.CUITImportador = CuitImpo
        model.CUITDespachante = CuitDesp
        model.KitID = KitID
        model.Cliente = CStr(Cli)
        Return WebRequestEncryped.WSpostJson(Of IMPORegistrar, jsonGenericResponse)(ServiceUrl + "registrar", model, 300000)
    End Function

    Public Function DetenerImportadores(CuitDesp As String, importadores As String) As jsonGenericResponse
        Dim model As New IMPODetener
        model.CUITDespachante = CuitDesp
        model.Importadores = importadores
        Return WebRequestEncryped.WSpostJson(Of IMPODetener, jsonGenericResponse)(ServiceUrl + "detener", model, 300000)
    End Function

    Public Function ConsultarRelaciones(CuitDesp As String) As List(Of jsonIMPOConsultaConOperaciones)
        Dim model As New IMPOConsultarConOperaciones
        model.CUITDespachante = CuitDesp
        Return WebRequestEncryped.WSget(Of IMPOConsultarConOperaciones, List(Of jsonIMPOConsultaConOperaciones))(ServiceUrl + "consultarconoperaciones", model, 300000)
    End Function
End Class
