Imports WelbeTo

''' <summary>
''' The sub-accounts screen as Main's btnSubCuenta opens it for the broker: the deposits and their
''' allocations that the sub-account service gives for the dates and filters asked.
''' </summary>
<Collection("Screens")>
Public Class SubAccountMariaTests
    Implements IDisposable

    Private ReadOnly screen As New SubAccountMaria(ConsDeclarationsTests.Desp)

    Public Sub New()
        Dim d = Function(day As String, id As String, saldo As Integer) $"""CUITDespachante"":""20111111112"",""CUITImportador"":""30700000001"",""Fecha"":""2024-03-{day}T00:00:00"",""IdDeposito"":""{id}"",""Medio"":""TRANSF"",""Divisa"":""DOL"",""Importe"":1500,""Saldo"":{saldo}"
        Prepare($"{{""SubCuentasDepositos"":[{{{d("10", "D1", 500)}}},{{{d("11", "D2", 0)}}},{{{d("25", "D3", 9)}}}],""SubCuentasAfectaciones"":[{{""Iddtext"":""24T08IC04000001A"",{d("12", "D1", 500)}}}]}}")
        screen.Show()
        screen.dtpDesde.Value = New Date(2024, 3, 1)
        screen.dtpHasta.Value = New Date(2024, 3, 20)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        screen.Dispose()
    End Sub

    Private Function Rows(lv As ListView) As IEnumerable(Of String)
        Return lv.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text)))
    End Function

    <Fact>
    Public Sub DepositsAndAllocationsInTheDatesAreListed()
        screen.txtImpoCuit.Text = "30700000001"
        Assert.Empty(Driving(Sub() screen.btnConsultar.PerformClick()))
        Assert.Equal({"10/03/2024|D1|TRANSF|DOL|1.500,00|500,00"}, Rows(screen.lvAccounts))
        Assert.Equal({"24T08IC04000001A|12/03/2024|D1|TRANSF|DOL|1.500,00|500,00"}, Rows(screen.lvAfectations))

        screen.chkSinSaldo.Checked = True
        Driving(Sub() screen.btnConsultar.PerformClick())
        Assert.Equal({"D1", "D2"}, screen.lvAccounts.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))

        screen.txtImpoCuit.Text = "30700000002"
        Assert.Equal({WelbeTo.My.Resources.MensajeSubCuentasSinInfo}, Driving(Sub() screen.btnConsultar.PerformClick()))
    End Sub

    <Fact>
    Public Sub MalformedCuitIsRefused()
        screen.txtImpoCuit.Text = "30-7000000"
        Assert.Equal({WelbeTo.My.Resources.ConstantesIdioma.Mensajeria_ERROR_EXP_REG_CUIT}, Driving(Sub() screen.btnConsultar.PerformClick()))
        Assert.Empty(screen.lvAccounts.Items)
    End Sub

End Class
