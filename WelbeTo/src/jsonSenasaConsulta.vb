''' <summary>
''' Holds one record as auto-implemented properties; FechaOficializacion is declared Date?, so it
''' stays Nothing when no value is assigned.
''' </summary>
Public Class jsonSenasaConsulta
    Public Property Iddtext As String
    Public Property CUITDespachante As String
    Public Property CUITImportador As String
    Public Property RazonSocialImportador As String
    Public Property FechaOficializacion As Date?
    Public Property Manifiesto As String
    Public Property TituloPuertoCompAerea As String
    Public Property TituloNroGuia As String
    Public Property DDJJSENASA As String
End Class
