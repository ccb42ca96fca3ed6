''' <summary>
''' Holds Iddtext along with station, client, CUIT, importer, transport and DDJJSENASA strings.
''' FechaOficializacion is a nullable Date, so an unset date stays Nothing.
''' </summary>
Public Class SenasaRegistrar
    Public Property Iddtext As String
    Public Property IdentPuesto As String
    Public Property NroCliente As String
    Public Property CUITDespachante As String
    Public Property CUITImportador As String
    Public Property RazonSocialImportador As String
    Public Property FechaOficializacion As Date?
    Public Property Manifiesto As String
    Public Property TituloPuertoCompAerea As String
    Public Property TituloNroGuia As String
    Public Property DDJJSENASA As String

End Class
