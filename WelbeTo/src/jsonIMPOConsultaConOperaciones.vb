''' <summary>
''' Holds one record keyed by a Guid ClienteID. FechaUltimoDespacho is nullable, so a missing date
''' is Nothing rather than DateTime.MinValue.
''' </summary>
Public Class jsonIMPOConsultaConOperaciones
    Public Property ClienteID As Guid
    Public Property CuitImportador As String
    Public Property CuitDespachante As String
    Public Property Aduana As String
    Public Property RazonSocial As String
    Public Property FechaUltimoDespacho As Nullable(Of DateTime)
End Class
