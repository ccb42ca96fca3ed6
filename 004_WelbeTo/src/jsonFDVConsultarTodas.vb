''' <summary>
''' Also carries every property inherited from TableFDV.
''' </summary>
Public Class jsonFDVConsultarTodas
    Inherits TableFDV
    ''' <summary>
    ''' Nothing, not empty, when the response omits the key.
    ''' </summary>
    Public Property conceptos As List(Of TableFDVConceptos)
    Public Property facturas As List(Of TableFDVFacturas)
End Class
