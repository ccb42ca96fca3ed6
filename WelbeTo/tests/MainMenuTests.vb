Imports System.IO
Imports System.Reflection
Imports DraftReader
Imports WelbeTo

''' <summary>
''' Main's menu behind the licence check: the state a granted licence leaves (the SIM connection and
''' database, the menu enabled, the Reflex option) is set as the licence answer would set it; each
''' button asks for its input and opens its screen with the arguments its handler passes.
''' </summary>
<Collection("Screens")>
Partial Public Class MainMenuTests
    Implements IDisposable

    Private Const Desp As String = "20171717176"
    Private Const Iddt As String = "24017IC04000017A"
    Private ReadOnly main As New Main()

    Public Sub New()
        Prepare("{}")
        Sim("DELETE FROM DDT WHERE CDDTBUR = 'T17'", $"INSERT INTO DDT (IDDT, CDDTAGR, CDDTBUR) VALUES ('{Iddt}', '{Desp}', 'T17')")
        main.Show()
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        GetType(Main).GetField("oDatabase", flags).SetValue(main, New Database(Connection, Nothing))
        GetType(Main).GetField("IsReflex", flags).SetValue(main, True)
        GetType(Main).GetMethod("ShowOptionsApp", flags).Invoke(main, {True})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        main.Close()
        main.Dispose()
    End Sub

    ''' <summary>Clicks the button (its submenu open) and types input into the dialog it asks with.</summary>
    Private Function Click(button As String, input As String) As List(Of String)
        Dim b = AllControls(main).OfType(Of Button)().Single(Function(c) c.Name = button)
        b.Parent.Visible = True
        Assert.True(b.Enabled, button)
        Return Driving(Sub() b.PerformClick(),
                       Sub(dialog)
                           Dim box = TryCast(dialog, InputBoxForm)
                           If box Is Nothing Then dialog.Close() : Return
                           If input Is Nothing Then box.btnExit.PerformClick() : Return
                           box.txtInput.Text = input
                           box.btnAceptar.PerformClick()
                       End Sub)
    End Function

    <Theory>
    <InlineData("btnAVC", "AVC", "T17", Desp, "T17")>
    <InlineData("btnBUL", "Bultos", "T17", Desp, "T17")>
    <InlineData("btnImpo", "Importadores", "T17", Desp, Nothing)>
    <InlineData("btnClone", "CloneDeclaration", "T17", Desp, "T17")>
    <InlineData("btnReflex", "ReflexForm", "T17", Desp, "T17")>
    <InlineData("btnTransfer", "ReflexTransferirForm", "T17", Desp, "T17")>
    <InlineData("btnValidate", "ValidateDDT", "T17", Desp, "T17")>
    <InlineData("btnInfo", "ViewReport", "T17", Desp, "T17")>
    <InlineData("btnDeposito", "Passage", "T17", Desp, "T17")>
    <InlineData("btnMensajes", "MSGConsulta", "T17", Desp, Nothing)>
    <InlineData("btnGarantias", "GARConsulta", "T17", Desp, "T17")>
    <InlineData("btnMasivo", "FastCharge", Iddt, Iddt, Nothing)>
    <InlineData("btnParticular", "IndividualLoad", Iddt, Iddt, Nothing)>
    <InlineData("btnPlanilla", "UpdateCsv", Iddt, Iddt, Nothing)>
    Public Sub ButtonOpensItsScreenWithItsArguments(button As String, screen As String, input As String, first As String, second As String)
        Click(button, input)

        Dim opened = CType(main.PanelDesktop.Tag, Form)
        Assert.Equal(screen, opened.GetType().Name)
        Dim values = opened.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly).Select(Function(f) TryCast(f.GetValue(opened), String)).ToList()
        If first IsNot Nothing Then Assert.Contains(first, values)
        If second IsNot Nothing Then Assert.Contains(second, values)
        ' The menu waits for the screen; the stop button gives it back.
        Assert.False(main.btnAVC.Enabled)
        Assert.True(main.btnDetener.Visible)

        ' The logo leaves the screen for the home state.
        Assert.Empty(Driving(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main.imgLogo, {EventArgs.Empty})))
        Assert.True(opened.IsDisposed)
        Assert.Equal(Etiquetas.Etiqueta126, main.lblFormTitle.Text)
    End Sub

    <Fact>
    Public Sub NoInputOrNoDeclarationOpensNothing()
        Click("btnAVC", Nothing)
        Click("btnBUL", "X99")
        Click("btnMasivo", Nothing)
        Assert.Null(main.PanelDesktop.Tag)
        Assert.True(main.btnAVC.Enabled)
    End Sub

    <Fact>
    Public Sub ExitAsksFirstAndResizeRepositions()
        Dim texts = Driving(Sub() main.btnExit.PerformClick(), answer:=DialogResult.No)
        Assert.Equal({WelbeTo.Resources.Language.QuestExit}, texts)
        Assert.True(main.Visible)

        main.Size = New Drawing.Size(1100, 700)
        Dim desk = main.PanelDesktop.ClientSize, logo = main.imgLogoPrincipal
        Assert.Equal((desk.Width - logo.Width) \ 2, logo.Left)
        Assert.Equal((desk.Height - logo.Height) \ 2, logo.Top)

        main.btnConsultas.PerformClick()
        Assert.Empty(Driving(Sub() GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main.PanelTitle, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})))
        Assert.True(main.PanelConsultas.Visible)
    End Sub

    ''' <summary>The Kit's VB6 command button, by the class name AutoIt knows it by.</summary>
    Private Class ThunderRT6CommandButton
        Inherits Button
    End Class

    ''' <summary>
    ''' The test plays the Kit (this process): its main window, the declaration's window and its print
    ''' window, with the print in IMP. TimerPDF asks the print options and saves the PDF of the partial
    ''' chosen there in the user's WelbeToPathImport folder.
    ''' </summary>
    <Fact>
    Public Sub TimerPdfSavesTheKitsPrintAsAskedInTheImportFolder()
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "wb-print-17")).FullName, pdf = Path.Combine(folder, "GEN_T17PRINT2.pdf")
        File.Delete(pdf)
        Environment.SetEnvironmentVariable("WelbeToPathImport", folder)
        RegistryConfig.SaveValue(RegistryConfig.RegistrySection.General, Settings.Key_PrintCheck, Settings.Si_DB)
        Sim("ALTER TABLE IMP DROP COLUMN IF EXISTS IsChecked", "DELETE FROM IMP", "INSERT INTO IMP (NRO_HOJA, TIPO, NRO_CAMPO, VALOR) VALUES " &
            $"(1, 0, '706', 'T17/PRINT'), (1, 0, '10078', '{Desp}'), (1, 0, '10015', 'PROVISORIO'), (3, 1, '1', 'A'), (5, 1, '1', 'B')")
        Try
            PlayingKit(New KitWindowManager.ExecutionParameters With {.AppConfig = New KitWindowManager.Config.AppConfig With {.ConnectionStringNet = Connection, .ConnectionStringVB6 = Connection}},
                       Sub()
                           Using kit As New Form With {.Text = "SIM Versión 9 - T17"}, ddt As New Form With {.Text = "DDT"}, prints As New Form With {.Text = "Impresiones"}
                               prints.Controls.Add(New ThunderRT6CommandButton With {.Text = "&Imprimir"})
                               kit.Show()
                               ddt.Show()
                               WaitFor(Function() KitOperations.ValidationManager.GetApplicationWindows().ContainsKey(ddt.Handle))
                               prints.Show()
                               Assert.Empty(Driving(Sub()
                                                        main.TimerPDF.Start()
                                                        WaitFor(Function() File.Exists(pdf))
                                                    End Sub, Sub(f)
                                                                 Dim options = CType(f, PrintOptions)
                                                                 options.cboParcialInicial.SelectedIndex = 1
                                                                 options.cboParcialHasta.SelectedIndex = 1
                                                                 options.btnPDF.PerformClick()
                                                             End Sub))
                               prints.Close()
                               WaitFor(Function() Not AppGlobals.GetIfRunnigThread())
                           End Using
                       End Sub)
        Finally
            main.TimerPDF.Stop()
            Regedit.RegBorraKey(Regedit.APL.WELBETO, Settings.Key_PrintCheck)
        End Try
        Assert.Equal(5, PdfSharp.Pdf.IO.PdfReader.Open(pdf, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import).PageCount)
    End Sub

End Class
