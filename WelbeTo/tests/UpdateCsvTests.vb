Imports DraftReader
Imports WelbeTo
Imports R = WelbeTo.CallalinResources

''' <summary>
''' The changes pasted from a spreadsheet (UpdateCsv) as Main's btnPlanilla opens it for a
''' declaration: each tab's lines are processed against the SIM tables and applied to them; the Kit
''' is absent.
''' </summary>
<Collection("Screens")>
Public Class UpdateCsvTests
    Implements IDisposable

    Private Const Iddt As String = "24U14UC14000778B"
    Private ReadOnly screen As UpdateCsv

    Public Sub New()
        Prepare("{""PosicionesEstampillas"": [{""Posicion"": ""8471.30.12.000"", ""Digito"": ""B"", ""Rubro"": ""01""}, {""Posicion"": ""0101.21.00.000"", ""Digito"": ""X"", ""Rubro"": ""03""}], " &
                """Sufijos"": [{""CSUF"": ""FV"", ""CSUFTYP"": ""F"", ""CSUFREGEX"": ""dd/MM/yyyy""}, {""CSUF"": ""MA"", ""CSUFTYP"": ""A"", ""CSUFREGEX"": "".+""}]}")
        Sim(Clean().Concat({"DELETE FROM PRM WHERE CPRMPARAM = 'FecUltCx'", "INSERT INTO PRM (CPRMPARAM, CPRMVAL) VALUES ('FecUltCx', '15/03/2024')",
            "INSERT INTO ART (IDDT, NART, NARTEXT, IESPNCE, CARTPAYORI, MARTFOB, MARTAJUINC, CARTUNTDCL, QARTUNTDCL, CARTUNTEST) VALUES ('" & Iddt & "', '1', '0001', '8471.30.12.000B', 'CN', 100, 0, '07', 2.6, '07'), ('" & Iddt & "', '2', '0002', NULL, NULL, 50, 0, '07', 1, '01')",
            "INSERT INTO TAX (CTAX) VALUES ('U14')", "INSERT INTO MGA (CMGA) VALUES ('U14M')", "INSERT INTO ZCP (CZCP, LZCPDESC, CZCPTYP) VALUES ('U14', 'MARCA', 'A')",
            "INSERT INTO PTR (CTPT, APTR, CPTRNAT, LPTRNAT) VALUES ('LIQ', 1, 'U14L', 'OBLIGACION'), ('PAC', 1, 'U14P', 'PAC')",
            "INSERT INTO PTR (CTPT, APTR, CPTRNAT, LPTRNAT) SELECT 'ESN', 3, 'U14Z', 'ZF' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM PTR WHERE CTPT = 'ESN' AND APTR = 3)",
            "INSERT INTO STA (ISTA, CSTASUSPEN, DSTAEFF, DSTAFIN) SELECT 'UC14', CPTRNAT, '2000-01-01', '2100-01-01' FROM PTR WHERE CTPT = 'ESN' AND APTR = 3"}).ToArray())
        screen = New UpdateCsv(Iddt)
        Driving(Sub() screen.Show())
    End Sub

    Private Shared Function Clean() As String()
        Return {"DELETE FROM ART WHERE IDDT = '" & Iddt & "'", "DELETE FROM LQA WHERE ILIQ = '" & Iddt & "'", "DELETE FROM CPL WHERE ICPL = '" & Iddt & "'",
            "DELETE FROM DCN WHERE IDCN = '" & Iddt & "'", "DELETE FROM FAC WHERE IDDT = '" & Iddt & "'", "DELETE FROM TAX WHERE CTAX = 'U14'", "DELETE FROM MGA WHERE CMGA = 'U14M'",
            "DELETE FROM ZCP WHERE CZCP = 'U14'", "DELETE FROM PTR WHERE CPTRNAT LIKE 'U14%'", "DELETE FROM STA WHERE ISTA = 'UC14'"}
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        screen.Dispose()
        Sim(Clean())
    End Sub

    ''' <summary>Pastes the lines in their tab, presses Procesar and then Aplicar; returns the messages shown.</summary>
    Private Function Apply(text As TextBox, lines As String, procesar As Button, aplicar As Button) As List(Of String)
        screen.tpCancelaciones.SelectedTab = screen.tpCancelaciones.TabPages.Cast(Of TabPage)().First(Function(p) p.Contains(text))
        text.Text = lines
        Dim texts = Driving(Sub() procesar.PerformClick())
        texts.AddRange(Driving(Sub() aplicar.PerformClick()))
        Return texts
    End Function

    Private Shared Function Rows(sql As String) As String()
        Return New Database(Connection, Nothing).QueryDB(Of String)(sql).ToArray()
    End Function

    Private Shared Function Marked() As String()
        Return Rows("SELECT NART FROM ART WHERE IDDT = '" & Iddt & "' AND CARTETA = 'A' ORDER BY NART")
    End Function

    <Fact>
    Public Sub SelfAssessmentIsWrittenAsLiquidationRows()
        Assert.Equal({R.MsgDocApplyConfirm, R.MsgDocApplyOK}, Apply(screen.txtAutoLiq, $"1{vbTab}U14{vbTab}21{vbTab}1000{vbTab}U14L{vbTab}U14M{vbCrLf}2 U14 10 50 U14L ", screen.btnProcesarAuto, screen.btnAplicarAuto))
        Assert.Equal({"1 U14 U14L U14M 210.000000 1000.000000 21.000000", "2 U14 U14L 5.000000 50.000000 10.000000"},
                     Rows("SELECT CONCAT_WS(' ', NART, CLQATAX, CLQATYP, CLQAMOTGAR, MLQA, MLQABAS, QLQACOEFIC) FROM LQA WHERE ILIQ = '" & Iddt & "' ORDER BY NART"))
        Assert.Equal({"1", "2"}, Marked())
        Assert.Equal(0, screen.lvAutoliq.Items.Count)
    End Sub

    <Fact>
    Public Sub OriginPacAndComplementaryDataAreWrittenAsCplRows()
        Assert.Equal({R.MsgDocApplyConfirm, R.MsgDocApplyOK}, Apply(screen.txtPac, $"1{vbTab}U14P{vbTab}ab1{vbTab}12,5", screen.btnProcesarPac, screen.btnAplicarPac))
        Assert.Equal({R.MsgDocApplyConfirm, R.MsgDocApplyOK}, Apply(screen.txtCPL, $"2{vbTab}U14{vbTab}acme{vbCrLf}2{vbTab}MA{vbTab}d'angelo", screen.btnProcesarCPL, screen.btnAplicarCPL))
        Assert.Equal({"1 U14P AB1 12,5", "2 BB U14 ACME", "2 SUF MA D'ANGELO"}, Rows("SELECT CONCAT_WS(' ', NART, ICPLDIF, CCPL, MCPL) FROM CPL WHERE ICPL = '" & Iddt & "' ORDER BY NART"))
        Assert.Equal({"1", "2"}, Marked())
    End Sub

    <Fact>
    Public Sub CancellationIsWrittenAsDcnRow()
        Assert.Equal({R.MsgDocApplyConfirm, R.MsgDocApplyOK}, Apply(screen.txtCancelaciones, $"1{vbTab}123456{vbTab}3{vbTab}0000{vbTab}8471.30.12.000B{vbTab}2.5{vbTab}CERT D'ANGELO{vbTab}7{vbTab}50", screen.btnProcesarCancelaciones, screen.btnAplicarCancelaciones))
        Assert.Equal({"1 123456 3.000000 0.000000 8471.30.12.000B 2.500000 CERT D'ANGELO 7.000000 50,00"},
                     Rows("SELECT CONCAT_WS(' ', NDCNART, IDCNAPU, NDCNARTAPU, NDCNSBTAPU, CDCNNCM, QDCNAPU, CDCNEXPEDT, NDCNORDEN, CDCNFACPON) FROM DCN WHERE IDCN = '" & Iddt & "'"))
    End Sub

    <Fact>
    Public Sub InvoicesReplaceTheDeclarationsInvoices()
        Sim("INSERT INTO FAC (IDDT, NFAC) VALUES ('" & Iddt & "', 'OLD')")
        Assert.Equal({R.MsgDocApplyConfirm, R.MsgDocApplyOK}, Apply(screen.txtFacturas, $"A-0001-00000123{vbCrLf}{vbCrLf}B-0002-00000456{vbCrLf}O'HIGGINS 1", screen.btnProcesarFacturas, screen.btnAplicarFacturas))
        Assert.Equal({"A-0001-00000123", "B-0002-00000456", "O'HIGGINS 1"}, Rows("SELECT NFAC FROM FAC WHERE IDDT = '" & Iddt & "' ORDER BY NFAC"))
    End Sub

    <Fact>
    Public Sub AdjustmentsAreIncludedOrDeductedWithinTheItemsValue()
        Assert.Equal({R.MsgDocApplyConfirm, R.MsgDocApplyOK}, Apply(screen.txtAjuste, $"1{vbTab}10,5", screen.btnProcesarAjuste, screen.btnAplicarAjuste))
        screen.rbDed.Checked = True
        Assert.Equal({String.Format(ERR.BTC.Reglas_Ajustes_Cancelaciones, 1), R.MsgDocNoLinesAdjustments}, Apply(screen.txtAjuste, $"1{vbTab}111", screen.btnProcesarAjuste, screen.btnAplicarAjuste))
        Assert.Equal({R.MsgDocApplyConfirm, R.MsgDocApplyOK}, Apply(screen.txtAjuste, $"1{vbTab}110,5", screen.btnProcesarAjuste, screen.btnAplicarAjuste))
        Assert.Equal({"10.500000 110.500000"}, Rows("SELECT CONCAT_WS(' ', MARTAJUINC, MARTAJUDED) FROM ART WHERE IDDT = '" & Iddt & "' AND NART = '1'"))
    End Sub

    <Fact>
    Public Sub AdjustmentsAreAppliedUnderTheModeTheyWereProcessedWith()
        screen.tpCancelaciones.SelectedTab = screen.tpCancelaciones.TabPages.Cast(Of TabPage)().First(Function(p) p.Contains(screen.txtAjuste))
        screen.txtAjuste.Text = $"1{vbTab}10,5"
        Driving(Sub() screen.btnProcesarAjuste.PerformClick())
        screen.rbDed.Checked = True
        Assert.Equal({R.MsgDocApplyConfirm, R.MsgDocApplyOK}, Driving(Sub() screen.btnAplicarAjuste.PerformClick()))
        Assert.Equal({"10.500000"}, Rows("SELECT CONCAT_WS(' ', MARTAJUINC, MARTAJUDED) FROM ART WHERE IDDT = '" & Iddt & "' AND NART = '1'"))
    End Sub

    <Fact>
    Public Sub NetWeightIsWrittenAndIsTheQuantityOfAnItemInKilograms()
        Assert.Equal({R.MsgDocApplyNetWeightsConfirm, R.MsgDocApplyOK}, Apply(screen.txtPesoNeto, $"1{vbTab}12,5{vbCrLf}2{vbTab}3,25", screen.btnProcesarPesoNeto, screen.btnAplicarPesoNeto))
        Assert.Equal({"1 12.500000", "2 3.250000 3.250000"}, Rows("SELECT CONCAT_WS(' ', NART, QARTKGRNET, QARTUNTEST) FROM ART WHERE IDDT = '" & Iddt & "' ORDER BY NART"))
    End Sub

    <Fact>
    Public Sub ABadLineIsReportedByItsNumberAndNothingIsApplied()
        Assert.Equal({String.Format(ERR.BTC.AdvanceLiquidations_Line_Format, 2, ERR.BTC.AutoLiquidations_Line_Example), R.MsgDocNoLines},
                     Apply(screen.txtAutoLiq, $"1{vbTab}U14{vbTab}21{vbTab}1000{vbTab}U14L{vbTab}{vbCrLf}1{vbTab}U14", screen.btnProcesarAuto, screen.btnAplicarAuto))
        Assert.NotEmpty(screen.txtAutoLiq.Text)
        Assert.Equal({String.Format(ERR.BTC.AutoLiquidations_Line_NoArt, 3), R.MsgDocNoLinesNetWeights},
                     Apply(screen.txtPesoNeto, $"1{vbTab}1{vbCrLf}{vbCrLf}9{vbTab}1", screen.btnProcesarPesoNeto, screen.btnAplicarPesoNeto))
        Assert.Equal({String.Format(ERR.BTC.Cancelations_Line_Format, 1, ERR.BTC.Cancelations_Line_Example), R.MsgDocNoLinesCancelations},
                     Apply(screen.txtCancelaciones, $"1{vbTab}123456{vbTab}3{vbTab}0000{vbTab}8471.30.12.000B", screen.btnProcesarCancelaciones, screen.btnAplicarCancelaciones))
        Assert.Equal({String.Format(ERR.BTC.InfoCPL_Line_SUF_Format, 1, "dd/MM/yyyy"), R.MsgDocNoLinesCPL},
                     Apply(screen.txtCPL, $"1{vbTab}FV{vbTab}15032024", screen.btnProcesarCPL, screen.btnAplicarCPL))
        Sim("UPDATE STA SET DSTAFIN = '2001-01-01' WHERE ISTA = 'UC14'")
        Assert.Equal({R.MsgDocCannotDeleteCSV, R.MsgDocNoLinesCancelations},
                     Apply(screen.txtCancelaciones, $"1{vbTab}123456{vbTab}3{vbTab}0000{vbTab}8471.30.12.000B{vbTab}2.5", screen.btnProcesarCancelaciones, screen.btnAplicarCancelaciones))
        Assert.Empty(Rows("SELECT NART FROM LQA WHERE ILIQ = '" & Iddt & "'"))
        Assert.Empty(Marked())
    End Sub

    <Fact>
    Public Sub StampsOfTheItemsAreWrittenAsLinesToProcess()
        Sim("UPDATE ART SET IESPNCE = '8517.12.00.000K', CARTPAYORI = 'CN' WHERE IDDT = '" & Iddt & "' AND NART = '2'")
        screen.tpCancelaciones.SelectedTab = screen.tpCPL
        Dim texts = Driving(Sub() screen.btnEstampillas.PerformClick(), Sub(f)
                                                                            CType(f, InputBoxForm).txtInput.Text = "5"
                                                                            CType(f, InputBoxForm).btnAceptar.PerformClick()
                                                                        End Sub)
        Assert.Equal({$"1{vbTab}EST{vbTab}3", $"1{vbTab}DIA{vbTab}5"}, screen.txtCPL.Lines.Where(Function(l) l <> "").ToArray())
        Assert.Equal({String.Format(FR.InfoAhorroMessage, 1, 2.6D.ToString("0.000000"), 3), String.Format(R.MsgStampedObtained, 3)}, texts.Select(Function(t) t.Split({vbLf, vbCr}, StringSplitOptions.None)(0)))
    End Sub

End Class
