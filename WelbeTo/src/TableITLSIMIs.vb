''' <summary>
''' Holds one declaration record as auto-implemented properties with no logic, so each value is
''' exactly what the caller or loader assigns. String properties are stored without validation.
''' Dates and amounts are Nullable, so a missing value stays Nothing instead of becoming a default
''' date or 0. Many values are followed by a Nullable(Of DateTime) companion property that is set on
''' its own, and nothing here keeps each pair consistent.
''' </summary>
Public Class TableITLSIMIs

    Public Property Iddtext As String

    Public Property Iddt As String

    Public Property CuitDespachante As String

    Public Property CuitImpoExpo As String

    Public Property Estado As String

    ''' <summary>
    ''' Check HasValue before reading Value on these dates, because Value throws
    ''' InvalidOperationException when the date is Nothing.
    ''' </summary>
    Public Property FechaEstado As Nullable(Of DateTime)

    Public Property FechaCambioEstado As Nullable(Of DateTime)

    Public Property FechaOficializacion As Nullable(Of DateTime)

    Public Property FechaVencimientoSIMI As Nullable(Of DateTime)

    Public Property FechaCambioFechaVtoSIMI As Nullable(Of DateTime)

    Public Property IndicadorLNA As String

    Public Property FechaCambioIndicadorLNA As Nullable(Of DateTime)

    Public Property FechaVencimientoLNA As Nullable(Of DateTime)

    Public Property FechaCambioVtoLNA As Nullable(Of DateTime)

    Public Property IndicadorLA As String

    Public Property FechaCambioIndicadorLA As Nullable(Of DateTime)

    Public Property FechaVencimientoLA As Nullable(Of DateTime)

    Public Property FechaCambioVtoLA As Nullable(Of DateTime)

    Public Property IndicadorDJCP As String

    Public Property FechaCambioIndicadorDJCP As Nullable(Of DateTime)

    Public Property FechaVencimientoDJCP As Nullable(Of DateTime)

    Public Property FechaCambioVtoDJCP As Nullable(Of DateTime)

    ''' <summary>
    ''' This is a String, not a number, so the caller must parse it before any arithmetic and handle
    ''' empty or non-numeric text.
    ''' </summary>
    Public Property CantidadPendiente As String

    Public Property FechaCambioCantPendiente As Nullable(Of DateTime)

    Public Property FechaUltimaActualizacion As Nullable(Of DateTime)

    Public Property IndicadorBCRA As String

    Public Property FechaCambioIndicadorBCRA As Nullable(Of DateTime)

    Public Property FechaBCRA As Nullable(Of DateTime)

    Public Property FechaCambioBCRA As Nullable(Of DateTime)

    Public Property EstadoSimi As String

    Public Property CompVend As String

    ''' <summary>
    ''' Decimal avoids binary floating-point rounding, and Nothing means no amount, which is
    ''' different from 0.
    ''' </summary>
    Public Property FOBTotalDolares As Nullable(Of Decimal)

    Public Property FechaMLC As Nullable(Of DateTime)

    Public Property FechaCambioFechaMLC As Nullable(Of DateTime)

    Public Property PlazoInicialMLC As Nullable(Of Decimal)

    Public Property FechaDefMLC As Nullable(Of DateTime)

    Public Property PlazoDefMLC As Nullable(Of Decimal)

    Public Property FechaSolicitudProrroga As Nullable(Of DateTime)

    Public Property EstadoSolicitudProrroga As String

    Public Property FechaCambioEstadoProrroga As Nullable(Of DateTime)

    Public Property CodigoTramiteProrroga As String

    Public Property Observaciones As String

    Public Property BI30 As String

    Public Property BI31 As String

    Public Property BI33 As String

    Public Property BI34 As String

    Public Property BI15 As String

End Class
