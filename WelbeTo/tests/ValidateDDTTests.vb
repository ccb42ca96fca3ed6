Imports System.IO
Imports System.Reflection
Imports WelbeTo
Imports R = WelbeTo.My.Resources.Resources

''' <summary>
''' Validating declarations through the Kit (ValidateDDT, as Main's btnValidate opens it for the broker
''' and office) and printing them (PrintOptions, the PDF merge), against the SIM database. The Kit is
''' not running here: the jobs run until the Kit is asked for.
''' </summary>
<Collection("Screens")>
Public Class ValidateDDTTests
    Implements IDisposable

    Private Const Valid As String = "16T16IC01000001A", Invalid As String = "16T16IC01000002B", Profile As String = "T16 PERFIL"
    Private ReadOnly screen As ValidateDDT

    Public Sub New()
        Prepare("{}")
        If KitOperations.ValidationManager Is Nothing Then
            KitOperations.ValidationManager = New KitWindowManager.ValidationManager(New KitWindowManager.ExecutionParameters With {
                .AppConfig = New KitWindowManager.Config.AppConfig With {.ConnectionStringNet = Connection}}, Logging.LogUtils.LoggerKitWindowManager())
        End If
        KitOperations.ValidationManager.AddProfileName(Profile)
        Sim("DELETE FROM PRM WHERE CPRMPARAM = 'FecUltCx'", "INSERT INTO PRM (CPRMPARAM, CPRMVAL) VALUES ('FecUltCx', '15/03/2024')",
            "DELETE FROM ART WHERE IDDT LIKE '16T16%'", "DELETE FROM DDT WHERE IDDT LIKE '16T16%'",
            "INSERT INTO DDT (IDDT, IEXT, CDDTAGR, CDDTBUR, LDDTNOMIOE, LDDTNOMFOD, CDDTSTUSGG, CDDTSTUBUL, CDDTSTUDEV, DDDTOFICIA) VALUES " &
            $"('{Valid}', 'E1', 'T16AGR', 'T16', '2011', 'IMPO UNO', 'C', 'C', 'C', '2024-03-15'), ('{Invalid}', 'E2', 'T16AGR', 'T16', '2022', 'IMPO DOS', 'C', 'I', 'C', '2024-03-15')",
            $"INSERT INTO ART (NART, NARTEXT, IDDT, CARTETA, CARTSTUDEV) VALUES ('0001', '0001', '{Valid}', 'M', 'C'), ('0001', '0001', '{Invalid}', 'I', 'I')")
        screen = New ValidateDDT("T16AGR", "T16")
        screen.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        screen.Dispose()
        Regedit.RegBorraKey(Regedit.APL.WELBETO, Seleccionar_tipo_usuario)
        Regedit.RegBorraKey(Regedit.APL.WELBETO, "ModActivo")
    End Sub

    Private Function Row(iddt As String) As ListViewItem
        Return screen.lvDeclaration.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = iddt)
    End Function

    ''' <summary>Selects every row and picks the profile in SelectProfile, as the context menu does.</summary>
    Private Sub ChooseProfile()
        For Each item As ListViewItem In screen.lvDeclaration.Items
            item.Selected = True
        Next
        Driving(Sub() screen.SeleccionarPerfilToolStripMenuItem.PerformClick(),
                Sub(f)
                    Dim picker = CType(f, SelectProfile)
                    picker.lvPerfiles.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = Profile).Selected = True
                    picker.btnAceptar.PerformClick()
                End Sub)
    End Sub

    <Fact>
    Public Sub DeclarationsOfTheOfficeAreListedWithTheirStates()
        Assert.Equal({Valid, Invalid}, screen.lvDeclaration.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))
        Assert.Equal({"E2", Invalid, "2022", "IMPO DOS", R.DeclaracionEstadoValido, R.DeclaracionEstadoInvalido, ""},
                     Row(Invalid).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))
        Assert.Equal(R.DeclaracionEstadoValido, Row(Valid).SubItems(5).Text)
        Assert.True(screen.btnValidar.Enabled)
    End Sub

    <Fact>
    Public Sub ProfileIsChosenForInvalidDeclarationsOnly()
        ChooseProfile()
        Assert.Equal(Profile, Row(Invalid).SubItems(6).Text)
        Assert.Equal("", Row(Valid).SubItems(6).Text)

        ' Without a profile nothing is validated.
        screen.BorrarPerilSeleccionadoToolStripMenuItem.PerformClick()
        Assert.Equal({msg_6}, Driving(Sub() screen.btnValidar.PerformClick()))
    End Sub

    <Fact>
    Public Sub PrevalidationErrorsAreShownAndNoStopsTheRun()
        RegistryConfig.SaveValue(RegistryConfig.RegistrySection.General, Seleccionar_tipo_usuario, ModasActiva)
        RegistryConfig.SaveValue(RegistryConfig.RegistrySection.General, "ModActivo", Settings.Si_DB)
        ChooseProfile()
        Dim shown As String()() = Nothing
        Driving(Sub() screen.btnValidar.PerformClick(),
                Sub(f)
                    Dim errors = CType(f, ShowErrorsPreValidation)
                    shown = errors.lvShowErrors.Items.Cast(Of ListViewItem)().Select(Function(i) {i.Text, i.SubItems(1).Text}).ToArray()
                    errors.btnSalir.PerformClick()
                End Sub)
        Assert.Equal({New String() {Invalid, "El ítem 0001 no es válido."}}, shown)
        Assert.DoesNotContain("RegistrarUso", Kept())
    End Sub

    ''' <summary>A profile file of Solvelix with an empty first line is passed over on the way to the absent Kit.</summary>
    <Fact>
    Public Sub ValidationWithTheKitAbsentShowsItsMessageAndLeavesTheMenuUsable()
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "wb-prf-" & Guid.NewGuid().ToString("N"))).FullName
        File.WriteAllText(Path.Combine(folder, $"Perfil_DDT_{Invalid}.prf"), "")
        Dim key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(LibSIM.Constantes.RegSolvelix & LibSIM.Generales.PathPerfiles)
        key.SetValue(LibSIM.Generales.TubosFFMP, folder)
        ChooseProfile()
        Dim main = WelbeTo.My.MyProject.Forms.Main
        main.TimerLicencia.Stop()
        Try
            Dim shown = Driving(Sub()
                                    screen.btnValidar.PerformClick()
                                    WaitFor(Function() Not AppGlobals.GetIfRunnigThread())
                                End Sub)
            Assert.Equal({String.Format(R.generalException, WelbeTo.My.Labels.KITOFF)}, shown)
            Assert.Contains("RegistrarUso", Kept())
            Assert.True(main.btnFiles.Enabled)
        Finally
            WelbeTo.My.MyProject.Forms.Main = Nothing
            key.DeleteValue(LibSIM.Generales.TubosFFMP)
            key.Close()
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub ProgressDialogLoadsAndClosesWhenTheKitValidationIsGone()
        Dim progress As New ShowProgressValidation()
        progress.ShowDialog(Invalid, IntPtr.Zero)
        Assert.Equal($"Validating Declaration {Invalid}", progress.lblFormTitle.Text)
    End Sub

    <Fact>
    Public Sub PrintOptionsReturnWhatTheUserSetAndRefuseWrongRanges()
        Dim options As New PrintOptions()
        Dim messages = Driving(Sub() options.ShowDialog(Invalid, "PROVISORIO", 1, 5, 2, "20111111112"),
                               Sub(f)
                                   options.cboParcialInicial.SelectedIndex = 2
                                   options.cboParcialHasta.SelectedIndex = 1
                                   options.btnPDF.PerformClick()
                                   options.cboParcialHasta.SelectedIndex = 2
                                   options.txtHasta.Text = "6"
                                   options.btnPDF.PerformClick()
                                   options.rbItems.Checked = True
                                   options.btnPrint.PerformClick()
                                   options.txtReferencia1.Text = "REF1"
                                   options.txtName.Text = "DESPACHO_16"
                                   options.btnPDF.PerformClick()
                               End Sub)
        Assert.Equal({String.Format(LANG_WELBETO_ERROR_PARTIAL_INITIALXFINAL_EMPTY, 3, 2), String.Format(LANG_WELBETO_ERROR_PAGE_TO_INVALID_RANGE, 6, 5),
                      LANG_WELBETO_ERROR_NO_PRINTER_SELECTED}, messages)
        Assert.Equal(DialogResult.OK, options.DialogResult)
        Dim p = options.PrintProperties
        Assert.Equal({"1", "2", "2", "3", "3", "False"}, {p.DesdePages, p.HastaPages, p.CoverPages, p.PartialDesde, p.PartialHasta, p.HasPrint}.Select(Function(v) CStr(v)))
        Assert.Equal({Invalid, "20111111112", "PROVISORIO", "REF1", "DESPACHO_16"}, {p.Iddt, p.CuitImpo, p.Tipo, p.Reference, p.PDFName})
    End Sub

    <Fact>
    Public Sub CoverAndSubItemPdfsAreMergedIntoOne()
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "wb-16-pdf")).FullName
        Dim cover = Path.Combine(folder, "PROV_16.pdf"), subItems = Path.Combine(folder, "PROV_16_2.pdf")
        Dim print As New Impresion.CPrint()
        print.Init(Connection)
        print.SetHojaHasta = 5
        print.SetCaratulaHojas = 2
        print.PrintPDFCaratula(cover)
        print.PrintPDFSubItems(subItems)

        Dim merged As New PdfSharp.Pdf.PdfDocument()
        Dim merge = GetType(Main).Assembly.GetType("WelbeTo.PrinterToPDFService").GetMethod("Merge", BindingFlags.NonPublic Or BindingFlags.Static)
        merge.Invoke(Nothing, {merged, cover})
        merge.Invoke(Nothing, {merged, subItems})
        Assert.Equal(5, merged.PageCount)
    End Sub

End Class
