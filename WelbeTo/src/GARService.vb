''' <summary>
''' The guarantees of an importer, as the customs service gives them for the broker and office.
''' </summary>
Public Class GARService
    Private Const ServiceUrl = "https://gateway.example/WelbeToCoreEncrypt/Garantias/"

    Public Function ConsultarGarantias(Aduana As String, CuitDesp As String, CuitImpo As String) As List(Of jsonGarantiasConsultarTodas)
        Dim model As New GarantiasConsultarTodas With {.Aduana = Aduana, .CUITDespachante = CuitDesp, .CUITImportador = CuitImpo}
        Return WSget(Of GarantiasConsultarTodas, List(Of jsonGarantiasConsultarTodas))(ServiceUrl + "ConsultarTodas", model, 300000)
    End Function
End Class
