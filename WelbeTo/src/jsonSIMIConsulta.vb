''' <summary>
''' Pairs an optional timestamp with a list of TableITLSIMIs records that is created empty.
''' </summary>
Public Class jsonSIMIConsulta

    Public Property FechaHoraUltimaActualizacion As Nullable(Of DateTime)

    Public Property Declarations As New List(Of TableITLSIMIs)

End Class
