''' <summary>
''' Plain data holder pairing a currency code with a reference date string.
''' </summary>
Public Class CotizacionConsultarDivisa
    Public Property CodigoDivisa As String
    Public Property FechaReferencia As String
End Class
