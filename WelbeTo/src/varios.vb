''' <summary>
''' Groups related values into simple objects, one class per operation. The classes hold only
''' auto-implemented properties, plus one shared constant, and carry no methods or validation, so
''' any defaults, checks or formatting happen in the code that fills and reads them. Value types
''' marked with "?" can be left empty (Nothing), while plain Date and Decimal fields always hold a
''' value.
''' </summary>
Public Class ActivacionRegistrar
    Public Property Producto As String
    Public Property Version As String
    Public Property IdentPuesto As String
    Public Property InformacionExtra As String
End Class


Public Class ACVConsultaDeclaraciones
    ''' <summary>
    ''' Both bounds are nullable, so either end of the range can be left unset instead of being
    ''' forced to a placeholder date.
    ''' </summary>
    Public Property dateINI As Date?
    Public Property dateFIN As Date?
    Public Property CUITDesp As String
    Public Property BUR As String
    Public Property CUITImpo As String

End Class

Public Class AFIPConsultarLogin
    ''' <summary>
    ''' Because this is a Const, the address belongs to the type rather than to an instance, and it
    ''' can be read without creating an object; changing it takes a rebuild.
    ''' </summary>
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/AFIP/ConsultarLogin"
    Public Property IdentPuesto As String
End Class

Public Class AFIPRegistrarLogin
    Public Property CUIT As String
    Public Property Cliente As String
    Public Property IdentPuesto As String
    Public Property SessionFor As String
    Public Property Token As String
    Public Property Clave As String
End Class

Public Class AVCConsultar
    Public Property CUITDespachante As String
    Public Property Aduana As String
    Public Property Iddtext As String
End Class

Public Class AVCConsultarTodos
    Public Property CUITDespachante As String
End Class

Public Class AVCDetener
    Public Property IdentPuestoBaja As String
    Public Property Iddtext As String
End Class

Public Class AVCRegistrar
    Public Property Aduana As String
    Public Property Iddtext As String
    Public Property CUITImportador As String
    Public Property CUITDespachante As String
    Public Property Deposito As String
    ''' <summary>
    ''' The notice date and time are kept as two separate strings, so their format is not checked
    ''' here, unlike FechaOficializacion below, which is a typed nullable Date.
    ''' </summary>
    Public Property FechaAvisoCarga As String
    Public Property HoraAvisoCarga As String
    Public Property Ramo As String
    Public Property Canal As String
    Public Property Calle As String
    Public Property Puerta As String
    Public Property Localidad As String
    Public Property Telefono As String
    Public Property KitID As String
    Public Property Cliente As String
    Public Property Estado As String
    Public Property FechaOficializacion As Date?
    Public Property Observaciones As String
End Class

''' <summary>
''' Its property set matches BULRegistrar exactly, so a change to one shape usually needs the same
''' change in the other.
''' </summary>
Public Class BULActualizar
    Public Property PrefDocTransporte As String
    Public Property NumTituloTransporte As String
    Public Property CUITDesp As String
    Public Property KitID As String
    Public Property Cliente As String
    Public Property Aduana As String
    Public Property DecSumaria As String
End Class

Public Class BULConsultarTodos
    Public Property CUITDespachante As String
End Class

Public Class BULDetener
    Public Property IdentPuestoBaja As String
    ''' <summary>
    ''' Titulos is a single string, so holding several titles in it depends on a convention applied
    ''' outside this class.
    ''' </summary>
    Public Property Titulos As String
End Class

Public Class BULRegistrar
    Public Property PrefDocTransporte As String
    Public Property NumTituloTransporte As String
    Public Property CUITDesp As String
    Public Property KitID As String
    Public Property Cliente As String
    Public Property Aduana As String
    Public Property DecSumaria As String
End Class

Public Class ClaveFiscalBorrar
    Public Property CUITDespachante As String
    Public Property CUITAConectar As String
End Class

Public Class ClaveFiscalConsultarTodas
    Public Property CUITDespachante As String
End Class

Public Class ClaveFiscalRegistrar
    Public Property CUITDespachante As String
    Public Property CUITAConectar As String
    Public Property Clave As String
    Public Property Cliente As String
End Class

Public Class CODConsultarTodos
    Public Property CUITDespachante As String
End Class

Public Class CODDescargar
    Public Property CUITDespachante As String
    Public Property IdentPuesto As String
    Public Property NroTransaccion As String
End Class

Public Class CODDetener
    ''' <summary>
    ''' CertificateID is the only value here; the same property also appears in CODEnviar and
    ''' CODRegistrar.
    ''' </summary>
    Public Property CertificateID As String
End Class

Public Class CODEnviar
    Public Property CertificateID As String
    Public Property Cliente As String
    Public Property CUITDespachante As String
    Public Property IdentPuesto As String
    Public Property Token As String
    Public Property Clave As String
End Class

Public Class CODRegistrar
    Public Property CertificateID As String
    Public Property CertificateDate As Date?
    Public Property ExporterCountry As String
    Public Property ExporterBusinessName As String
    Public Property ImporterBusinessName As String
    Public Property NombreArchivo As String
    Public Property Referencia As String
    Public Property IdentPuesto As String
    ''' <summary>
    ''' NroCliente is a Decimal, not a string like the Cliente properties in other classes, so it
    ''' defaults to 0 rather than Nothing.
    ''' </summary>
    Public Property NroCliente As Decimal
    Public Property CUITDespachante As String
    Public Property CUITImpoExpo As String
    Public Property Estado As String
    ''' <summary>
    ''' FechaEstado and FechaSubidaSIF are non-nullable, so an unassigned value reads as
    ''' Date.MinValue rather than Nothing.
    ''' </summary>
    Public Property FechaEstado As Date
    Public Property FechaSubidaSIF As Date
    Public Property FechaMarcaAEnviar As Date?
    Public Property Errores As String
    Public Property FechaRegistroFDV As Date?
    Public Property IDTransaccion As String
    Public Property FechaHoraPresentacionAFIP As Date?
    Public Property FechaPDFs As Date?
    Public Property IdentPuestoUltDescarga As String
    Public Property FechaUltDescarga As Date?
    ''' <summary>
    ''' File is a plain string alongside NombreArchivo, and nothing in this class ties the two
    ''' together.
    ''' </summary>
    Public Property File As String
End Class
