''' <summary>
''' Carries one declaration record as nine string properties. Dates and totals are kept as text, so
''' callers must convert them before any date or numeric use.
''' </summary>
Public Class jsonDeclarationsResponse
    Public Property Declaracion As String
    Public Property Importador As String
    Public Property FechaOficializacion As String
    Public Property Estado As String
    Public Property Canal As String
    Public Property TotalaPagar As String
    Public Property TotalaGarantizar As String
    Public Property FechaAVC As String
    Public Property IdentificadorAVC As String
End Class
