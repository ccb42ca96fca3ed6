''' <summary>
''' Plain property bag for one declaration line. It holds text for the identifiers, position and
''' codes, and nullable decimals for the FOB amounts, quantities, weight and adjustments, so a
''' missing figure stays Nothing rather than zero.
''' </summary>
Public Class DetailItemsModel
    Public Property Declaración As String
    Public Property Item As String
    Public Property SubItem As String
    Public Property Posición As String
    Public Property FOBEnDivisa As Decimal?
    Public Property FOBUnitario As Decimal?
    Public Property UnidadDeclarada As String
    Public Property CantidadDeclarada As Decimal?
    Public Property CantidadEstadistica As Decimal?
    Public Property TotalKilo As Decimal?
    Public Property AjusteDeducir As Decimal?
    Public Property AjusteIncluir As Decimal?
    Public Property EstMercaderia As String
    Public Property OrigenPaisProv As String
    Public Property PaísProcDestino As String
    Public Property SufijosDeValor As String

End Class
