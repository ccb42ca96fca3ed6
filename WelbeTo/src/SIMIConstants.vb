''' <summary>
''' Texts, formats and states of the SIMI screens (MOASIMIs, MOASIMIsIntervenciones) and of
''' SIMIService's usage record.
''' </summary>
Public Module SIMIConstants

    ' Formats
    Public Const DEFAULT_DATE_SHORT_FORMAT As String = "dd/MM/yyyy"
    Public Const DEFAULT_DATE_TIME_FORMAT As String = "dd/MM/yyyy HH:mm:ss"
    Public Const FORMATO_FECHA As String = "dd/MM/yyyy"
    Public Const FORMATO_FECHA_HORA As String = "dd/MM/yyyy HH:mm"
    ''' <summary>A declaration id: year, office, type, number and check letter (16 characters).</summary>
    Public Const REGEXP_IDDT As String = "^\d{5}[A-Z0-9]{4}\d{6}[A-Z]$"
    Public Const STR_RS_XXXX_XX_XX_XX_XX_XX_XX_XX As String = "{0} - {1}"
    Public Const STR_Pipe As String = "|"
    Public Const INDEFINIDO As String = "Indefinido"

    ' States: a SIMI in these states has no deadlines to watch and takes no LNA.
    Public Const ESTADO_SIMI_01 As String = "ANULADA"
    Public Const ESTADO_SIMI_02 As String = "CANCELADA"
    Public Const STR_PENDIENTE_DE_LNA As String = "PENDIENTE"
    Public Const STR_CONCEDIDO As String = "CONCEDIDO"
    Public Const ITEM_ESTADO_INTEVENCION_ALTA As String = "A"
    Public Const ITEM_ESTADO_INTEVENCION_BAJA As String = "B"

    ' Interventions
    Public Const STR_INTERVENCIONES_01 As String = "AFIP"
    Public Const STR_INTERVENCIONES_02 As String = "SECRETARIA DE COMERCIO"
    Public Const STR_INTERVENCIONES_03 As String = "SENASA"
    Public Const STR_INTERVENCIONES_04 As String = "ANMAT"
    Public Const STR_INTERVENCIONES_05 As String = "INAL"
    Public Const STR_INTERVENCIONES_06 As String = "INTI"
    Public Const STR_INTERVENCIONES_07 As String = "ANMAC"
    Public Const STR_INTERVENCIONES_08 As String = "SEDRONAR"

    ' Messages
    Public Const STR_DATE_DIFF As String = "Sin identificadores, el rango de fechas no puede superar los 92 días."
    Public Const STR_INVALID_IDDT As String = "El identificador {0} no es válido."
    Public Const STR_ALERT_ONLY_ONE_SELECTED As String = "Marque una sola SIMI."
    Public Const STR_ALERT_WRONG_STATE As String = "La SIMI marcada no admite la presentación de una LNA en su estado."
    Public Const STR_ALERT_IDDT_PRESENTADA As String = "La SIMI marcada ya tiene una LNA presentada."
    Public Const STR_ALERT_LNA_CONCEDIDA As String = "La SIMI marcada ya tiene la LNA concedida."

    ' Alerts (the information dialog)
    Public Const STR_X_SUGERENCIAS_DE_USUARIO As String = "Sugerencias de usuario"
    Public Const STR_LOCALIZACION_DE_LAS_ADVERTENCIAS As String = "Localización de las advertencias:"
    Public Const STR_ALERTA_PROXIMIDAD_DE_VENCIMIENTOS_CAMBIA As String = "- Vencimientos LNA, LA y DJCP anteriores al de la SIMI: en naranja; a 15 días o menos: días en rojo."
    Public Const STR_VENCIMIENTOS_DE_INTERES_PARA_EL_USUARIO As String = "- Fecha M.L.C.: en verde si vence dentro de 30 días, en naranja dentro de 60."
    Public Const STR_SALDO_IIBB_LIMITE_IMPORTACION As String = "- Los valores vienen de la consulta a la Aduana, a la fecha de la última actualización."

    ' CSV export
    Public Const STR_SIMI_CON_INTERVENCIONES As String = "SIMIs_con_intervenciones"
    Public Const STR_FECHA_HORA_DE_EXPORTACION As String = "Fecha y hora de exportación: {0}"
    Public Const STR_CRITERIOS_DE_BUSQUEDA As String = "Criterios de búsqueda"
    Public Const STR_IDDT_0 As String = "Identificadores: {0}"
    Public Const STR_FECHA_DESDE_0 As String = "Fecha desde: {0}"
    Public Const STR_FECHA_HASTA_0 As String = "Fecha hasta: {0}"
    Public Const STR_IMPORTADOR_OPCIONAL_0 As String = "Importador (opcional): {0}"
    Public Const STR_ADUANA_DE_RADICACION_0 As String = "Aduana de radicación: {0}"
    Public Const STR_ESTADO_0 As String = "Estado: {0}"
    Public Const STR_INTERVENCION_ACTUAL_0 As String = "Intervención actual: {0}"

    ' Usage record of SIMIService.ConsSIMIS: the kind of search.
    Public Const __DejarDeclaracionesSegunElTipo As String = "Por identificadores"
    Public Const __TraerConFiltrosIngresados As String = "Por filtros"

End Module
