Imports DraftReader
Imports WelbeTo
Imports R = WelbeTo.My.Resources.FastChargeResources

''' <summary>
''' The bulk change of items (FastCharge) as Main's btnMasivo opens it for a declaration: one change
''' applied to the items a range names, on the SIM database; the Kit is absent.
''' </summary>
<Collection("Screens")>
Public Class FastChargeTests
    Implements IDisposable

    Private Const Iddt As String = "24T14IC04000777A"
    Private ReadOnly screen As FastCharge

    Public Sub New()
        Prepare("{}")
        Sim("DELETE FROM ART WHERE IDDT = '" & Iddt & "'", "DELETE FROM CPL WHERE ICPL = '" & Iddt & "'", "DELETE FROM ZCP WHERE CZCP = 'T14'",
            "DELETE FROM GEA WHERE ISTA = 'IC04' AND CARTTYP = 'T'", "DELETE FROM PRM WHERE CPRMPARAM = 'FecUltCx'",
            "INSERT INTO PRM (CPRMPARAM, CPRMVAL) VALUES ('FecUltCx', '15/03/2024')",
            "INSERT INTO ART (IDDT, NART, NARTEXT, CARTTYP) VALUES ('" & Iddt & "', '1', '0001', 'T'), ('" & Iddt & "', '2', '0002', 'T'), ('" & Iddt & "', '3', '0003', 'T'), ('" & Iddt & "', '4', '0004', 'T')",
            "INSERT INTO ZCP (CZCP, LZCPDESC, CZCPTYP) VALUES ('T14', 'MARCA', 'A')", "INSERT INTO GEA (ISTA, CARTTYP, ICPL) VALUES ('IC04', 'T', 'O')")
        screen = New FastCharge(Iddt)
        Driving(Sub() screen.Show())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        screen.Dispose()
    End Sub

    Private Function Checked() As String()
        Return screen.lvItems.Items.Cast(Of ListViewItem)().Where(Function(i) i.Checked).Select(Function(i) i.Text).ToArray()
    End Function

    <Fact>
    Public Sub ChangeIsWrittenToTheItemsOfARangeWithAGap()
        screen.txtItems.Text = "1-2,4"
        screen.btnSelect.PerformClick()
        Assert.Equal({"0001", "0002", "0004"}, Checked())

        screen.cboCodigoZCP.SelectedValue = "T14"
        screen.txtValorZCP.Text = "ACME"
        screen.btnInformacionInsertar.PerformClick()
        Dim texts = Driving(Sub() screen.btnModificar.PerformClick())
        Assert.True(texts.Count = 2 AndAlso texts(1) = String.Format(R.DdtUpdateText, R.Updated), String.Join("|", texts))

        Dim rows = New Database(Connection, Nothing).QueryDB(Of CPL)("SELECT * FROM CPL WHERE ICPL = '" & Iddt & "' ORDER BY NART")
        Assert.Equal({"1 T14 ACME", "2 T14 ACME", "4 T14 ACME"}, rows.Select(Function(c) $"{c.NART} {c.CCPL} {c.MCPL}"))
    End Sub

    <Fact>
    Public Sub RangeOutOfOrderOrNothingCheckedIsRefused()
        screen.txtItems.Text = "4-2"
        Assert.Equal({R.ComparativeTextInvalidOrder}, Driving(Sub() screen.btnSelect.PerformClick()))
        screen.txtItems.Text = "2;3"
        Assert.Equal({R.ComaparativeForbidderChartCharacters}, Driving(Sub() screen.btnSelect.PerformClick()))
        Assert.Empty(Checked())
        Assert.Equal({R.NoItemsToModify}, Driving(Sub() screen.btnModificar.PerformClick()))
    End Sub

End Class
