''' <summary>
''' Extends FDVGuardar with a list of TableFDVConceptos entries, which stays Nothing until assigned.
''' </summary>
Public Class jsonFDVConsultar
    Inherits FDVGuardar
    Public Property conceptosDespacho As List(Of TableFDVConceptos)
End Class
