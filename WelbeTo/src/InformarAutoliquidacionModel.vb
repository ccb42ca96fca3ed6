''' <summary>
''' Carries a Provisorio string and a list of Liquidacion rows, each holding Item, Concepto,
''' Porcentaje, BaseImponible, Obligacion and Motivo as plain strings.
''' </summary>
Public Class InformarAutoliquidacionModel
    Public Property Provisorio As String
    Public Property ListaLiquidacion As List(Of Liquidacion)

End Class

Public Class Liquidacion
    Public Property Item As String
    Public Property Concepto As String
    Public Property Porcentaje As String
    Public Property BaseImponible As String
    Public Property Obligacion As String
    Public Property Motivo As String

End Class
