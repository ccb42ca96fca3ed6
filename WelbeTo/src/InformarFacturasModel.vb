''' <summary>
''' Pairs a Provisorio string with a list of Facturas, each holding one NumeroFactura.
''' </summary>
Public Class InformarFacturasModel
    Public Property Provisorio As String
    Public Property ListaFacturas As List(Of Facturas)
End Class

Public Class Facturas
    Public Property NumeroFactura As String
End Class
