Imports WelbeTo

''' <summary>
''' The value sheets (ValueSheet) as Main's btnValueSheet opens them for the broker and office: a
''' declaration picked, its sheets from the value-sheet service, checked and paged through; the
''' broker's list of sheets, sent, officialized, deleted, exported and their AFIP errors shown.
''' </summary>
<Collection("Screens")>
Public Class ValueSheetTests
    Implements IDisposable

    Private Const Iddt As String = "24T08IC04000001A"
    Private ReadOnly screen As ValueSheet

    Public Sub New()
        Prepare(Data(Sheet(0, "ACME INC")))
        Sim("DELETE FROM PRM WHERE CPRMPARAM = 'FecUltCx'", "INSERT INTO PRM (CPRMPARAM, CPRMVAL) VALUES ('FecUltCx', '15/03/2024')",
            "DELETE FROM INC WHERE CINC = 'CVT'", "INSERT INTO INC VALUES ('CVT', 'CONTADO', '2000-01-01', '2100-01-01')",
            $"DELETE FROM DDT WHERE IDDT = '{Iddt}'", $"INSERT INTO DDT (IDDT) VALUES ('{Iddt}')",
            $"DELETE FROM DCN WHERE IDCN = '{Iddt}'", $"INSERT INTO DCN (IDCN) VALUES ('{Iddt}')", $"INSERT INTO DCN (IDCN) VALUES ('{Iddt}')")
        screen = New ValueSheet(ConsDeclarationsTests.Desp, "T08")
        screen.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        screen.Dispose()
        Sim($"DELETE FROM DDT WHERE IDDT = '{Iddt}'", $"DELETE FROM DCN WHERE IDCN = '{Iddt}'")
    End Sub

    ''' <summary>The declarations and these sheets of the first one.</summary>
    Private Shared Function Data(ParamArray sheets As String()) As String
        Dim decls = ConsDeclarationsTests.Declarations()
        Return decls.Insert(decls.LastIndexOf("}"), $",""HojasValor"":[{String.Join(",", sheets)}]")
    End Function

    ''' <summary>Sheet n with its seller, one concept and one invoice (with no date).</summary>
    Private Shared Function Sheet(n As Integer, seller As String, Optional more As String = "") As String
        Return $"{{""Iddtext"":""{Iddt}"",""CUITDespachante"":""{ConsDeclarationsTests.Desp}"",""FechaOficializacion"":""2024-03-15"",""FechaRegistroFDV"":""2024-03-16"",""NombreImportador1"":""IMPORTADORA OCHO SA"",""Vendedor2"":""{seller}"",""VendDomicilio2"":""MAIN ST {n + 1}"",""CondVenta5"":""CVT"",""HojaNumero"":{n},""conceptos"":[{{""Iddtext"":""{Iddt}"",""Concepto"":""hy#2236"",""Moneda"":""DOL"",""Importe"":150.0}}],""facturas"":[{{""Iddtext"":""{Iddt}"",""Factura"":""A-000{n + 1}""}}]{more}}}"
    End Function

    ''' <summary>The sheet's required fields filled and every question answered No.</summary>
    Private Sub AnswerAll()
        screen.cboNivelImpo.SelectedIndex = 0
        screen.cboNivelVendedor.SelectedIndex = 0
        screen.txtLugarImportacion.Text = "PUERTO BUENOS AIRES"
        For Each rb In {screen.rbContratoVtaNo, screen.rbConsultaClasNo, screen.rbResolucionAduaneraNo, screen.rbResolucionAduaneraEscNo, screen.rb8aNo, screen.rb9aNo, screen.rb9bNo, screen.rb10aNo, screen.rb10bNo}
            rb.Checked = True
        Next
    End Sub

    ''' <summary>The broker's list of sheets read (again), its first row checked.</summary>
    Private Function Listed(Optional state As String = "") As ListViewItem
        screen.lvHDV.Items.Clear()
        If screen.TabControl.SelectedTab Is screen.tpConsultarHojaValor Then screen.btnRefresh.PerformClick() Else screen.TabControl.SelectedTab = screen.tpConsultarHojaValor
        WaitFor(Function() screen.lvHDV.Items.Count > 0 AndAlso screen.lvHDV.Items(0).SubItems(3).Text = state)
        screen.lvHDV.Items(0).Checked = True
        Return screen.lvHDV.Items(0)
    End Function

    <Fact>
    Public Sub DeclarationsSheetIsLoadedAndUnbalancedTotalsAreRefused()
        Assert.Single(Driving(Sub() screen.btnIDDT.PerformClick(), ConsDeclarationsTests.Pick(0)))
        Assert.Equal(Iddt, screen.txtIDDT.Text)
        Assert.Equal({"ACME INC", "MAIN ST 1", "IMPORTADORA OCHO SA"}, {screen.txtVendedor.Text, screen.txtDomicilioVendedor.Text, screen.lblImpoName.Text})
        Assert.Equal({"hy#2236", "150,00"}, {screen.lvConcepto.Items(0).Text, screen.lvConcepto.Items(0).SubItems(2).Text})

        ' Every question answered, but an adjustment to include (kag) that no concept breaks down.
        AnswerAll()
        Driving(Sub() screen.btnSave.PerformClick())
        Assert.NotEqual("", screen.RequiredValidator1.ErrorProvider.GetError(screen.lvConcepto))
        Assert.DoesNotContain("RegistrarFDV", Kept())
    End Sub

    <Fact>
    Public Sub SheetsPagedThroughWithTheEditsKeptAndTheirSellersPasted()
        Prepare(Data(Sheet(0, "ACME INC"), Sheet(1, "BETA LLC")))
        Driving(Sub() screen.btnIDDT.PerformClick(), ConsDeclarationsTests.Pick(0))
        AnswerAll()
        screen.txtContratoVtaNumero.Text = "C-1"
        screen.btnNext.PerformClick()
        Assert.Equal({"BETA LLC", "MAIN ST 2", ""}, {screen.txtVendedor.Text, screen.txtDomicilioVendedor.Text, screen.txtContratoVtaNumero.Text})
        Assert.False(screen.btnNext.Enabled)

        AnswerAll()
        screen.btnLast.PerformClick()
        Assert.Equal({"ACME INC", "C-1", "fds"}, {screen.txtVendedor.Text, screen.txtContratoVtaNumero.Text, screen.dtpContratoVtaFecha.CustomFormat})
        Assert.False(screen.btnLast.Enabled)

        ' The sellers of both sheets pasted at once.
        Driving(Sub() screen.btnCargaRapidaVendedor.PerformClick(), Sub(f)
                                                                       Dim paste = CType(f, ShowInputFastFDV)
                                                                       paste.txtBox.Text = $"1{vbTab}GAMMA SA{vbTab}CALLE 3{vbTab}contado{vbTab}CVT{vbCrLf}2{vbTab}DELTA SA{vbTab}CALLE 4{vbTab}CONTADO{vbTab}CVT"
                                                                       paste.btnAplicar.PerformClick()
                                                                   End Sub)
        Assert.Equal({"GAMMA SA", "CALLE 3", "C-1"}, {screen.txtVendedor.Text, screen.txtDomicilioVendedor.Text, screen.txtContratoVtaNumero.Text})

        ' A concept added to the sheet, in the currency of the sheet's concepts.
        screen.cboAjusteIncDed.SelectedIndex = 0
        screen.txtImporteAjuste.Text = "10"
        screen.btnInsertarAjuste.PerformClick()
        Assert.Equal({"cef", "DOL", "10,00"}, screen.lvConcepto.Items(1).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(i) i.Text))
    End Sub

    <Fact>
    Public Sub ListedExportedAndReloadedFromTheList()
        Dim row = Listed()
        Assert.Equal({Iddt, "0", "16/03/2024", "", "", "01/01/0001", "CVT"}, row.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))

        Dim csv = IO.Path.GetTempFileName() & ".csv"
        Driving(Sub() screen.btnExport.PerformClick(), SaveAs(csv))
        Assert.Equal($"{Iddt};0;16/03/2024;;;01/01/0001;CVT", IO.File.ReadAllLines(csv)(1))
        IO.File.Delete(csv)

        screen.btnContinue.PerformClick()
        Assert.Same(screen.tpRegistrarHojaValor, screen.TabControl.SelectedTab)
        Assert.Equal({Iddt, "ACME INC"}, {screen.txtIDDT.Text, screen.txtVendedor.Text})
    End Sub

    <Fact>
    Public Sub SentAndOfficializedAfterTheAFIPLogin()
        Dim login = Sub(f As Form)
                        Dim afip = CType(f, AFIPLogin)
                        afip.txtCUIT.Text = ConsDeclarationsTests.Desp
                        afip.txtCLV.Text = "clave"
                        afip.txtToken.Text = "TOKEN1"
                        If afip.cboRol.Visible Then afip.cboRol.SelectedIndex = 0
                        afip.btnLogin.PerformClick()
                    End Sub
        Listed()
        Assert.Equal(2, Driving(Sub() screen.btnSendAfip.PerformClick(), login).Count)
        WaitFor(Function() screen.lvHDV.Items.Count > 0)
        Assert.Matches($"EnviarAFIP"": \[\s*{{\s*""Iddtext"": ""{Iddt}""[^}}]*""Token"": ""TOKEN1""", Kept())

        ' AFIP's answer: the sheet sent, which may then be officialized.
        Prepare(Kept().Replace("""Vendedor2"": ""ACME INC""", """Vendedor2"": ""ACME INC"", ""Estado"": ""ENVIADO"""))
        Assert.Equal("ENVIADO", Listed("ENVIADO").SubItems(3).Text)
        Assert.Equal(2, Driving(Sub() screen.btnOficialiceToAfip.PerformClick(), login).Count)
        Assert.Matches($"OficializarAFIP"": \[\s*{{\s*""Iddtext"": ""{Iddt}""[^}}]*""Rol"": ""\w+""", Kept())
    End Sub

    <Fact>
    Public Sub DeletedFromTheListUnlessItHasAState()
        Listed()
        Assert.Equal(2, Driving(Sub() screen.btnStop.PerformClick()).Count)
        WaitFor(Function() screen.lvHDV.Items.Count = 0)
        Assert.Empty(screen.lvHDV.Items)

        Prepare(Data(Sheet(0, "ACME INC", ",""Estado"":""ENVIADO""")))
        Listed("ENVIADO")
        Assert.Single(Driving(Sub() screen.btnStop.PerformClick()))
        Assert.DoesNotContain("Detener", Kept())
    End Sub

    <Fact>
    Public Sub AFIPErrorsOfASentSheetShown()
        Prepare(Data(Sheet(0, "ACME INC", ",""Estado"":""ENVIADO"",""ErroresAFIP"":""E01 FALTA VENDEDOR\r\nE02 CUIT INVALIDO""")))
        Listed("ENVIADO")
        Dim shown As New List(Of String)
        Driving(Sub() PresentLNATests.DoubleClick(screen.lvHDV.Items(0)), Sub(f)
                                                                            shown.AddRange(CType(f, ShowFDVErrors).lvShowErrors.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " " & i.SubItems(1).Text))
                                                                            f.Close()
                                                                        End Sub)
        Assert.Equal({"1 E01 FALTA VENDEDOR", "1 E02 CUIT INVALIDO"}, shown)
    End Sub

    <Fact>
    Public Sub PastedConceptsWithABadLineAreRefusedByLineNumber()
        Dim sheets As New List(Of jsonFDVConsultar) From {New jsonFDVConsultar With {.Iddtext = Iddt, .HojaNumero = 0}}
        Dim dialog As New ShowInputFastFDV
        Dim texts = Driving(Sub() dialog.ShowDialog(ShowInputFastFDV.Changes.CONCEPTOS, "", "", sheets, Nothing,
                                                    New List(Of TableFDVConceptos) From {New TableFDVConceptos With {.Concepto = RStr.msgCon112, .Moneda = "DOL", .Importe = 10}}),
                            Sub(f)
                                dialog.txtBox.Text = $"1{vbTab}{RStr.msgCon113}{vbTab}5{vbCrLf}{vbCrLf}1{vbTab}999{vbTab}5"
                                dialog.btnAplicar.PerformClick()
                                dialog.txtBox.Text = $"1{vbTab}{RStr.msgCon113}{vbTab}5"
                                dialog.btnAplicar.PerformClick()
                            End Sub)
        Assert.Equal({String.Format(RStr.fRChEx09639, 3)}, texts)
        Assert.Equal(DialogResult.OK, dialog.DialogResult)
        Assert.Equal(5D, dialog.result.Single().conceptos.Single(Function(c) c.Concepto = RStr.msgCon113).Importe)
    End Sub

    <Fact>
    Public Sub SheetWithoutSellerOrConceptsIsCheckedAndPagedTo()
        Prepare(Data(Sheet(0, "ACME INC"), Sheet(1, "BETA LLC").Replace("""BETA LLC""", "null").Replace($"[{{""Iddtext"":""{Iddt}"",""Concepto"":""hy#2236"",""Moneda"":""DOL"",""Importe"":150.0}}]", "null")))
        Driving(Sub() screen.btnIDDT.PerformClick(), ConsDeclarationsTests.Pick(0))
        AnswerAll()
        Assert.NotEqual("", screen.RequiredValidator1.ErrorProvider.GetError(screen.lvConcepto))
        screen.btnNext.PerformClick()
        Assert.Equal({"", "MAIN ST 2"}, {screen.txtVendedor.Text, screen.txtDomicilioVendedor.Text})
    End Sub

    <Fact>
    Public Sub QuestionFourAnsweredYesLeavesTheSheetWorking()
        Prepare(Data(Sheet(0, "ACME INC"), Sheet(1, "BETA LLC")))
        Driving(Sub() screen.btnIDDT.PerformClick(), ConsDeclarationsTests.Pick(0))
        Dim shown = screen.txtIDDT
        AnswerAll()
        screen.rbContratoVtaSi.Checked = True
        Assert.Same(shown, screen.txtIDDT)
        screen.btnNext.PerformClick()
        Assert.Equal("BETA LLC", screen.txtVendedor.Text)
    End Sub

    <Fact>
    Public Sub ConceptInsertedByHandBlocksNoOtherButton()
        Prepare(Data(Sheet(0, "ACME INC"), Sheet(1, "BETA LLC")))
        Driving(Sub() screen.btnIDDT.PerformClick(), ConsDeclarationsTests.Pick(0))
        AnswerAll()
        screen.cboAjusteIncDed.SelectedIndex = 0
        screen.txtImporteAjuste.Text = "10"
        screen.btnInsertarAjuste.PerformClick()
        screen.btnNext.PerformClick()
        Assert.Equal("BETA LLC", screen.txtVendedor.Text)
    End Sub

End Class
