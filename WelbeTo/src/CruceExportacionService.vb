''' <summary>
''' The export crossing of a declaration, as the customs service gives it for the broker.
''' </summary>
Public Class CruceExportacionService
    Private Const ServiceUrl = "https://gateway.example/WelbeToCoreEncrypt/CruceExportacion/"

    Public Function ConsultarExportacion(Iddtext As String, CuitDesp As String) As jsonCruceExportacionConsulta
        Dim model As New CruceExportacionConsultar With {.Iddtext = Iddtext, .CUITDespachante = CuitDesp}
        Return WSget(Of CruceExportacionConsultar, jsonCruceExportacionConsulta)(ServiceUrl + "Consultar", model, 300000)
    End Function
End Class
