Imports WelbeTo

''' <summary>
''' The export crossing screen as Main's btnCruce opens it for the broker and office: the crossing of
''' one declaration from the crossing service, its codes named from PTR of the SIM database.
''' </summary>
<Collection("Screens")>
Public Class ExportCrossingTests
    Implements IDisposable

    Private ReadOnly screen As ExportCrossing

    Public Sub New()
        Prepare("{""CruceExportacion"":[{""CUITDespachante"":""20111111112"",""Iddtext"":""24081EC01000001A""," &
                """DDT"":{""cddteta"":""SAL"",""nddtimmioe"":""30700000001"",""lddtimmioe"":""EXPORTADORA SA"",""Ista"":""EC01"",""cddtcumpli"":""CC"",""dddtbloqop"":""N"",""dddtcruser"":""N"",""dddtpagrem"":""N""},""DEO"":{""ddeocre"":""N""}," &
                """DVD"":[{""cdvddoc"":""FACT"",""cdvdprspre"":""CC""}],""BUL"":{""qbulcancum"":""10""},""CDE"":[{""ccdenumcls"":""MSCU1234567"",""tcdeindpab"":""CC"",""qCdecancum"":""1"",""qcdepescum"":""1500"",""lctdnumcls"":""P-1""}]," &
                """JLI"":[{""njilext"":""1"",""njilreal"":""2""}]}]}")
        Sim("DELETE FROM BUR WHERE CBUR IN ('081', '091')", "INSERT INTO BUR VALUES ('081', 'ADUANA OCHO', '2000-01-01', '2100-01-01'), ('091', 'ADUANA NUEVE', '2000-01-01', '2100-01-01')",
            "DELETE FROM PRM WHERE CPRMPARAM = 'FecUltCx'", "INSERT INTO PRM (CPRMPARAM, CPRMVAL) VALUES ('FecUltCx', '15/03/2024')",
            "DELETE FROM PTR WHERE CTPT IN ('ETADDT', 'CUMPLI')", "INSERT INTO PTR (CTPT, APTR, CPTRNAT, LPTRNAT) VALUES ('ETADDT', 1, 'SAL', 'SALIDA'), ('CUMPLI', 1, 'CC', 'CUMPLIDO CONFORME')",
            "DELETE FROM DOC WHERE CDOC = 'FACT'", "INSERT INTO DOC (CDOC, LDOCDESC) VALUES ('FACT', 'FACTURA COMERCIAL')")
        screen = New ExportCrossing(ConsDeclarationsTests.Desp, "081")
        Driving(Sub() screen.Show())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        screen.Dispose()
    End Sub

    Private Function Ask(iddt As String) As List(Of String)
        screen.txtIDDT.Text = iddt
        Return Driving(Sub() screen.btnConsultar.PerformClick())
    End Function

    Private Function Row(lv As ListView) As String
        Return String.Join("|", lv.Items.Cast(Of ListViewItem)().SelectMany(Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem)()).Select(Function(s) s.Text))
    End Function

    <Fact>
    Public Sub DeclarationsCrossingIsShownInItsTabs()
        Assert.Empty(Ask("24081EC01000001A"))
        Assert.True(screen.TabControl1.Visible)
        Assert.Equal("SALIDA", screen.lblEstado.Text)
        Assert.Equal({"30700000001", "EXPORTADORA SA", "CUMPLIDO CONFORME", "10,00"}, {screen.txtDECimpo.Text, screen.txtDECimpoDescripcion.Text, screen.txtDECcumplidoConforme.Text, screen.txtBULcantidadCumplida.Text})
        Assert.Equal("FACTURA COMERCIAL|CUMPLIDO CONFORME", Row(screen.lvDOCdocumentos))
        Assert.Equal("MSCU1234567|CC|1,00|1.500,00|P-1", Row(screen.lvCONTcontenedores))
        Assert.Equal("1|2", Row(screen.lvBAJAdatosItems))
    End Sub

    <Fact>
    Public Sub ReengineeringDelayRunsUpToTheRemainderPayment()
        Prepare("{""CruceExportacion"":[{""CUITDespachante"":""20111111112"",""Iddtext"":""24081EC01000001A""," &
                """DDT"":{""cddteta"":""SAL"",""dddtbloqop"":""N"",""dddtcruser"":""N"",""dddtpagrem"":""11/03/2024""},""DEO"":{""ddeocre"":""01/03/2024""}}]}")
        Assert.Empty(Ask("24081EC01000001A"))
        Assert.Equal("10", screen.txtREINdemora.Text)
    End Sub

    <Fact>
    Public Sub EmptyMalformedOrOtherOfficesDeclarationIsRefused()
        For Each iddt In {"", "24081EC01"}
            Assert.Empty(Ask(iddt))
            Assert.False(screen.TabControl1.Visible)
        Next
        Assert.Equal(WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_VALIDACION_DUA_DT, screen.TextboxValidator1.ErrorProvider.GetError(screen.txtIDDT))
        Assert.Equal({GetLocalizedString("RName.CruceExportacion.Busqueda.No.Validacion")}, Ask("24091EC01000001A"))
    End Sub

End Class
