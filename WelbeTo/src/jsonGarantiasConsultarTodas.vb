''' <summary>
''' Holds one record of seventeen string properties, with no validation or logic. Identifiers, dates
''' and amounts are all kept as text. Comparing or adding ImporteGar, TotalAfect or TotalDisp
''' therefore needs an explicit conversion first, since string order puts "9" after "10".
''' </summary>
Public Class jsonGarantiasConsultarTodas
    Public Property IdGarantia As String
    Public Property DescImport As String
    Public Property FechaCreacionGar As String
    Public Property Moneda As String
    Public Property ClaseGar As String
    Public Property TipoGar As String
    Public Property Estado As String
    Public Property FechaEstado As String
    Public Property Motivo As String
    Public Property CodGarante As String
    Public Property DescGarante As String
    Public Property Poliza As String
    Public Property ImporteGar As String
    Public Property TotalAfect As String
    Public Property TotalDisp As String
    Public Property DevBloq As String
    Public Property FechaBloqueo As String
End Class
