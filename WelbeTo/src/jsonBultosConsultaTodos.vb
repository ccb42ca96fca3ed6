''' <summary>
''' A transport document (BUL) registered by the broker. The dates are nullable, so a null or
''' absent value becomes Nothing.
''' </summary>
Public Class jsonBultosConsultaTodos
    Public Property DocumentoTransporte As String
    Public Property NumeroTransporte As String
    Public Property ITITDECPER As String
    Public Property EstadoManifiesto As String
    Public Property Aduana As String
    Public Property Deposito As String
    Public Property FechaArribo As Nullable(Of DateTime)
    Public Property FechaHoraUltimaActualizacionBUL As Nullable(Of DateTime)
End Class
