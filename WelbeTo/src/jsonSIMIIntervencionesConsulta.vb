''' <summary>
''' Holds one intervention record that carries Iddtext, the same property TableITLSIMIs has, but
''' nothing here enforces a link between them. Like that class, it has only settable properties, and
''' its Nullable dates stay Nothing when absent.
''' </summary>
Public Class jsonSIMIIntervencionesConsulta

    Public Property Iddtext As String

    Public Property CodigoIntervencion As String

    Public Property EstadoIntervencion As String

    Public Property FechaCambioEstado As Nullable(Of DateTime)

    Public Property DescripcionEstado As String

    Public Property FechaInicioBloqueo As Nullable(Of DateTime)

    Public Property FechaCambioInicioBloqueo As Nullable(Of DateTime)

    Public Property FechaFinBloqueo As Nullable(Of DateTime)

    Public Property FechaCambioFinBloqueo As Nullable(Of DateTime)

    Public Property FechaRechazo As Nullable(Of DateTime)

    Public Property FechaCambioRechazo As Nullable(Of DateTime)

    Public Property Observaciones As String

    Public Property FechaCambioObservaciones As Nullable(Of DateTime)

    Public Property FechaUltimaActualizacion As Nullable(Of DateTime)

End Class
