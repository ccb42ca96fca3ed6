Imports WelbeTo

''' <summary>
''' The value sheets (ValueSheet) as Main's btnValueSheet opens them for the broker and office: a
''' declaration picked, its sheets from the value-sheet service, checked and saved there.
''' </summary>
<Collection("Screens")>
Public Class ValueSheetTests
    Implements IDisposable

    Private Const Iddt As String = "24T08IC04000001A"
    Private ReadOnly screen As ValueSheet

    Public Sub New()
        Dim decls = ConsDeclarationsTests.Declarations()
        Prepare(decls.Insert(decls.LastIndexOf("}"), $",""HojasValor"":[{{""Iddtext"":""{Iddt}"",""CUITDespachante"":""{ConsDeclarationsTests.Desp}"",""FechaOficializacion"":""2024-03-15"",""NombreImportador1"":""IMPORTADORA OCHO SA"",""Vendedor2"":""ACME INC"",""VendDomicilio2"":""MAIN ST 1"",""HojaNumero"":0,""conceptos"":[{{""Iddtext"":""{Iddt}"",""Concepto"":""hy#2236"",""Moneda"":""DOL"",""Importe"":150.0}}],""facturas"":[{{""Iddtext"":""{Iddt}"",""Factura"":""A-0001""}}]}}]"))
        Sim("DELETE FROM PRM WHERE CPRMPARAM = 'FecUltCx'", "INSERT INTO PRM (CPRMPARAM, CPRMVAL) VALUES ('FecUltCx', '15/03/2024')",
            "DELETE FROM INC WHERE CINC = 'CVT'", "INSERT INTO INC VALUES ('CVT', 'CONTADO', '2000-01-01', '2100-01-01')")
        screen = New ValueSheet(ConsDeclarationsTests.Desp, "T08")
        screen.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        screen.Dispose()
    End Sub

    <Fact>
    Public Sub DeclarationsSheetIsLoadedAndUnbalancedTotalsAreRefused()
        Assert.Single(Driving(Sub() screen.btnIDDT.PerformClick(), ConsDeclarationsTests.Pick(0)))
        Assert.Equal(Iddt, screen.txtIDDT.Text)
        Assert.Equal({"ACME INC", "MAIN ST 1", "IMPORTADORA OCHO SA"}, {screen.txtVendedor.Text, screen.txtDomicilioVendedor.Text, screen.lblImpoName.Text})
        Assert.Equal({"hy#2236", "150,00"}, {screen.lvConcepto.Items(0).Text, screen.lvConcepto.Items(0).SubItems(2).Text})

        ' Every question answered, but an adjustment to include (kag) that no concept breaks down.
        For Each rb In {screen.rbContratoVtaNo, screen.rbConsultaClasNo, screen.rbResolucionAduaneraNo, screen.rbResolucionAduaneraEscNo, screen.rb8aNo, screen.rb9aNo, screen.rb9bNo, screen.rb10aNo, screen.rb10bNo}
            rb.Checked = True
        Next
        Driving(Sub() screen.btnSave.PerformClick())
        Assert.NotEqual("", screen.RequiredValidator1.ErrorProvider.GetError(screen.lvConcepto))
        Assert.DoesNotContain("RegistrarFDV", Kept())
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

End Class
