''' <summary>
''' The messages of the checks made on the lines pasted from a spreadsheet (UpdateFromWorksheet).
''' {0} is the line's number unless said otherwise.
''' </summary>
Friend NotInheritable Class ERR

    Public NotInheritable Class BTC
        ' Shared by the tabs.
        Public Const AutoLiquidations_Line_Example As String = "los valores separados por tabulador, como en la planilla"
        Public Const AutoLiquidations_Line_NoArt As String = "Línea {0}: el ítem no existe en la declaración."
        Public Const PacsDeOrigen_NoAllow_Repeated_Art As String = "Línea {0}: el ítem ya está en otra línea."

        ' Self-assessment: item, tax, percentage, taxable base, liability, guarantee reason.
        Public Const AdvanceLiquidations_Line_Format As String = "Línea {0}: se esperan 6 columnas (ítem, concepto, porcentaje, base imponible, obligación, motivo), {1}."
        Public Const AutoLiquidations_Line_NoTax As String = "Línea {0}: el concepto no existe."
        Public Const AutoLiquidations_Line_NoPtr As String = "Línea {0}: la obligación no existe."
        Public Const AutoLiquidations_Line_NoMga As String = "Línea {0}: el motivo no existe."
        Public Const AdvanceLiquidations_Line_Client_Format As String = "Línea {0}: el porcentaje debe ser numérico."
        Public Const AutoLiquidations_Line_Field_Format As String = "Línea {0}: el porcentaje debe estar entre 0 y 100."
        Public Const AutoLiquidations_Line_PriceSale_Format As String = "Línea {0}: la base imponible debe ser numérica."
        Public Const AdvanceLiquidations_Line_PriceSale_Format As String = "Línea {0}: la base imponible admite hasta 13 enteros y 2 decimales, con coma."
        ''' <summary>{0} the item.</summary>
        Public Const Rotacion_Params_Limit As String = "Ítem {0}: la cantidad supera el límite de la unidad de medida."

        ' Origin PAC: item, liability, ZCP code, value.
        Public Const PacsDeOrigen_Line_Format As String = "Línea {0}: se esperan 4 columnas (ítem, obligación, código, valor), {1}."
        Public Const PacsDeOrigen_CZCP_Format As String = "Línea {0}: el código admite hasta 3 letras o números."
        Public Const PacsDeOrigen_IVOLADI_Numeric As String = "Línea {0}: el valor debe ser numérico."
        Public Const PacsDeOrigen_IVOLADI_Format As String = "Línea {0}: el valor admite hasta 13 enteros y 2 decimales, con coma."

        ' Cancellations: item, declaration, its item, its sub-item, tariff position, quantity
        ' [, production certificate, order number, weighting].
        Public Const Cancelations_Line_Format As String = "Línea {0}: se esperan de 6 a 9 columnas, {1}."
        Public Const Cancelations_Line_Example As String = "ítem, declaración, ítem y subítem cancelados, posición, cantidad [, certificado, orden, ponderación]"
        Public Const Cancelations_Line_CDET As String = "Línea {0}: la declaración cancelada debe ser numérica."
        Public Const Cancelations_Line_PTRORI_Empty As String = "Línea {0}: falta el ítem cancelado."
        Public Const Cancelations_Line_PTRORI_Format As String = "Línea {0}: el ítem cancelado debe ser un número de 1 a 9999."
        Public Const Cancelations_Line_PTRCAN_Empty As String = "Línea {0}: falta el subítem cancelado."
        Public Const Cancelations_Line_PTRCAN_Format As String = "Línea {0}: el subítem cancelado debe ser un número de hasta 4 cifras."
        ''' <summary>{1} the reason the position was refused.</summary>
        Public Const Cancelations_Line_NOART_Format As String = "Línea {0}: {1}"
        Public Const Cancelations_Line_Unidades_Empty As String = "Línea {0}: falta la cantidad."
        Public Const Cancelations_Line_Unidades_Format As String = "Línea {0}: la cantidad debe ser numérica."
        Public Const Cancelations_Line_Unidades_Format_PUNTO_COMA As String = "Línea {0}: la cantidad admite hasta 12 enteros y 6 decimales, con coma o con punto."
        Public Const Cancelations_Line_Unidades_EQ_0 As String = "Línea {0}: la cantidad debe ser mayor que cero."
        Public Const Cancelations_Line_Modelo_Limit As String = "Línea {0}: el certificado admite hasta 50 caracteres."
        Public Const Cancelations_Line_Corrmod_Format As String = "Línea {0}: el número de orden debe ser numérico."
        Public Const Cancelations_Line_Porcentaje_Format As String = "Línea {0}: la ponderación debe ser mayor que 0 y hasta 100."
        Public Const Cancelations_Line_Repeated As String = "Línea {0}: la cancelación ya está en otra línea."

        ' Invoices: one number a line.
        Public Const Facturas_Line_Format As String = "Línea {0}: el número de factura admite hasta 30 caracteres."
        Public Const Facturas_Exists As String = "Línea {0}: la factura ya está en otra línea."

        ' Stamps.
        Public Const Estampillas_No_Payments As String = "Ningún ítem de la declaración lleva estampillas."
        Public Const Estampillas_Question As String = "¿Continúa?"

        ' Complementary data: item, code, value.
        Public Const InfoCPL_Line_Format As String = "Línea {0}: se esperan 3 columnas (ítem, código, valor), {1}."
        Public Const InfoCPL_Line_Q_Sufijos_NE As String = "Línea {0}: el código no existe."
        Public Const InfoCPL_Line_SUF_No_Exist As String = "Línea {0}: el sufijo no existe."
        ''' <summary>{0} the value, {1} the line.</summary>
        Public Const InfoCPL_Line_SUF_No_Opcion_Exist As String = "Línea {1}: la opción {0} no existe para el sufijo."
        ''' <summary>{1} what the value must be.</summary>
        Public Const InfoCPL_Line_SUF_Format As String = "Línea {0}: formato inválido, {1}."
        ''' <summary>{1} the longest value allowed.</summary>
        Public Const InfoCPL_Line_SUF_Length As String = "Línea {0}: el valor admite hasta {1} caracteres."
        Public Const InfoCPL_Line_SUF_Format_DateSerial As String = "Línea {0}: la fecha debe estar entre 1800 y 3000."
        Public Const CSUFTYPName_Invalid_Info As String = "se espera un número de hasta 13 enteros y 2 decimales"
        Public Const CTTEL_Invalid_Info As String = "se esperan letras o números"
        Public Const CTELyCTANT1_Invalid_Info As String = "se espera una letra o un número"
        Public Const Fecha_Invalid_Info As String = "se espera una fecha dd/mm/aaaa"

        ' Documents: item, document, presence [, reference].
        Public Const InfoDVD_Line_Format As String = "Línea {0}: se esperan 3 o 4 columnas (ítem, documento, presentación, referencia), {1}."
        Public Const InfoDVD_Line_DOCNE As String = "Línea {0}: el documento no existe."
        Public Const InfoDVD_Line_CTIPO As String = "Línea {0}: la presentación debe ser S o N."
        Public Const InfoDVD_NCO_TOO_LONG As String = "Línea {0}: la referencia admite hasta 39 caracteres."
        Public Const InfoDVD_No_Validic As String = "la referencia admite letras, números, / y -"

        ' Adjustments: item, amount.
        Public Const Ajustes_Line_Format As String = "Línea {0}: se esperan 2 columnas (ítem, importe), {1}."
        Public Const Ajustes_Line_Cost_Format As String = "Línea {0}: el importe debe ser numérico."
        Public Const Ajustes_Line_Cost_NoCorrectFormat As String = "Línea {0}: el importe admite hasta 13 enteros y 2 decimales, con coma."
        Public Const Ajustes_Line_NonNegativeJust As String = "Línea {0}: el importe no puede ser negativo."
        Public Const Reglas_Ajustes_Cancelaciones As String = "Línea {0}: el importe a deducir supera el FOB del ítem más sus ajustes a incluir."

        ' Net weight: item, weight.
        Public Const PesoNeto_Line_Format As String = "Línea {0}: se esperan 2 columnas (ítem, peso neto), {1}."
        Public Const PesoNeto_Line_Example As String = "Línea {0}: el peso neto admite hasta 12 enteros y 2 decimales, con coma"
        Public Const PesoNeto_Line_NoNumeric As String = "Línea {0}: el peso neto debe ser numérico."
        Public Const PesoNeto_Line_NoNegativo As String = "Línea {0}: el peso neto debe ser mayor que cero."
        ''' <summary>{0} the item, {1} the line.</summary>
        Public Const PesoNeto_Line_NOART_REG As String = "Línea {1}: el ítem {0} se declara en kilogramos; su peso neto es su cantidad."
        ''' <summary>{0} the item.</summary>
        Public Const PesoNeto_Line_NOART_SBT As String = "Ítem {0}: tiene subítems, su peso neto se informa en ellos."
    End Class

End Class
