Imports WelbeTo

''' <summary>
''' The guarantees screen as Main's btnGarantias opens it for the broker and office: an importer's
''' guarantees from the guarantees service, their reason named from PTR of the SIM database.
''' </summary>
<Collection("Screens")>
Public Class GARConsultaTests
    Implements IDisposable

    Private ReadOnly screen As GARConsulta

    Public Sub New()
        Prepare("{""Garantias"":[{""CUITDespachante"":""20111111112"",""Aduana"":""T08"",""CUITImportador"":""30700000001"",""IdGarantia"":""24T08GA01"",""DescImport"":""IMPORTADORA OCHO SA"",""FechaCreacionGar"":""01/03/2024"",""Poliza"":""P-1"",""ImporteGar"":""1500"",""TotalDisp"":""700"",""Motivo"":""T15"",""Estado"":""VIGENTE""}," &
                "{""CUITDespachante"":""20111111112"",""Aduana"":""T08"",""CUITImportador"":""30700000001"",""IdGarantia"":""24T08GA02"",""FechaCreacionGar"":""02/04/2024"",""Poliza"":""P-2"",""ImporteGar"":""1"",""TotalDisp"":""1"",""Motivo"":""XX"",""Estado"":""CANCELADA""}]}")
        Sim("DELETE FROM PTR WHERE CPTRNAT = 'T15'", "INSERT INTO PTR (CTPT, APTR, CPTRNAT, LPTRNAT) VALUES ('MOTGAR', 1, 'T15', 'GARANTIA DE TRANSITO')")
        screen = New GARConsulta(ConsDeclarationsTests.Desp, "T08", "", "")
        Driving(Sub() screen.Show())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        screen.Dispose()
    End Sub

    Private Function Ask(cuit As String) As List(Of String)
        screen.txtImpoCuit.Text = cuit
        Return Driving(Sub() screen.btnConsultar.PerformClick())
    End Function

    <Fact>
    Public Sub ImportersGuaranteesAreListedNewestFirst()
        Assert.Empty(Ask("30700000001"))
        Assert.Equal("IMPORTADORA OCHO SA", screen.txtImpoDesc.Text)
        Dim rows = screen.lvGAR.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))).ToList()
        Assert.Equal(2, rows.Count)
        Assert.StartsWith("24T08GA02|P-2|02/04/2024|", rows(0))
        Assert.EndsWith("||CANCELADA", rows(0))
        Assert.StartsWith("24T08GA01|P-1|01/03/2024|", rows(1))
        Assert.EndsWith("|GARANTIA DE TRANSITO|VIGENTE", rows(1))

        Assert.Equal({WelbeTo.My.Resources.MensajeDisplayGarConsultarSinInfo}, Ask("30700000002"))
        Assert.Empty(screen.lvGAR.Items)
    End Sub

    <Fact>
    Public Sub EmptyOrMalformedCuitIsRefused()
        For Each cuit In {"", "30-7000000"}
            Assert.Empty(Ask(cuit))
            Assert.Equal(WelbeTo.My.Resources.ConstantesIdioma.Mensajeria_ERROR_EXP_REG_CUIT, screen.TextboxValidator1.ErrorProvider.GetError(screen.txtImpoCuit))
        Next
    End Sub

End Class
