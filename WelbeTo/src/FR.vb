''' <summary>
''' The separators, patterns, codes and SQL (on the SIM tables, filled with String.Format) of the
''' changes pasted from a spreadsheet (UpdateFromWorksheet). {0} of the SQL is always the declaration
''' (IDDT). Self-assessments are the LQA rows of the declaration (ILIQ), complementary data and origin
''' PACs its CPL rows, documents its DVD rows, cancellations its DCN rows and invoices its FAC rows;
''' a changed item is marked to add again (CARTETA 'A'). Amounts come with a decimal comma.
''' </summary>
Friend NotInheritable Class FR

    Public Const Tab As String = vbTab
    Public Const Punto As String = "."
    Public Const Coma As String = ","
    ''' <summary>Joins codes inside the quotes of an IN ('{n}').</summary>
    Public Const Quote_Separator As String = "','"
    ''' <summary>What stands for no guarantee reason in UpdateBlanket.</summary>
    Public Const NullValue As String = "NULL"
    Public Const DECIMALS_ZEROS As String = ",000000"
    Public Const NARTEXTFMT As String = "{0}{1}"

    ' Kinds of value of a ZCP code or suffix (CZCPTYP, CSUFTYP), as FastCharge names them.
    Public Const CSUFTYPName As String = "N"
    Public Const NumeroServicio As String = "A"
    Public Const CTEL As String = "P"
    Public Const FechaInvoice As String = "F"
    Public Const CTFT As String = "L"

    ''' <summary>A document presented with its reference (the fourth column).</summary>
    Public Const REG As String = "S"
    ''' <summary>Kind of a complementary data row (CPL.ICPLDIF): a ZCP code or a suffix.</summary>
    Public Const BB As String = "BB"
    Public Const SERVICE As String = "SUF"

    ' Origin countries (CARTPAYORI) whose items take no stamps.
    Public Const GCPAY As String = "GC"
    Public Const GCPAY_EST_TO_RELEASE As String = "GCE"
    Public Const GCPAY_EST_TO_RELEASE_BB_CPL As String = "GCB"

    ''' <summary>The sub-item given when a cancellation cancels no sub-item.</summary>
    Public Const UpdateCancelationsPTRSINCANCELAR As String = "0000"

    Public Const CDET As String = "^\d{1,16}$"
    Public Const CCMO As String = "^\d{1,9}$"
    Public Const Cancelations_Line_unidadesRegex As String = "^\d{1,12}(,\d{1,6})?$"
    Public Const Cancelations_Line_unidadesRegexLast As String = "^\d{1,12}(\.\d{1,6})?$"
    Public Const LineAutoLiquidationPriceSaleRegex As String = "^\d{1,13}(,\d{1,2})?$"
    Public Const REGEX_AJU As String = "^\d{1,13}(,\d{1,2})?$"
    Public Const REGEX_PESONETO As String = "^\d{1,12}(,\d{1,2})?$"
    Public Const REGEX_TYPENAME As String = "^\d{1,13}(,\d{1,2})?$"
    Public Const REGEX_CTTEL As String = "^[A-Za-z0-9ÁÉÍÓÚÑáéíóúñ .,/-]+$"
    Public Const REGEX_CTELYCTANT1 As String = "^[A-Za-z0-9]$"
    Public Const REGEX_FECHA As String = "^\d{1,2}/\d{1,2}/\d{4}$"
    Public Const REGEX_NCO As String = "^[A-Za-z0-9/-]+$"

    Public NotInheritable Class RegFracciones
        ''' <summary>The ZCP code of an origin PAC.</summary>
        Public Const PacOrigen_NART_1 As String = "^[A-Za-z0-9]{1,3}$"
        ''' <summary>Its value.</summary>
        Public Const PacOrigen_NART_2 As String = "^\d{1,13}(,\d{1,2})?$"
    End Class

    ' The day asked for when the stamps are read (InputBoxForm: title, field, pattern, error).
    Public Const DiaAplicado As String = "Estampillas"
    Public Const DiaAplicadoMax31 As String = "Día aplicado (vacío si no corresponde)"
    Public Const DiaAplicadoTitle As String = "^([1-9]|[12]\d|3[01])?$"
    Public Const NewFromCancs_Params As String = "Indique un día del 1 al 31."
    ''' <summary>{0} the item, {1} its quantity, {2} the quantity rounded.</summary>
    Public Const InfoAhorroMessage As String = "Ítem {0}: la cantidad {1} se redondea a {2}."
    ''' <summary>A pasted CPL line: {0} the item, {1} and {2} tabs, {3} the stamps.</summary>
    Public Const UpdateAhorroQuery As String = "{0}{1}EST{2}{3}"
    ''' <summary>A pasted CPL line: {0} the item, {1} and {2} tabs, {3} the day applied.</summary>
    Public Const UpdateDiaQuery As String = "{0}{1}DIA{2}{3}"

    Public Const QArts As String = "SELECT * FROM [ART] WHERE [IDDT]='{0}' ORDER BY [NARTEXT]"
    Public Const QPaysEstamp As String = "SELECT * FROM [ART] WHERE [IDDT]='{0}' AND [CARTPAYORI] IS NOT NULL ORDER BY [NARTEXT]"
    Public Const QSBTs As String = "SELECT * FROM [SBT] WHERE [IDDT]='{0}'"
    Public Const QUpdateSBTS As String = "SELECT * FROM [SBT] WHERE [IDDT]='{0}' ORDER BY [NART], [ISBT]"
    ''' <summary>{0} the operation date (ISO form).</summary>
    Public Const QTAX As String = "SELECT * FROM [TAX] WHERE ([DTAXEFF] IS NULL OR [DTAXEFF]<='{0}') AND ([DTAXFIN] IS NULL OR [DTAXFIN]>='{0}') ORDER BY [CTAX]"
    Public Const QMGA As String = "SELECT * FROM [MGA] WHERE ([DMGAEFF] IS NULL OR [DMGAEFF]<='{0}') AND ([DMGAFIN] IS NULL OR [DMGAFIN]>='{0}') ORDER BY [CMGA]"
    Public Const QZCPs As String = "SELECT * FROM [ZCP] WHERE ([DZCPINI] IS NULL OR [DZCPINI]<='{0}') AND ([DZCPFIN] IS NULL OR [DZCPFIN]>='{0}') ORDER BY [CZCP]"
    Public Const QDOCs As String = "SELECT * FROM [DOC] WHERE ([DDOCINI] IS NULL OR [DDOCINI]<='{0}') AND ([DDOCFIN] IS NULL OR [DDOCFIN]>='{0}') ORDER BY [CDOC]"
    Public Const QPTR As String = "SELECT * FROM [PTR] ORDER BY [CPTRNAT]"
    Public Const QPTRPACOrigen As String = "SELECT * FROM [PTR] WHERE [CTPT]='PAC' ORDER BY [CPTRNAT]"

    ''' <summary>{1} the items (NART) joined by Quote_Separator.</summary>
    Public Const UpdateBlanketARTMCA As String = "UPDATE [ART] SET [CARTETA]='A' WHERE [IDDT]='{0}' AND [NART] IN ('{1}')"
    Public Const UpdatePreviewBlanketARTMCA As String = "DELETE FROM [LQA] WHERE [ILIQ]='{0}' AND [NART] IN ('{1}')"
    ''' <summary>{1} item, {2} tax, {3} liability, {4} guarantee reason or NullValue, {5} amount,
    ''' {6} taxable base, {7} percentage, {8} adjustment, {9} the line's checksum.</summary>
    Public Const UpdateBlanket As String = "INSERT INTO [LQA] ([ILIQ], [NART], [CLQATAX], [CLQATYP], [CLQAMOTGAR], [MLQA], [MLQABAS], [QLQACOEFIC], [MLQABOC], [CLQA_]) VALUES ('{0}', '{1}', '{2}', '{3}', NULLIF('{4}', 'NULL'), CAST(REPLACE('{5}', ',', '.') AS DECIMAL(18,6)), CAST(REPLACE('{6}', ',', '.') AS DECIMAL(18,6)), CAST(REPLACE('{7}', ',', '.') AS DECIMAL(18,6)), CAST(REPLACE('{8}', ',', '.') AS DECIMAL(18,6)), '{9}')"

    ''' <summary>{1} the items (NARTEXT) joined by Quote_Separator.</summary>
    Public Const UpdatePacOrigenARTMCA As String = "UPDATE [ART] SET [CARTETA]='A' WHERE [IDDT]='{0}' AND [NARTEXT] IN ('{1}')"
    ''' <summary>{1} item, {2} liability (PTR), {3} ZCP code, {4} its value.</summary>
    Public Const UpdatePacOrigen As String = "INSERT INTO [CPL] ([ICPL], [NART], [ICPLDIF], [CCPL], [MCPL]) VALUES ('{0}', '{1}', '{2}', '{3}', '{4}')"

    Public Const UpdateCancelationsARTMCA As String = "UPDATE [ART] SET [CARTETA]='A' WHERE [IDDT]='{0}' AND [NART] IN ('{1}')"
    ''' <summary>{1} item, {2} cancelled declaration, {3} its item, {4} its sub-item, {5} tariff
    ''' position, {6} quantity, @CDCNEXPEDT production certificate, {7} order number, {8} weighting.</summary>
    Public Const UpdateCancelations As String = "INSERT INTO [DCN] ([IDCN], [NDCNART], [IDCNAPU], [NDCNARTAPU], [NDCNSBTAPU], [CDCNNCM], [QDCNAPU], [CDCNEXPEDT], [NDCNORDEN], [CDCNFACPON]) VALUES ('{0}', NULLIF('{1}', ''), '{2}', NULLIF('{3}', ''), NULLIF('{4}', ''), '{5}', CAST(REPLACE('{6}', ',', '.') AS DECIMAL(18,6)), @CDCNEXPEDT, NULLIF('{7}', ''), '{8}')"

    Public Const FacturasDelete As String = "DELETE FROM [FAC] WHERE [IDDT]='{0}'"
    Public Const FacturasDeleteMCA As String = "UPDATE [DDT] SET [CDDTETA]='A' WHERE [IDDT]='{0}'"
    ''' <summary>@NFAC the invoice number.</summary>
    Public Const FacturasIns As String = "INSERT INTO [FAC] ([IDDT], [NFAC]) VALUES ('{0}', @NFAC)"

    ''' <summary>{1} item, {2} the codes joined by Quote_Separator.</summary>
    Public Const UpdateInfoCPLConsARTMCA As String = "DELETE FROM [CPL] WHERE [ICPL]='{0}' AND [NART]='{1}' AND [CCPL] IN ('{2}')"
    Public Const UpdateInfoCPLARTMCA As String = "UPDATE [ART] SET [CARTETA]='A' WHERE [IDDT]='{0}' AND [NART] IN ('{1}')"
    ''' <summary>{1} item, {2} code, {3} its kind (BB or SERVICE), @MCPL value.</summary>
    Public Const UpdateInfoCPL As String = "INSERT INTO [CPL] ([ICPL], [NART], [ICPLDIF], [CCPL], [MCPL]) VALUES ('{0}', '{1}', '{3}', '{2}', @MCPL)"

    Public Const UpdateInfoDVDCONSARTMCA As String = "DELETE FROM [DVD] WHERE [IDVD]='{0}' AND [NART]='{1}' AND [CDVDDOC] IN ('{2}')"
    Public Const UpdateInfoDVDARTMCA As String = "UPDATE [ART] SET [CARTETA]='A' WHERE [IDDT]='{0}' AND [NART] IN ('{1}')"
    ''' <summary>{1} item, {2} document, {3} presence, {4} reference.</summary>
    Public Const UpdateInfoDoc As String = "INSERT INTO [DVD] ([IDVD], [NART], [CDVDDOC], [CDVDPRSDOC], [LDVDREFDOC]) VALUES ('{0}', '{1}', '{2}', '{3}', '{4}')"

    ''' <summary>{1} item, {2} amount.</summary>
    Public Const UpdateAjustesIncluir As String = "UPDATE [ART] SET [MARTAJUINC]=CAST(REPLACE('{2}', ',', '.') AS DECIMAL(18,6)), [CARTETA]='A' WHERE [IDDT]='{0}' AND [NART]='{1}'"
    Public Const UpdateAjustesCancelar As String = "UPDATE [ART] SET [MARTAJUDED]=CAST(REPLACE('{2}', ',', '.') AS DECIMAL(18,6)), [CARTETA]='A' WHERE [IDDT]='{0}' AND [NART]='{1}'"

    ''' <summary>{1} item, {2} net weight (decimal comma).</summary>
    Public Const UpdatePesoNeto As String = "UPDATE [ART] SET [QARTKGRNET]=CAST(REPLACE('{2}', ',', '.') AS DECIMAL(18,6)), [CARTETA]='A' WHERE [IDDT]='{0}' AND [NART]='{1}'"
    ''' <summary>An item counted in kilograms: {2} the weight (decimal point) is also its statistical quantity.</summary>
    Public Const UpdatePesoNetoSBTs As String = "UPDATE [ART] SET [QARTKGRNET]={2}, [QARTUNTEST]={2}, [CARTETA]='A' WHERE [IDDT]='{0}' AND [NART]='{1}'"

End Class
