''' <summary>
''' Extends TableFDV with concept and invoice lists and three extra properties. The lists and
''' Concepto_NroHoja1 are not initialized here, so they start as Nothing.
''' </summary>
Public Class jsonFDVConsultarTodas
    Inherits TableFDV
    Public Property conceptos As List(Of TableFDVConceptos)
    Public Property facturas As List(Of TableFDVFacturas)
    ' The list's columns (ValueSheet's GridHV).
    Public Property Declaracion As String
    Public Property NumeroHoja As String
    Public Property Concepto_NroHoja1 As TableFDVConceptos
End Class
