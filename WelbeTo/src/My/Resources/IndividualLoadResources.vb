Namespace My.Resources

    ''' <summary>
    ''' The texts, patterns and SQL (on the SIM tables, filled with String.Format) of the changes per item
    ''' of a declaration (IndividualLoad): the suffixes of its sub-items (SBT.CSBTSVL, "CC(value)-..."),
    ''' the net weight and the FOB prorated among the items chosen.
    ''' </summary>
    <HideModuleName>
    Friend Module IndividualLoadResources

        ' Items, sub-items and their suffixes.
        Public Const CGN_Str_DisplayMember As String = ComboItem.DisplayMember
        Public Const CGN_Str_ValueMember As String = ComboItem.ValueMember
        ''' <summary>An item in the combo: {0} its number (NARTEXT), {1} its tariff position.</summary>
        Public Const CGN_Str_MyComboBoxItemNART As String = "{0} - {1}"
        Public Const CGN_cns_QueryNroitemByDT_IndividualLoad As String = "SELECT * FROM [ART] WHERE [IDDT]='{0}' ORDER BY [NART]"
        ''' <summary>The sub-items of the item {1} of the declaration {0}.</summary>
        Public Const CGN_cns_QueryIsbtByArticulo_IndividualLoad As String = "SELECT * FROM [SBT] WHERE [IDDT]='{0}' AND [NART]='{1}' ORDER BY [ISBT]"
        ''' <summary>The sub-items of the item {1} shown under it in the tree: not the item's own row.</summary>
        Public Const CGN_cns_QueryIsbtByArticuloTree_IndividualLoad As String = "SELECT * FROM [SBT] WHERE [IDDT]='{0}' AND [NART]='{1}' AND [ISBT]<>'" & CGN_Str_NO_ISBT_IndividualLoad & "' ORDER BY [ISBT]"
        ''' <summary>The sub-item number of the row of an item that has no sub-items.</summary>
        Public Const CGN_Str_NO_ISBT_IndividualLoad As String = "0000"
        Public Const iss_sqlSBTsParaModificar As String = CGN_cns_QueryIsbtByArticulo_IndividualLoad

        ' The kinds of suffix, by their code: free text (group), a date, else a number.
        Public Const CGN_Str_SUFIX_String_IndividualLoad As String = "GR"
        Public Const CGN_Str_SUFIX_Date_IndividualLoad As String = "FE"
        Public Const iss_EtiqSufGrupo As String = CGN_Str_SUFIX_String_IndividualLoad
        Public Const iss_EtiqSufFaEn As String = CGN_Str_SUFIX_Date_IndividualLoad
        Public Const CGN_cns_CADENA_DetailAdd As String = "^.{1,20}$"
        Public Const CGN_cns_FECHAESPECIAL_IndividualLoad As String = "^\d{1,6}$"
        Public Const CGN_Str_MSGERR_STRING_IndividualLoad As String = "Indique un texto de hasta 20 caracteres."
        Public Const CGN_Str_MSGERR_DATE_IndividualLoad As String = "Indique la fecha con hasta 6 dígitos."
        Public Const CGN_Str_MSGERR_NUMBER_IndividualLoad As String = "Indique un número de hasta 2 dígitos."
        ''' <summary>A suffix as the sub-item holds it: {0} its code, {1} its value.</summary>
        Public Const iss_Mensaje_CantonVacio As String = "{0}({1})"
        Public Const iss_Mensaje_CantonVacio2 As String = "{0}({1})"
        ''' <summary>The sub-item {2} of the item {1} of the declaration {0} that holds the suffix {3}.</summary>
        Public Const iss_sqlPedirSBTCERTDespEspecifico As String = "SELECT * FROM [SBT] WHERE [IDDT]='{0}' AND [NART]='{1}' AND [ISBT]='{2}' AND [CSBTSVL] LIKE '%{3}%'"
        ''' <summary>The sub-items of the item {1} of the declaration {0} that hold the suffix {2}.</summary>
        Public Const iss_sqlPedirSBTsCERTDespParte As String = "SELECT * FROM [SBT] WHERE [IDDT]='{0}' AND [NART]='{1}' AND [CSBTSVL] LIKE '%{2}%'"
        ''' <summary>The suffixes {0} of the sub-item {3} of the item {2} of the declaration {1}.</summary>
        Public Const iss_sqlInsertMultipleSBTs_InsertValuesSBTs As String = "UPDATE [SBT] SET [CSBTSVL]='{0}' WHERE [IDDT]='{1}' AND [NART]='{2}' AND [ISBT]='{3}'"
        ''' <summary>The item {1} of the declaration {0} changed: marked to add again, as FastCharge marks it.</summary>
        Public Const iss_sqlInsertMultipleSBTs_DeleteDisp As String = "UPDATE [ART] SET [CARTETA]='A' WHERE [IDDT]='{0}' AND [NART]='{1}'"
        Public Const iss_Error_NoArtsSelected As String = "No hay ítems seleccionados."
        Public Const gssQst_WillModifyDB_Conf As String = "Se modificará la declaración. ¿Desea continuar?"
        Public Const iss_Error_SuccesfulSBTModify As String = "Sufijos actualizados."

        ' Net weight.
        Public Const iss_sqlCargarARTsCargaDeTrabajo As String = CGN_cns_QueryNroitemByDT_IndividualLoad
        ''' <summary>The cell of a unit an item does not have.</summary>
        Public Const gel_Label_None As String = ""
        Public Const iss_msgErrorProrratear As String = "Los ítems seleccionados no tienen unidad declarada: no se puede prorratear el peso."
        Public Const iss_msgErrorProrratear_NoEsTodo As String = "Algunos ítems seleccionados no tienen unidad declarada. ¿Desea continuar?"
        Public Const iss_msgErrorProrratear_Cantones_NoEsTodo As String = "Algunos ítems seleccionados no tienen unidad estadística. ¿Desea continuar?"
        Public Const iss_msgPromptProrratearPeso As String = "¿Desea prorratear el peso entre los ítems seleccionados?"

        ' FOB.
        Public Const SqlSelectArticulosByDDTIdWithFOBs As String = "SELECT * FROM [ART] WHERE [IDDT]='{0}' AND [MARTFOB] IS NOT NULL ORDER BY [NART]"
        Public Const SqlSelectDDTById As String = "SELECT * FROM [DDT] WHERE [IDDT]='{0}'"
        Public Const SqlSelectSBTByDDT As String = CGN_cns_QueryIsbtByArticulo_IndividualLoad
        ''' <summary>The FOB {2} of the item {1} of the declaration {0}.</summary>
        Public Const SqlUpdateMARTFOB As String = "UPDATE [ART] SET [MARTFOB]={2} WHERE [IDDT]='{0}' AND [NART]='{1}'"
        ''' <summary>The FOB {3} and unit FOB {4} of the sub-item {2} of the item {1} of the declaration {0}.</summary>
        Public Const SqlUpdateFobBySBT As String = "UPDATE [SBT] SET [MSBTFOB]={3}, [MSBTUNITAR]={4} WHERE [IDDT]='{0}' AND [NART]='{1}' AND [ISBT]='{2}'"
        ''' <summary>The FOB {1} of the declaration {0}.</summary>
        Public Const SqlUpdateMDDTFOB As String = "UPDATE [DDT] SET [MDDTFOB]={1} WHERE [IDDT]='{0}'"
        Public Const Msg3110 As String = "No hay ítems seleccionados."
        Public Const Msg3111 As String = "¿Desea prorratear el monto FOB entre los ítems seleccionados?"
        Public Const Msg3112 As String = "¿Desea actualizar el monto FOB de los ítems?"
        Public Const Msg3113 As String = "Monto FOB actualizado."
        Public Const Msg3125 As String = "El monto a deducir es mayor que el FOB de la declaración."
        Public Const Msg3029 As String = "El prorrateo deja un ítem con FOB negativo."
        Public Const Msg3127_2 As String = "El prorrateo deja un subítem con FOB negativo."

    End Module

End Namespace
