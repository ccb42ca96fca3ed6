Imports WelbeTo

''' <summary>
''' The importers screen as Main's btnImpo opens it for the broker: the importers registered through
''' the importers service, with what it knows of each.
''' </summary>
<Collection("Screens")>
Public Class ImportadoresTests
    Implements IDisposable

    Private ReadOnly screen As Importadores
    Private ReadOnly opening As List(Of String)

    Public Sub New()
        Prepare("{""Importadores"":[{""CUITImpoExpo"":""30700000001"",""RazonSocial"":""IMPORTADORA OCHO SA"",""IVAADREDUCCION"":""1"",""GANANEXIMICION"":""2""}]}")
        screen = New Importadores(ConsDeclarationsTests.Desp)
        opening = Driving(Sub() screen.Show())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        screen.Dispose()
    End Sub

    Private Function Register(cuit As String) As List(Of String)
        screen.txtImpo.Text = cuit
        Return Driving(Sub() screen.btnAceptar.PerformClick())
    End Function

    <Fact>
    Public Sub RegisteredImporterIsListedAndStopped()
        Assert.Equal({"No se encontraron importadores/exportadores asociados a este despachante"}, opening)
        Register("30700000002")
        Assert.Equal({"¿Desea agregar el ImportadorExportador?", "Se registró correctamente el importador 30700000001"}, Register("30700000001"))

        Dim rows = screen.lvIMPO.Items.Cast(Of ListViewItem)().ToList()
        Assert.Equal({"30700000001", "IMPORTADORA OCHO SA", Constantes.MINIMO, Constantes.COMPLETO}, rows(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Take(4).Select(Function(s) s.Text))
        Assert.Equal({"30700000002", "", Constantes.COMPLETO}, rows(1).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Take(3).Select(Function(s) s.Text))

        rows(1).Checked = True
        Driving(Sub() screen.btnStop.PerformClick())
        Assert.Equal({"30700000001"}, screen.lvIMPO.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
    End Sub

    <Fact>
    Public Sub StoppingTheOnlyImporterEmptiesTheList()
        Register("30700000001")
        screen.lvIMPO.Items(0).Checked = True
        Driving(Sub() screen.btnStop.PerformClick())
        Assert.Empty(screen.lvIMPO.Items)
    End Sub

    <Fact>
    Public Sub EmptyOrNonNumericCuitIsRefused()
        Assert.Empty(Register(""))
        Assert.Equal(WelbeTo.ValidatorStrings.RequiredField("CUIT Nro."), screen.TextboxValidator1.ErrorProvider.GetError(screen.txtImpo))
        Assert.Empty(Register("30-7000000"))
        Assert.DoesNotContain("IMPO/registrar", Kept())
    End Sub

End Class
