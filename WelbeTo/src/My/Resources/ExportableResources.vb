Namespace My.Resources

    ''' <summary>
    ''' Texts and SQL (on the SIM tables, filled with String.Format: {0} the declaration unless told) of
    ''' the declaration reports (Exportable). A declaration's complementary data, documents, advantages
    ''' and self-assessment are the CPL, DVD, SRG and LQA rows of its ICPL, IDVD, IDDT and ILIQ keys; the
    ''' declaration's own rows (not an item's) carry the item number "0000".
    ''' </summary>
    <HideModuleName>
    Friend Module ExportableResources

        ' The six reports: the value each entry of the list carries, and its caption.
        Public Const Exp_I_DeclaracionV As String = "DECL"
        Public Const Exp_I_TODOS As String = "ITEMS"
        Public Const Exp_A_AUTOLIQ As String = "AUTOLIQ"
        Public Const Exp_I_ImpuestosVehiculos As String = "IMPVEH"
        Public Const Exp_A_RESUMEN_DECLARACION As String = "RESUMEN"
        Public Const Exp_I_Columnas As String = "COLUMNAS"
        Public Const Exp_I_Decl As String = "Declaración"
        Public Const Exp_I_Todo As String = "Ítems de la declaración"
        Public Const Exp_I_Autoliq As String = "Autoliquidación"
        Public Const Exp_I_ImporVehic As String = "Impuestos internos de vehículos"
        Public Const Exp_I_ResDDT As String = "Resumen de la declaración"
        Public Const Exp_I_Columnlist As String = "Declaración en columnas"

        ' Messages.
        Public Const Mg_Exp As String = "Elija el informe a exportar."
        Public Const Mg_Exp_Path As String = "Elija dónde guardar el informe."
        Public Const Mg_Exp_DDT As String = "La declaración seleccionada en el Kit no es la {0}."
        Public Const Mg_Exp_Finish As String = "El informe se exportó correctamente."
        Public Const Mg_Exp_A As String = "La declaración no tiene ítems de vehículos."

        ' Titles and sections: {0} the report, {1} the date; {0} the declaration.
        Public Const Exp_Titulo_Cont As String = "{0};{1}"
        Public Const Exp_Titulo_DDT As String = "Declaración;{0}"
        Public Const Exp_Fmt_1Col As String = "{0};{1};{2}"
        Public Const Exp_Lbl_Generales As String = "Datos generales"
        Public Const Exp_Lbl_Montos As String = "Montos"
        Public Const Exp_Lbl_InfoComplem As String = "Información complementaria"
        Public Const Exp_Lbl_DDT_Refs As String = "Documentos"
        Public Const Exp_Lbl_Cond_Ib As String = "Ingresos brutos"
        Public Const Exp_Lbl_Bultos As String = "Bultos"
        Public Const Exp_Lbl_Items As String = "Ítems"
        Public Const Exp_Lbl_ItemsRefs As String = "Documentos de los ítems"
        Public Const Exp_Lbl_ItemsCpl As String = "Información complementaria de los ítems"
        Public Const Exp_Lbl_ItemsVen As String = "Ventajas de los ítems"
        Public Const Exp_Lbl_ItemsDCN As String = "Declaraciones anteriores de los ítems"
        Public Const DDT_ImpExp As String = "{0} {1}"
        Public Const Exp_S_Cols As String = "Declaración en columnas;{0}"
        Public Const Exp_S_Cols_No As String = "Declaración;{0}"
        Public Const Exp_S_Ln_BasicDecl As String = "Datos básicos"
        Public Const Exp_S_Ln_DDT As String = "Carátula"
        Public Const Exp_S_Ln_Art As String = "Ítems"
        Public Const Exp_S_Ln_Sbt As String = "Subítems"
        Public Const Exp_S_Ln_Obs As String = "Observaciones"
        Public Const Exp_S_Ln_Srg As String = "Ventajas"
        Public Const Exp_S_Ln_Dcn As String = "Declaraciones anteriores"
        Public Const Exp_S_Ln_Cond As String = "Condiciones"
        Public Const Exp_S_Ln_Pagos As String = "Pagos"
        Public Const Exp_S_Ln_Adic As String = "Datos adicionales"
        Public Const Exp_S_Ln_Info As String = "Valores estimados: no reemplazan la liquidación de la Aduana."
        Public Const Exp_R_DIV As String = "Divisa"
        Public Const Exp_R_Fob As String = "FOB"
        Public Const Exp_R_Ajustes_Int As String = "Ajustes a incluir"
        Public Const Exp_R_Ajustes_Ded As String = "Ajustes a deducir"
        Public Const Exp_R_Brutos As String = "Kilos brutos"
        Public Const DDT_Netos As String = "Kilos netos"
        Public Const DDT_UC As String = "Unidades declaradas"
        Public Const Exp_R_DDT As String = "Declaración: "
        Public Const Exp_R_GLB As String = "Despachante: "
        Public Const Exp_R_GlbP As String = " - Importador/Exportador: "
        Public Const Exp_R_DestinoFinal As String = "Comprador/Vendedor: "
        Public Const Exp_R_Items As String = "Ítems: "
        Public Const Exp_G_Titulo As String = "Impuestos internos de vehículos;{0}"
        Public Const Exp_G_Div As String = "Cotización del dólar al {0};{1}"
        Public Const Exp_N_Item As String = "Ítem;"
        Public Const Exp_N_Sbt As String = "Subítem;"
        Public Const Exp_N_Pos As String = "Posición;"
        Public Const Exp_Lbl_VoFob As String = "FOB en divisa;"
        Public Const Exp_Lbl_UC As String = "FOB unitario;"
        Public Const Exp_Lbl_FobUnit As String = "FOB por unidad;"
        Public Const Exp_Lbl_ItemsAdd As String = "Ajuste a incluir unitario;"
        Public Const Exp_Lbl_ItemsDed As String = "Ajuste a deducir unitario;"
        Public Const Exp_Lbl_Flete As String = "Flete unitario;"
        Public Const Exp_Lbl_Seg As String = "Seguro unitario;"
        Public Const Exp_Lbl_Imp_V As String = "Valor imponible;"
        Public Const Exp_Lbl_DerStat As String = "Derechos;"
        Public Const Exp_Lbl_Other_E As String = "Tasa de estadística;"
        Public Const Exp_Lbl_DerServ As String = "Valor en aduana en divisa;"
        Public Const Exp_Lbl_VAdu8 As String = "Valor en aduana en pesos;"
        Public Const Exp_Lbl_PorcIVA As String = "Alícuota;"
        Public Const PR_L_4 As String = "%"
        Public Const Exp_Lbl_Iva176 As String = "Base del impuesto;"
        Public Const Exp_Lbl_Imp_I As String = "Impuesto interno unitario;"
        Public Const Exp_Lbl_Imp_Tot As String = "Impuesto interno;"
        ''' <summary>The currency of the rate the vehicle report converts with.</summary>
        Public Const Exp_Cot_USD As String = "DOL"
        ''' <summary>The guarantee reason of the 17.6 VAT, left blank in the self-assessment.</summary>
        Public Const Exp_IVA_17_6 As String = "IVA176"

        ' Separators and markers.
        Public Const DRF_Sep As String = ";"
        ''' <summary>Joins item numbers inside an IN ('…') list.</summary>
        Public Const DRF_Conc As String = "','"
        Public Const DRF_SbtSinSbt As String = "0000"
        Public Const DRF_SbtSinSbtA As String = "000A"
        ' Tariff position prefixes of the vehicles (chapter 87).
        Public Const DRF_Flt_Agr As String = "8701"
        Public Const DRF_Flt_Asc As String = "8702"
        Public Const DRF_Flt_Atv As String = "8703"
        Public Const DRF_Flt_Atvh As String = "8704"
        Public Const DRF_Flt_Atvm As String = "8705"
        Public Const DRF_Flt_Atvr As String = "8706"
        Public Const DRF_Flt_Atvs As String = "8711"
        Public Const DRF_Flt_Bic As String = "8712"
        Public Const DRF_Flt_DSH As String = "8716"
        Public Const DRF_Flt_Mdti As String = "8709"

        ' Rows of the declaration.
        Public Const SQL_GetDDT As String = "SELECT * FROM DDT WHERE IDDT = '{0}'"
        Public Const SQL_GetDDTB As String = "SELECT * FROM DDT WHERE IDDT = '{0}'"
        Public Const SQL_GetTPR As String = "SELECT * FROM TPR WHERE IDDT = '{0}'"
        Public Const SQL_GetCPL As String = "SELECT CPL.* FROM CPL INNER JOIN DDT ON CPL.ICPL = DDT.ICPL WHERE DDT.IDDT = '{0}' AND CPL.NART = '0000' ORDER BY CPL.CCPL"
        Public Const SQL_GetDVD As String = "SELECT DVD.* FROM DVD INNER JOIN DDT ON DVD.IDVD = DDT.IDVD WHERE DDT.IDDT = '{0}' AND DVD.NART = '0000' ORDER BY DVD.CDVDDOC"
        Public Const SQL_GetCIB As String = "SELECT * FROM CIB WHERE IDDT = '{0}'"
        Public Const SQL_GetDIB As String = "SELECT * FROM DIB WHERE IDDT = '{0}' ORDER BY CDIBJURIS"
        Public Const SQL_GetBUL As String = "SELECT * FROM BUL WHERE IDDT = '{0}' ORDER BY NBULLIG"
        Public Const SQL_GetART As String = "SELECT * FROM ART WHERE IDDT = '{0}' ORDER BY NART"
        Public Const SQL_GetSBT As String = "SELECT * FROM SBT WHERE IDDT = '{0}' ORDER BY NART, ISBT"
        ''' <summary>{1} the items, joined with DRF_Conc.</summary>
        Public Const SQL_GetCPL_In As String = "SELECT CPL.* FROM CPL INNER JOIN DDT ON CPL.ICPL = DDT.ICPL WHERE DDT.IDDT = '{0}' AND CPL.NART IN ('{1}') ORDER BY CPL.NART, CPL.CCPL"
        Public Const SQL_GetDVD_In As String = "SELECT DVD.* FROM DVD INNER JOIN DDT ON DVD.IDVD = DDT.IDVD WHERE DDT.IDDT = '{0}' AND DVD.NART IN ('{1}') ORDER BY DVD.NART, DVD.CDVDDOC"
        Public Const SQL_GetSrg_In As String = "SELECT SRG.* FROM SRG INNER JOIN ART ON SRG.ISRG = ART.ISRG AND SRG.NART = ART.NART WHERE ART.IDDT = '{0}' AND SRG.NART IN ('{1}') ORDER BY SRG.NART, SRG.CSRG"
        ''' <summary>{1} the items without their leading zeros, as DCN numbers them.</summary>
        Public Const SQL_GetDCN_In As String = "SELECT DCN.* FROM DCN INNER JOIN DDT ON DCN.IDCN = DDT.IDDT WHERE DDT.IDDT = '{0}' AND DCN.NDCNART IN ('{1}') ORDER BY DCN.NDCNART, DCN.NDCNORDEN"
        Public Const SQL_GetItemAutoliq As String = "SELECT LQA.* FROM LQA INNER JOIN DDT ON LQA.ILIQ = DDT.ILIQ WHERE DDT.IDDT = '{0}' AND LQA.NART IN ('{1}') ORDER BY LQA.NART, LQA.CLQATAX"
        ''' <summary>The header's amounts against the sums over its items and packages.</summary>
        Public Const SQL_GetRSM As String = "SELECT DDT.CDDTDEVFOB, DDT.MDDTFOB, (SELECT SUM(MARTFOB) FROM ART WHERE ART.IDDT = DDT.IDDT) AS MARTFOB, TPR.MTPRAJUINC, (SELECT SUM(MARTAJUINC) FROM ART WHERE ART.IDDT = DDT.IDDT) AS MARTAJUINC, TPR.MTPRAJUDED, (SELECT SUM(MARTAJUDED) FROM ART WHERE ART.IDDT = DDT.IDDT) AS MARTAJUDED, (SELECT SUM(QBULUMMBRT) FROM BUL WHERE BUL.IDDT = DDT.IDDT) AS QBULUMMBRT, (SELECT SUM(QARTKGRNET) FROM ART WHERE ART.IDDT = DDT.IDDT) AS QARTKGRNET, (SELECT SUM(QARTUNTDCL) FROM ART WHERE ART.IDDT = DDT.IDDT) AS QARTUNTDCL FROM DDT LEFT JOIN TPR ON TPR.IDDT = DDT.IDDT WHERE DDT.IDDT = '{0}'"
        ''' <summary>The items whose position is a vehicle's (chapter 87).</summary>
        Public Const SQL_GetTp As String = "SELECT * FROM ART WHERE IDDT = '{0}' AND IESPNCE LIKE '87%' ORDER BY NART"

        ' The declaration in columns: {0} today (ISO), {1} the declaration; the secuence is the Kit's
        ' number of the declaration (IDDTEXT), {2} in the queries that take it.
        Public Const SQL_Tk As String = "SELECT IDDTEXT FROM DDT WHERE IDDT = '{0}'"
        Public Const SQL_Tk_N As String = "SELECT IDDT, ISTA, CDDTBUR, CDDTAGR, NDDTIMMIOE, LDDTNOMIOE FROM DDT WHERE IDDT = '{1}'"
        Public Const SQL_Tk_Y As String = "SELECT IDDT, IDDTEXT, ISTA, CDDTBUR, CDDTAGR, NDDTIMMIOE, LDDTNOMIOE FROM DDT WHERE IDDT = '{1}' AND IDDTEXT = '{2}'"
        Public Const SQL_GetDDT_Col As String = "SELECT IDDT, CDDTPRD, CDDTDEVFOB, MDDTFOB, CDDTDEVFLE, MDDTFLE, CDDTDEVASS, MDDTASS, CDDTINCOTE, CDDTPAIDST, CDDTBURDST, LDDTNOMFOD FROM DDT WHERE IDDT = '{0}'"
        Public Const SQL_Tk_Art As String = "SELECT IDDTEXT FROM DDT WHERE IDDT = '{0}'"
        Public Const SQL_Gen_ArtCol As String = "SELECT NART, NARTEXT, IESPNCE, MARTFOB, QARTUNTDCL, QARTKGRNET, CARTPAYORI FROM ART WHERE IDDT = '{1}' ORDER BY NART"
        Public Const SQL_GetArt_Col As String = "SELECT ART.NART, ART.NARTEXT, ART.IESPNCE, ART.MARTFOB, ART.QARTUNTDCL, ART.QARTKGRNET, ART.CARTPAYORI FROM ART INNER JOIN DDT ON DDT.IDDT = ART.IDDT WHERE ART.IDDT = '{1}' AND DDT.IDDTEXT = '{2}' ORDER BY ART.NART"
        Public Const SQL_GetSbt_Col As String = "SELECT NART, ISBT, MSBTFOB, QSBTUNTDCL, MSBTUNITAR, CSBTSVL FROM SBT WHERE IDDT = '{1}' ORDER BY NART, ISBT"
        Public Const SQL_GetObs_Col As String = "SELECT IDDT, LDDTTXT FROM DDT WHERE IDDT = '{0}' AND LDDTTXT IS NOT NULL"
        Public Const SQL_GetSRG_Col As String = "SELECT SRG.NART, SRG.CSRG FROM SRG INNER JOIN ART ON SRG.ISRG = ART.ISRG AND SRG.NART = ART.NART WHERE ART.IDDT = '{0}' ORDER BY SRG.NART"
        Public Const SQL_GetDCN_Col As String = "SELECT NDCNART, IDCNAPU, NDCNARTAPU, NDCNSBTAPU, QDCNAPU FROM DCN WHERE IDCN = '{0}' ORDER BY NDCNART, NDCNORDEN"
        Public Const SQL_GetConds_Col As String = "SELECT CDDTINCOTE, CDDTFACPAG, CDDTDEVFOB, CDDTDEVFLE, CDDTDEVASS FROM DDT WHERE IDDT = '{1}'"
        Public Const SQL_GetPagos_Col As String = "SELECT CDDTFACPAG, CDDTPAGORE, CDDTBANINT FROM DDT WHERE IDDT = '{1}'"
        Public Const SQL_GetAdic_Col As String = "SELECT CPL.NART, CPL.CCPL, CPL.MCPL FROM CPL INNER JOIN DDT ON CPL.ICPL = DDT.ICPL WHERE DDT.IDDT = '{1}' ORDER BY CPL.NART, CPL.CCPL"

    End Module

End Namespace
