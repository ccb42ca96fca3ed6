''' <summary>
''' The messages of the value sheets' totals check, sending and list (ValueSheet.Send reads them as
''' Resources.*); the {n} receive the totals as the check formats them.
''' </summary>
Partial Friend Class Resources
    Public Const SEP_COMA As String = ","
    Public Const ITEM_ERROR_TOTAL_DE_AJUSTE_NO_DEDUCIO_DE_LA_CONDICION_DE_VTA_SEA As String = "El total de ajustes a incluir ({0}) no es el deducido de la condición de venta."
    Public Const ITEM_ERROR_TOTAL_DE_CONCEPTOS_13a_ES_MENOR_AL_MONTOA_DEVENGAR_HAY_Q_CALCULAR_DIFERENCIA_EN_CU_DEBE As String = "Los conceptos 13a ({0}) y 13e ({1}) no suman el monto a devengar 13a ({2}); diferencia {3}."
    Public Const ITEM_ERROR_TOTAL_DE_CONCEPTOS_QUE_DESAGRUPARON_13a_SI_19b_SI_13eS_FLETE_Sq_19bd_NO_TOTALIZA_MONTO_A_DEVENGAR As String = "Los conceptos 13a ({0}), 19b ({1}) y 19bd ({2}) no totalizan el monto a devengar 13a ({3}) más ajustes ({4}); diferencia {5}."
    Public Const ITEM_ERROR_TOTAL_DE_CONCEPTOS_13a_ES_DISTINTO_TOTAL_A_DEVENGAR_13a As String = "El total de conceptos 13a ({0}) es distinto del total a devengar 13a ({1}); diferencia {2}."
    Public Const ITEM_ERROR_TOTAL_DE_CONCEPTOS_QUE_DESAGRUPARON_13a_ES_IGUAL_A_TOTAL_A_DEVENGAR As String = "El total de conceptos que desagrupan 13a ({0}) no es igual al total de ajustes a incluir."
    Public Const ITEM_ERROR_TOTAL_DE_CONCEPTOS_19d_ES_DISTINTO_TOTAL_A_DEVENGAR_19a As String = "El total de conceptos 19d ({0}) es distinto del total a devengar 19a ({1}); diferencia {2}."
    Public Const ITEM_ERROR_TOTAL_DE_CONCEPTOS_19c_ES_DISTINTO_TOTAL_A_DEVENGAR_19c As String = "El total de conceptos 19c ({0}) es distinto del total a devengar 19c ({1}); diferencia {2}."
    Public Const POR_LO_MENOS_DEBE_HABER_UN_AJUSTE_A_FACTUAR As String = "Cada hoja debe tener al menos un concepto."
    Public Const LA_FDV_NO_ES_VALIDA_PARA_SER_TRANSMITIDA_ENCONTRARE_CONCEPTOS_19b_C_QUANTITY_IGUAL_A_0_Y_SEGUNDA_VARIABLE_G_DISTINTO_DE_VACIO As String = "La hoja de valor no es válida para transmitir."
    Public Const DEBE_HABER_AL_MENOS_UNA_HOJA_DEL_FACTURA_DE_APS_SELECCIONADAS_PARA_TRANSMITIR As String = "Seleccione al menos una hoja de valor para transmitir."
    Public Const DEBE_HABER_AL_MENOS_UNA_HOJA_DEL_FACTURA_DE_APS_SELECCIONADAS_PARA_CARGAR_ID As String = "Seleccione una sola hoja de valor para cargar."
    Public Const DEBE_HABER_AL_MENOS_UNA_HOJA_DEL_GASTOS_DIRECTOS_SELECCIONADAS_PARA_CARGAR_ID As String = "La hoja de valor seleccionada no puede cargarse."
    Public Const DESEA_CONTINUAR_CON_LA_TRANSMISION_DE_LAS_X_FACTURAS_SELECCIONADAS_EN_EL_AFIP As String = "¿Desea transmitir a AFIP las hojas de valor seleccionadas?"
    Public Const NECESITAS_UN_USUARIO_SISTEMA_PARA_PODER_REALIZAR_LA_CONSULTA As String = "Necesita un usuario del sistema para realizar la operación."
    Public Const EL_PROCESO_DE_TRANSMISION_HA_FINALIZADO_ENCONTRARA_LA_PRE_FACTURA_EN_EL_MODULO_DE_SEGUIMIENTO As String = "La transmisión ha finalizado."
End Class
