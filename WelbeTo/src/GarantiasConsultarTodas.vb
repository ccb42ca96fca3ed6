''' <summary>
''' Plain data holder for querying all guarantees by despachante, customs office and importer.
''' </summary>
Public Class GarantiasConsultarTodas
    Public Property CUITDespachante As String
    Public Property Aduana As String
    Public Property CUITImportador As String
End Class
