''' <summary>
''' The options kept in the program's registry branch (My.Resources.RegWelbeTo), as OptionsForm reads
''' and writes them. The names are those the rest of the program reads: the PDF folders and grouping
''' of PrinterToPDFService, and the PDF and backup switches that Main reads to start its timers.
''' </summary>
Public Class Registro

    Public Enum Ubicacion
        WelbeTo
    End Enum

    Public Shared ReadOnly ValueTRUE As String = Etiquetas.Etiqueta14
    Public Shared ReadOnly ValueFALSE As String = Etiquetas.Etiqueta2

    Public Class KeyName
        Public Const WELBETO_DIR_PROV As String = "ProvisorioOUT"
        Public Const WELBETO_DIR_OFIC As String = "OficializationOUT"
        Public Const PDFCUITIMPO As String = "CapturePDFGroupIMPO"
        Public Shared ReadOnly WELBETO_PDF_HAB As String = Etiquetas.WeekDays
        Public Const ANSWER_QUESTON As String = "AnswerQuestion"
        Public Shared ReadOnly WELBETO_TIMER_BACKUP_HAB As String = Etiquetas.Backup
        Public Const INTELSIM_TYPE_BACKUP As String = "TypeBackup"
        Public Const WELBETO_DAYS_BACKUP As String = "DaysBackup"
        Public Const WELBETO_TIME_BACKUP As String = "TimeBackup"
        Public Const WELBETO_DIR_BACKUPS As String = "DirBackups"
        Public Const WELBETO_ELIMINAR_OLDERS As String = "DeleteOlders"
        Public Const ELIMINAR_ARCHIVOS As String = "DeleteOldersDays"
        Public Const PREVALIDATION As String = "PreValidation"
        Public Const AUTO_LIQ As String = "AutoLiq"
        Public Const CUIT_IMPORTADOR_DEFAULT As String = "CuitImportadorDefault"
    End Class

    ''' <summary>
    ''' The value of key, or defaultValue when it is missing.
    ''' </summary>
    Public Shared Function ValueRegWelbeTo(ubicacion As Ubicacion, key As String, defaultValue As String) As String
        Return OpFunctions.GetKeyValue(OpFunctions.ActionType._Default, key, defaultValue)
    End Function

    Public Shared Sub SetValueRegWelbeTo(ubicacion As Ubicacion, key As String, value As String)
        OpFunctions.SetKeyValue(OpFunctions.ActionType._Default, key, value)
    End Sub

End Class

''' <summary>
''' The backup schedule's stored values and the options screen's messages.
''' </summary>
Public Module RegistroValores
    Public Const TYPE_BACKUP_DIARIO As String = "D"
    Public Const TYPE_BACKUP_SEMANAL As String = "S"
    Public Const TYPE_BACKUP_MENSUAL As String = "M"
    Public Const REGISTRY_DAYS_WEEK_BACKUP_SEPARATOR As String = "-"
    Public Const REGISTRY_DAYS_WEEK_BACKUP_DEFAULT As String = "1-2-3-4-5-"
    Public Const REGISTRY_DAYS_BACKUP_DEFAULT As String = "1"
    Public Const REGISTRY_TIME_BACKUP_DEFAULT As String = "00:00"
    Public Const BACKUP_ERROR_DAYS As String = "Seleccione al menos un día de la semana."
    Public Const BACKUP_ERROR_DELETE_EMPTY As String = "Ingrese los días de antigüedad de los archivos a eliminar."
    Public Const BACKUP_DIARIO_ERROR_DELETE_MIN As String = "Con backup diario se conservan al menos 3 días."
    Public Const BACKUP_SEMANAL_ERROR_DELETE_MIN As String = "Con backup semanal se conservan al menos 21 días."
    Public Const BACKUP_MENSUAL_ERROR_DELETE_MIN As String = "Con backup mensual se conservan al menos 90 días."
    Public Const REGISTRATION_LOCAL_DONE As String = "Las opciones se guardaron."
End Module
