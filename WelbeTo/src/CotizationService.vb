''' <summary>
''' The exchange rates the customs service gives: today's rate of a currency.
''' </summary>
Public Class CotizationService
    Private Const ServiceUrl = "https://gateway.example/WelbeToCoreEncrypt/Cotizacion/"

    Public Function ConsultarCotizacion(divisa As String) As jsonCotizacionConsultarDivisa
        Dim model As New CotizacionConsultarDivisa With {.CodigoDivisa = divisa, .FechaReferencia = Today.ToString("dd/MM/yyyy")}
        Return WSget(Of CotizacionConsultarDivisa, jsonCotizacionConsultarDivisa)(ServiceUrl + "ConsultarDivisa", model, 300000)
    End Function
End Class

Public Class jsonCotizacionConsultarDivisa
    Public Property CotizacionImpo As Decimal
End Class
