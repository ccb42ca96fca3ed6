Imports System.IO
Imports System.Text.RegularExpressions
Imports WelbeTo

''' <summary>
''' SIGEmbalaje as Main opens it for the broker and office: declarations linked to SENASA packaging
''' statements, sent to AFIP after the login, listed with their state, the statement's PDF downloaded
''' and the link deleted; the declarations and SENASA's answers are what the backend stand-in's data holds.
''' </summary>
<Collection("Screens")>
Public Class SIGEmbalajeTests

    Const Cuit As String = "20123456786"
    Const Iddt As String = "24001IC04000001A"

    ''' <summary>SENASA's answer for the link, and the list read again.</summary>
    Private Shared Sub Answered(screen As SIGEmbalaje, state As String)
        Dim data = Kept()
        Prepare(If(data.Contains("SenasaResultados"), Regex.Replace(data, """Estado"": ""[\w ]+""", $"""Estado"": ""{state}"""),
                   data.Replace("""SenasaDeclaraciones""", $"""SenasaResultados"": [{{""Iddtext"": ""{Iddt}"", ""Estado"": ""{state}"", ""Archivo"": ""JVBERi0=""}}], ""SenasaDeclaraciones""")))
        screen.btnRefresh.PerformClick()
        WaitFor(Function() screen.lvSenasaVincular.Items.Count > 0 AndAlso screen.lvSenasaVincular.Items(0).SubItems(5).Text = state)
        screen.lvSenasaVincular.Items(0).Checked = True
    End Sub

    <Fact>
    Public Sub LinkedSentListedPdfDownloadedAndDeleted()
        Prepare($"{{""SenasaDeclaraciones"": [{{""Iddtext"": ""{Iddt}"", ""CUITDespachante"": ""{Cuit}"", ""CUITImportador"": ""30712345671"", ""RazonSocialImportador"": ""IMPO SA"", ""FechaOficializacion"": ""2024-03-01T00:00:00"", ""TituloPuertoCompAerea"": ""GUIA"", ""TituloNroGuia"": ""123""}}]}}")
        Dim pdf = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".pdf")
        Using screen As New SIGEmbalaje(Cuit, "001")
            screen.Show()
            screen.txtDDJJSenasa.Text = "DDJJ77"
            ' An identification that fails the pattern is not looked up, and nothing is added.
            For Each typed In {"*24001", Iddt}
                screen.txtIDDT.Text = typed
                screen.ValidateChildren()
                screen.btnSIGInsertar.PerformClick()
                Assert.Equal(If(typed = Iddt, 1, 0), screen.lvDeclarationToVincular.Items.Count)
            Next
            Assert.Equal({Iddt, "DDJJ77", "30712345671", "IMPO SA", "01/03/2024", "", "GUIA 123"}, screen.lvDeclarationToVincular.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))

            Driving(Sub() screen.btnSave.PerformClick(), AddressOf RatifyAuthorshipTests.Login)
            Assert.Matches($"""DDJJSENASA"": ""DDJJ77""", Kept())
            Assert.Matches($"""Clave"": ""clave""", Kept())

            screen.TabControl.SelectedTab = screen.tpConsultarSIG
            WaitFor(Function() screen.lvSenasaVincular.Items.Count > 0)
            Assert.Equal({Iddt, "DDJJ77", ConstantResource.SenasaState.Pending}, {0, 4, 5}.Select(Function(i) screen.lvSenasaVincular.Items(0).SubItems(i).Text))

            ' With SENASA's appointment: not deleted, its statement downloaded.
            Answered(screen, ConstantResource.SenasaState.RecIniciada)
            Assert.Equal({MessageResources.ItemsWithRecIniciadaCanNotDelete}, Driving(Sub() screen.btnStop.PerformClick()))
            Assert.Equal({MessageResources.ContinueOnlyExportCsv, String.Format(MessageResources.FilesSuccessfullyDownloaded, Iddt)},
                         Driving(Sub() screen.btnDownload.PerformClick(), Sub(d) PresentLNATests.Choose(d, pdf)))
            Assert.Equal(Convert.FromBase64String("JVBERi0="), File.ReadAllBytes(pdf))
            File.Delete(pdf)

            Answered(screen, ConstantResource.SenasaState.Pending)
            Assert.Equal({MessageResources.ContinueOnlyDeleteVinculation, MessageResources.DataDeleted}, Driving(Sub() screen.btnStop.PerformClick()))
            WaitFor(Function() screen.lvSenasaVincular.Items.Count = 0)
            Assert.Empty(screen.lvSenasaVincular.Items)
        End Using
    End Sub

    <Fact>
    Public Sub EveryRowLinked()
        Dim ids = {Iddt, "24001IC04000002B"}
        Prepare($"{{""SenasaDeclaraciones"": [{String.Join(", ", ids.Select(Function(i) $"{{""Iddtext"": ""{i}"", ""CUITDespachante"": ""{Cuit}"", ""CUITImportador"": ""30712345671"", ""FechaOficializacion"": ""2024-03-01T00:00:00""}}"))}]}}")
        Using screen As New SIGEmbalaje(Cuit, "001")
            screen.Show()
            For Each id In ids
                screen.txtDDJJSenasa.Text = "DDJJ77"
                screen.txtIDDT.Text = id
                screen.ValidateChildren()
                screen.btnSIGInsertar.PerformClick()
            Next
            ' The login closed unanswered: the links stay saved, unsent.
            Driving(Sub() screen.btnSave.PerformClick(), Sub(f) f.Close())
            Assert.Equal(2, Regex.Matches(Kept(), """DDJJSENASA"": ""DDJJ77""").Count)
        End Using
    End Sub

    <Fact>
    Public Sub DeclarationTypedAfterALookupIsTheOneAdded()
        Dim ids = {Iddt, "24001IC04000002B"}
        Prepare($"{{""SenasaDeclaraciones"": [{String.Join(", ", ids.Select(Function(i) $"{{""Iddtext"": ""{i}"", ""CUITDespachante"": ""{Cuit}""}}"))}]}}")
        Using screen As New SIGEmbalaje(Cuit, "001")
            screen.Show()
            screen.txtDDJJSenasa.Text = "DDJJ77"
            For Each id In ids
                screen.txtIDDT.Text = id
                screen.ValidateChildren()
            Next
            screen.btnSIGInsertar.PerformClick()
            Assert.Equal(ids(1), screen.lvDeclarationToVincular.Items.Cast(Of ListViewItem).Single().Text)
        End Using
    End Sub

End Class
