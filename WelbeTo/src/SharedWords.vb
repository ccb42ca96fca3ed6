''' <summary>
''' Texts of the certificates of digital origin screen (CertificateOfDigitalOrigin): the states of
''' a certificate, the separator of the certificates sent in one request, its messages, formats and
''' file names.
''' </summary>
Friend NotInheritable Class SharedWords

    Friend Const C_SINESTADO As String = "SIN ESTADO"
    Friend Const C_ESTADOREGERROR As String = "ERROR EN EL REGISTRO"
    Friend Const C_ESTADOENVIADO As String = "REGISTRADO"

    Friend Const Pipeline As String = "|"
    Friend Const NullString As String = ""
    Friend Const DateFormat As String = "dd/MM/yyyy"
    Friend Const XmlFilesFilter As String = "XML|*.xml"

    Friend Const CODExtraerDatos As String = "No se pudieron extraer los datos del certificado {0}."
    Friend Const CODNOEnviadosAAFIP As String = "Los certificados no se enviaron a la AFIP."
    Friend Const CODsEnviadosAAFIP As String = "Los certificados se enviaron a la AFIP."
    Friend Const CodsInvalidosParaEnviarAAFIP As String = "Solo se pueden enviar certificados sin estado o con error en el registro."
    Friend Const NoHaySeleccionadosCodSinEnviarAAFIP As String = "No hay certificados seleccionados para enviar a la AFIP."
    Friend Const CertificadosOrigenDigitalAEnviarAAFIP As String = "Desea enviar los certificados seleccionados a la AFIP ?"
    Friend Const CODsInvalidosParaAnular As String = "Solo se pueden anular certificados sin estado."
    Friend Const NoHaSidoSeleccionadoNingunCODParaBorrar As String = "No ha sido seleccionado ningún COD para anular."
    Friend Const DesearRealmenteAnularCertificadosPermanentemente As String = "Desea anular los certificados seleccionados permanentemente ?"
    Friend Const CodsAnuladosCorrectamente As String = "Los certificados se han anulado correctamente."
    Friend Const ErroresRegistroCODString As String = "Errores del registro del certificado"
    Friend Const NotasAcercaEstadoCodString As String = "Estados de los certificados"
    Friend Const NadaQueExportar As String = "No hay certificados para exportar."
    Friend Const SeleccionarAbrirArchivo As String = "Seleccionar archivo"
    Friend Const NombreArchivoParaExportarCertificadoOrigenDigital As String = "CertificadosOrigenDigital.xml"
    Friend Const DeseaGenerarUnExportable As String = "Desea generar un exportable de los certificados ?"
    Friend Const Socket856ExportadoCorrectamente As String = "Los certificados se han exportado correctamente."
    Friend Const ArchivoExportableCertificadosDeOrigenDigital As String = "Certificados de Origen Digital"

End Class
