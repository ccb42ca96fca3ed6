''' <summary>
''' Holds the same fields as jsonSenasaConsulta plus IdentPuesto, Cliente, Estado, FechaEstado,
''' Resultado and FechaHoraSolicitudVinculacion, with no shared base type; all three dates are
''' nullable, so each stays Nothing until set.
''' </summary>
Public Class jsonSenasaConsultarTodas
    Public Property Iddtext As String
    Public Property IdentPuesto As String
    Public Property Cliente As String
    Public Property CUITDespachante As String
    Public Property CUITImportador As String
    Public Property RazonSocialImportador As String
    Public Property FechaOficializacion As Date?
    Public Property Manifiesto As String
    Public Property TituloPuertoCompAerea As String
    Public Property TituloNroGuia As String
    Public Property DDJJSENASA As String
    Public Property Estado As String
    Public Property FechaEstado As Nullable(Of Date)
    Public Property Resultado As String
    Public Property FechaHoraSolicitudVinculacion As Nullable(Of Date)
End Class
