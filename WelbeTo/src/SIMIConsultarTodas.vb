''' <summary>
''' Property bag in which every field is a plain string, even the date bounds and the pending count,
''' so callers must format and parse values themselves.
''' </summary>
Public Class SIMIConsultarTodas
    Public Property CUITDespachante As String
    Public Property FechaOficDesde As String
    Public Property FechaOficHasta As String
    Public Property Estado As String
    Public Property Aduana As String
    Public Property CUITImportador As String
    Public Property CantidadPendiente As String
    Public Property CodigoIntervencion As String
    Public Property Declaraciones As String


End Class
