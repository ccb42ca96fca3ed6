''' <summary>
''' Carries one record as auto-implemented properties and nothing else; FechaOficializacion and
''' FechaSolRatificacion are non-nullable Dates that default to Date.MinValue, whereas FechaEstado
''' stays Nothing when unset.
''' </summary>
Public Class jsonRatificarAutoriaConsultarTodas

    Public Property Iddtext As String
    Public Property IdentPuesto As String
    Public Property NroClienteSIF As Decimal
    Public Property CUITDespachante As String
    Public Property FechaOficializacion As Date
    Public Property CUITImpoExpo As String
    Public Property RazonSocialImpoExpo As String
    Public Property FechaSolRatificacion As Date
    Public Property Estado As String
    Public Property FechaEstado As Nullable(Of Date)
    Public Property Resultado As String

End Class
