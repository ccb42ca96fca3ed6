Imports System.Reflection
Imports DraftReader
Imports WelbeTo
Imports R = WelbeTo.My.Resources.IndividualLoadResources

''' <summary>
''' The changes per item (IndividualLoad) as Main's btnParticular opens it for a declaration: the
''' suffixes of sub-items, the net weight and the FOB prorated among the items chosen, written to the
''' SIM database; the Kit is absent.
''' </summary>
<Collection("Screens")>
Public Class IndividualLoadTests
    Implements IDisposable

    Private Const Iddt As String = "24T14IC04000141L"
    Private ReadOnly screen As IndividualLoad
    Private ReadOnly db As New Database(Connection, Nothing)

    Public Sub New()
        Prepare("{}")
        Sim($"DELETE FROM DDT WHERE IDDT = '{Iddt}'", $"DELETE FROM ART WHERE IDDT = '{Iddt}'", $"DELETE FROM SBT WHERE IDDT = '{Iddt}'",
            $"INSERT INTO DDT (IDDT, MDDTFOB, CDDTDEVFOB) VALUES ('{Iddt}', 1000, 'DOL')",
            $"INSERT INTO ART (IDDT, NART, NARTEXT, IESPNCE, CARTUNTDCL, CARTUNTEST, MARTFOB, QARTKGRNET) VALUES ('{Iddt}', '0001', '0001', '8703.23.10', '07', '01', 600, 10), ('{Iddt}', '0002', '0002', '8708.99.90', '07', '07', 400, 5)",
            $"INSERT INTO SBT (IDDT, NART, ISBT, MSBTFOB, QSBTUNTDCL, CSBTSVL) VALUES ('{Iddt}', '0001', '0001', 300, 3, 'GR(ACME)-AB(01)-'), ('{Iddt}', '0001', '0002', 300, 3, 'GR(ACME)-AB(02)-'), ('{Iddt}', '0002', '0000', 400, 4, 'GR(ACME)-')")
        screen = New IndividualLoad(Iddt)
        Driving(Sub() screen.Show())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        screen.Dispose()
    End Sub

    Private Function Rows(Of T)(sql As String, row As Func(Of T, String)) As String()
        Return db.QueryDB(Of T)(sql).Select(row).ToArray()
    End Function

    Private Sub Check(lv As ListView)
        Open(CType(lv.Parent, TabPage))
        For Each i As ListViewItem In lv.Items
            i.Checked = True
        Next
    End Sub

    ''' <summary>Shows the tab, so that its buttons can be clicked.</summary>
    Private Sub Open(page As TabPage)
        screen.TabControl1.SelectedTab = page
        WaitFor(Function() page.Visible)
    End Sub

    <Fact>
    Public Sub SuffixIsWrittenToTheSubItemsOfTheItemChecked()
        screen.cboNroItem.SelectedIndex = 0
        screen.cboSBT.SelectedIndex = 0
        Assert.Equal({"GR(ACME)", "AB(01)"}, screen.lvSufijos.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
        screen.lvSufijos.Items(0).Selected = True
        GetType(IndividualLoad).GetMethod("lvSufijos_SelectedIndexChanged", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(screen, {screen.lvSufijos, EventArgs.Empty})
        Assert.Equal("ACME", screen.txtSufijo.Text)

        screen.txtSufijo.Text = "OMEGA"
        screen.TVItems.Nodes(0).Checked = True
        Dim texts = Driving(Sub() screen.btnActualizar.PerformClick())
        Assert.True(texts.LastOrDefault() = R.iss_Error_SuccesfulSBTModify, String.Join("|", texts))
        Assert.Equal({"GR(OMEGA)", "AB(01)"}, screen.lvSufijos.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
        Assert.Equal({"0001 GR(OMEGA)-AB(01)-", "0001 GR(OMEGA)-AB(02)-", "0002 GR(ACME)-"},
                     Rows($"SELECT * FROM SBT WHERE IDDT = '{Iddt}' ORDER BY NART, ISBT", Function(s As SBT) $"{s.NART} {s.CSBTSVL}"))
    End Sub

    <Fact>
    Public Sub WeightIsProratedByFobAndWrittenToItemsAndSubItems()
        Check(screen.lvItemsPeso)
        screen.txtPeso.Text = "30"
        Driving(Sub() screen.btnProrratearPeso.PerformClick())
        Assert.Equal({"18", "12"}, screen.lvPeso.Items.Cast(Of ListViewItem)().Select(Function(i) CDec(i.SubItems(1).Text).ToString("0.##")))
        Assert.Equal(0D, CDec(screen.lblDiferencia.Text))

        Driving(Sub() screen.btnActPeso.PerformClick())
        Assert.Equal({"0001 18 18", "0002 12 "}, Rows($"SELECT * FROM ART WHERE IDDT = '{Iddt}' ORDER BY NART", Function(a As ART) $"{a.NART} {a.QARTKGRNET:0.##} {a.QARTUNTEST:0.##}"))
        Assert.Equal({"0001 9", "0001 9", "0002 "}, Rows($"SELECT * FROM SBT WHERE IDDT = '{Iddt}' ORDER BY NART, ISBT", Function(s As SBT) $"{s.NART} {s.QSBTUNTEST:0.##}"))
    End Sub

    <Fact>
    Public Sub FobIncreaseIsProratedToItemsSubItemsAndDeclaration()
        Check(screen.lvItemsFOB)
        screen.txtMontoFobInc.Text = "100"
        Driving(Sub() screen.btnProrratearFob.PerformClick())
        Assert.Equal(1100D, CDec(screen.lblFobAju.Text))

        Driving(Sub() screen.btnActualizarFOB.PerformClick())
        Assert.Equal({"0001 660", "0002 440"}, Rows($"SELECT * FROM ART WHERE IDDT = '{Iddt}' ORDER BY NART", Function(a As ART) $"{a.NART} {a.MARTFOB:0.##}"))
        Assert.Equal({"330 110", "330 110", "440 110"}, Rows($"SELECT * FROM SBT WHERE IDDT = '{Iddt}' ORDER BY NART, ISBT", Function(s As SBT) $"{s.MSBTFOB:0.##} {s.MSBTUNITAR:0.##}"))
        Assert.Equal(1100D, db.QueryDB(Of DDT)($"SELECT * FROM DDT WHERE IDDT = '{Iddt}'").Single().MDDTFOB.Value)
    End Sub

    <Fact>
    Public Sub AmountsThatDoNotAddUpOrNoItemsCheckedAreRefused()
        Check(screen.lvItemsFOB)
        screen.txtMontoFobDed.Text = "1500"
        Assert.Equal({R.Msg3125}, Driving(Sub() screen.btnProrratearFob.PerformClick()))
        Assert.Empty(screen.lvFob.Items)
        Open(screen.tpPeso)
        screen.txtPeso.Text = "30"
        Assert.Equal({R.iss_Error_NoArtsSelected}, Driving(Sub() screen.btnProrratearPeso.PerformClick()))
        Assert.False(screen.btnActPeso.Enabled)
        Assert.Equal({"0001 600 10", "0002 400 5"}, Rows($"SELECT * FROM ART WHERE IDDT = '{Iddt}' ORDER BY NART", Function(a As ART) $"{a.NART} {a.MARTFOB:0.##} {a.QARTKGRNET:0.##}"))
    End Sub

    <Fact>
    Public Sub WeightOfItemsDeclaredInKilogramsIsTheirQuantity()
        Sim($"UPDATE ART SET CARTUNTDCL = '01', QARTUNTDCL = 10 WHERE IDDT = '{Iddt}'")
        Check(screen.lvItemsPeso)
        screen.txtPeso.Text = "30"
        Driving(Sub() screen.btnProrratearPeso.PerformClick())
        Assert.Equal({"10", "10"}, screen.lvPeso.Items.Cast(Of ListViewItem)().Select(Function(i) CDec(i.SubItems(1).Text).ToString("0.##")))
    End Sub

End Class
