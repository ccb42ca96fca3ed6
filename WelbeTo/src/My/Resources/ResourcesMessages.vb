Namespace My.Resources

    ''' <summary>
    ''' Messages, formats and filters of the LNA screen (PresentLNA).
    ''' </summary>
    Public Class ResourcesMessages
        Public Const SHDATE As String = "dd/MM/yyyy"
        Public Const SHDATETIME As String = "dd/MM/yyyy HH:mm"
        ''' <summary>A declaration id: year, office, type, number and check letter (16 characters).</summary>
        Public Const LNAIDDTREG As String = "^\d{5}[A-Z0-9]{4}\d{6}[A-Z]$"
        Public Const Openfd_Filter As String = "PDF (*.pdf)|*.pdf|Todos los archivos (*.*)|*.*"
        Public Const zipFiles As String = "ZIP (*.zip)|*.zip"
        Public Const SaveDTTitle As String = "Resultado de la LNA de {0}"
        Public Const SaveBLFile As String = "LNA_{0}.zip"
        Public Const ExportLNAsFileTitle As String = "LNAs"

        Public Const DT_01_LNA As String = "Presentación de LNA"
        Public Const LNADEF_1_PI As String = "Registre cada declaración con su anexo y, si hace falta, un archivo adicional."
        Public Const LNADEF_2_PI As String = "Las solicitudes registradas se envían a AFIP después de iniciar sesión."
        Public Const LNADEF_3_PI As String = "En la consulta, marque las solicitudes para enviarlas, borrarlas o descargar su resultado."
        Public Const CF_faqRecord_PI As String = "Doble clic en una solicitud con errores los muestra."

        Public Const EX_valIdDT As String = "El identificador de la declaración no es válido."
        Public Const EX_Lna_Obs As String = "Ingrese las observaciones."
        Public Const EX_Lna_No_Anexo As String = "Seleccione el archivo del anexo."
        Public Const EX_NO_DREP_SEL As String = "Marque al menos una solicitud."
        Public Const EX_RECHAZ_DREP As String = "Entre las solicitudes marcadas hay solicitudes rechazadas."
        Public Const INFO_NO_LNA_SEL_PRES As String = "Ninguna de las solicitudes marcadas se puede enviar."
        Public Const INFO_NO_LNA_SEL_AN As String = "Ninguna de las solicitudes marcadas se puede borrar."
        Public Const INFO_NO_LOGIN_AFIP As String = "No se inició sesión en AFIP: las solicitudes no se enviaron."
        Public Const INFO_SVLNA As String = "Las solicitudes se registraron."
        Public Const INFO_SND_AFIPLNA As String = "Las solicitudes se enviaron a AFIP."
        Public Const INFO_DEL_REG As String = "Las solicitudes se borraron."
        Public Const DoneZipFilesDel As String = "Los resultados se descargaron."

        Public Const QT_IDDT_OV_REGPRE As String = "La declaración ya está en la lista. ¿Reemplaza su solicitud?"
        Public Const QT_SND_AFIPLNA As String = "¿Confirma la presentación de las solicitudes de LNA?"
        Public Const QT_SND_AFIPLNA2 As String = "¿Las envía ahora a AFIP?"
        Public Const QT_DEL_REG As String = "¿Borra las solicitudes marcadas?"
        Public Const QT_DWNDRDREP As String = "¿Descarga el resultado de las solicitudes marcadas?"
    End Class

End Namespace
