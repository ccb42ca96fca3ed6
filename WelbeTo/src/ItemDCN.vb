Option Strict On
Option Explicit On
Option Infer Off
''' <summary>
''' Data holder with auto-properties only; numeric fields are Decimal? so an absent value stays
''' Nothing rather than 0.
''' </summary>
Public Class ItemDCN
    Public Property NroItem() As String
    Public Property Declaración() As String
    Public Property Item() As Decimal?
    Public Property SubItem() As Decimal?
    Public Property Posición() As String
    Public Property Cantidad() As Decimal?
    Public Property CertProcProdu() As String
    Public Property NroOrden() As Decimal?
    Public Property FactPonderación() As String
End Class
