Imports System.IO
Imports System.Reflection
Imports WelbeTo

''' <summary>
''' The Reflex screens against the backend stand-in (StandIns: a port and data file of this process),
''' and the SIM database holding the test destination of ProcessFileTests (regime TR13, office 913).
''' A watch timer closes the message boxes the screens open and records their text.
''' </summary>
<Collection("i13")>
Public Class ReflexTests
    Implements IDisposable

    Private Const Declaration As String = "24913TR13000007A"
    Private ReadOnly messages As New List(Of String)

    Public Sub New()
        ProcessFileTests.FillCatalogues()
        ' The screen lists every regime in force, and the regimes other classes leave in the shared
        ' database (KitWindowManager.Tests' KW01, UpdateCsvTests' UC14) lack the description each has in the Kit.
        Sim("UPDATE STA SET LSTA = ISTA WHERE LSTA IS NULL")
        Dim zip As New MemoryStream()
        Using file As New Ionic.Zip.ZipFile()
            file.AddEntry("R" & Declaration & ".TXT", ProcessFileTests.Draft)
            file.Save(zip)
        End Using
        Prepare(Newtonsoft.Json.JsonConvert.SerializeObject(New With {
            .ReflexDeclaraciones = {New With {.Iddt = Declaration, .Aduana = "913", .Transferida = "N", .Message = "La declaración no fue transferida."}},
            .ReflexArchivos = {New With {.DeclaracionOriginal = Declaration, .PathArchivo = "/generados", .NombreArchivo = "R" & Declaration & ".zip",
                                         .Contenido = Convert.ToBase64String(zip.ToArray())}}}))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        AppGlobals.IsPremium = False
    End Sub

    ''' <summary>Shows the screen and runs the user's steps while message boxes are closed and recorded.</summary>
    Private Sub Run(screen As Form, steps As Action)
        Using watch As New Timer With {.Interval = 100}
            AddHandler watch.Tick, Sub()
                                       For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible).ToList()
                                           messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                                           box.Hide()
                                           box.DialogResult = DialogResult.OK
                                       Next
                                   End Sub
            watch.Start()
            Try
                screen.Show()
                Application.DoEvents()
                steps()
            Finally
                screen.Dispose()
            End Try
        End Using
    End Sub

    ''' <summary>What the user does when leaving the box: its Validated handler runs.</summary>
    Private Shared Sub Leave(box As TextBox)
        GetType(Control).GetMethod("OnValidated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
    End Sub

    Private Function Kept(route As String) As Newtonsoft.Json.Linq.JToken
        Return Newtonsoft.Json.Linq.JObject.Parse(StandIns.Kept())("/WelbeToCoreEncrypt/Reflex/" & route)
    End Function

    <Fact>
    Public Sub TransferGoesToTheCuitGivenAndIsRefusedWithoutOne()
        Using form As New ReflexTransferirForm("20123456786", "913")
            Run(form, Sub()
                          Assert.Equal("913", form.cboAduana.SelectedValue)
                          form.txtIDDT.Text = Declaration
                          Leave(form.txtIDDT)
                          Assert.False(form.btnConfirmar.Visible)
                          form.txtCuit.Text = "30712345671"
                          Leave(form.txtIDDT)
                          form.btnConfirmar.PerformClick()
                          Application.DoEvents()
                      End Sub)
        End Using
        Dim transfer = Kept("Transferir").Single()
        Assert.Equal({Declaration, "20123456786", "30712345671"}, {transfer("Declaracion"), transfer("CUITDespachante"), transfer("CUITDestino")}.Select(Function(t) CStr(t)))
        Assert.Equal({"La declaración se transfirió."}, messages)
    End Sub

    <Fact>
    Public Sub TransferredDeclarationIsGeneratedDownloadedAndRead()
        AppGlobals.IsPremium = True
        Dim extracted = Path.Combine(Constantes.getcPathSalidaTMP(), "R" & Declaration & ".TXT")
        IO.File.Delete(extracted)
        Using form As New ReflexForm("20123456786", "913")
            Run(form, Sub()
                          form.txtIDDT.Text = Declaration
                          Leave(form.txtIDDT)
                          form.txtIdent.Text = "REFLEX-1"
                          form.btnConfirmar.PerformClick()
                          Application.DoEvents()
                      End Sub)
        End Using
        Dim generated = Kept("GenerarArchivo").Single()
        Assert.Equal({Declaration, "20123456786"}, {generated("DeclaracionOriginal"), generated("CUITUsuario")}.Select(Function(t) CStr(t)))
        ' The unzipped file is handed to Main, which opens ProcessFile on it (reading it there needs the Kit).
        Dim main = WelbeTo.My.MyProject.Forms.Main
        Assert.Single(main.PanelDesktop.Controls.OfType(Of ProcessFile)())
        main.Dispose()
        WelbeTo.My.MyProject.Forms.Main = Nothing
        Dim reader = ProcessFileTests.Check(extracted, "REFLEX-1")
        Assert.Empty(reader.ListOfErrors)
        reader.SaveInDatabase()
        Assert.Equal("REFLEX-1", New DraftReader.Database(ProcessFileTests.Connection, Nothing).QueryDB(Of DraftReader.DDT)($"SELECT * FROM DDT WHERE IDDT = '{reader.IDDT}'").Single().IEXT)
    End Sub

    ''' <summary>The file of the declarations followed, left empty by a write cut short: none followed.</summary>
    <Fact>
    Public Sub EmptyFileOfFollowedDeclarationsHoldsNone()
        Dim followed = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "WelbeTo", WelbeTo.My.Resources.Cadenas.fileReflex)
        Directory.CreateDirectory(Path.GetDirectoryName(followed))
        File.WriteAllText(followed, "")
        Assert.Empty(StatusDeclarations.LoadDeclarations())
        File.Delete(followed)
    End Sub

End Class
