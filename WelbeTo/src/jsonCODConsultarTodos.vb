''' <summary>
''' Flat record of certificate, exporter, importer, station, CUIT, status and error strings. Every
''' date is nullable, so a missing timestamp stays Nothing rather than Date's minimum value.
''' NroCliente is Decimal here, while jsonActivacionResponse uses Integer, so copying a value
''' between them changes its type.
''' </summary>
Public Class jsonCODConsultarTodos
    Public Property CertificateID As String
    Public Property CertificateDate As Date?
    Public Property ExporterCountry As String
    Public Property ExporterBusinessName As String
    Public Property ImporterBusinessName As String
    Public Property NombreArchivo As String
    Public Property Referencia As String
    Public Property IdentPuesto As String
    Public Property NroCliente As Decimal
    Public Property CUITDespachante As String
    Public Property CUITImpoExpo As String
    Public Property Estado As String
    Public Property FechaEstado As Date?
    Public Property FechaSubidaSIF As Date?
    Public Property FechaMarcaAEnviar As Date?
    Public Property Errores As String
    Public Property FechaRegistroFDV As Date?
    Public Property IDTransaccion As String
    Public Property FechaHoraPresentacionAFIP As Date?
    Public Property FechaPDFs As Date?
    Public Property IdentPuestoUltDescarga As String
    Public Property FechaUltDescarga As Date?


End Class
