Option Strict On
Option Explicit On
Option Infer Off
''' <summary>
''' SumaItems and Diferencia are Decimal?, so a row can leave them Nothing instead of zero.
''' </summary>
Public Class ResumenDeclaracionModel
    Public Property Dato() As String
    Public Property Caratula() As String
    Public Property SumaItems() As Decimal?
    Public Property Diferencia() As Decimal?
End Class

''' <summary>
''' RSM holds only auto-properties, and each Decimal? field stays Nothing until it is set.
''' </summary>
Public Class RSM
    Public Property CDDTDEVFOB() As String
    Public Property MDDTFOB() As Decimal?
    Public Property MARTFOB() As Decimal?
    Public Property MTPRAJUINC() As Decimal?
    Public Property MARTAJUINC() As Decimal?
    Public Property MTPRAJUDED() As Decimal?
    Public Property MARTAJUDED() As Decimal?
    Public Property QBULUMMBRT() As Decimal?
    Public Property QARTKGRNET() As Decimal?
    Public Property QARTUNTDCL() As Decimal?
End Class
