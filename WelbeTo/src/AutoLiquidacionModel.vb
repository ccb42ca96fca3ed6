''' <summary>
''' Plain property bag for one row: four text fields plus nullable decimals Porcentaje and
''' BaseImponible.
''' </summary>
Public Class AutoLiquidacionModel
    Public Property Item As String
    Public Property Concepto As String
    Public Property Porcentaje As Decimal?
    Public Property BaseImponible As Decimal?
    Public Property Obligacion As String
    Public Property Motivo As String

End Class
