Imports System.IO
Imports System.Reflection
Imports WelbeTo
Imports R = WelbeTo.My.Resources.ExportableResources

''' <summary>
''' The reports screen as Main's btnReportes opens it for a declaration: six CSV reports of the
''' declaration's rows in the SIM database; exporting needs the lowest role, Operador, which a user
''' with no role kept has.
''' </summary>
<Collection("Screens")>
Public Class ExportableTests
    Implements IDisposable

    Private Const Iddt As String = "24T08IC04000015A"
    Private ReadOnly screen As Exportable
    Private ReadOnly file As String = Path.GetTempFileName()

    Public Sub New()
        Prepare($"{{""Cotizaciones"":[{{""CodigoDivisa"":""DOL"",""FechaReferencia"":""{Today:dd/MM/yyyy}"",""CotizacionImpo"":1000}}]}}")
        Dim del = Function(t As String, k As String, v As String) $"DELETE FROM {t} WHERE {k} = '{v}'"
        Sim(del("DDT", "IDDT", Iddt), del("TPR", "IDDT", Iddt), del("ART", "IDDT", Iddt), del("SBT", "IDDT", Iddt), del("BUL", "IDDT", Iddt), del("CIB", "IDDT", Iddt), del("DIB", "IDDT", Iddt), del("DCN", "IDCN", Iddt),
            del("CPL", "ICPL", "C15"), del("DVD", "IDVD", "V15"), del("LQA", "ILIQ", "L15"),
            $"INSERT INTO DDT (IDDT, IDDTEXT, ISTA, ILIQ, IDVD, ICPL, CDDTAGR, CDDTBUR, CDDTPRD, NDDTIMMIOE, LDDTNOMIOE, LDDTNOMFOD, CDDTDEVFOB, MDDTFOB, CDDTDEVFLE, MDDTFLE, CDDTDEVASS, MDDTASS) VALUES ('{Iddt}', 'E15', 'IC04', 'L15', 'V15', 'C15', '20111111112', 'T08', 'P0', '30700000001', 'IMPORTADORA OCHO SA', 'VENDEDOR SA', 'DOL', 1000, 'DOL', 100, 'DOL', 10)",
            $"INSERT INTO TPR (IDDT, MTPRAJUINC, MTPRAJUDED) VALUES ('{Iddt}', 5, 2)",
            $"INSERT INTO ART (IDDT, NART, NARTEXT, IESPNCE, MARTFOB, QARTUNTDCL, QARTKGRNET, MARTUNITAR) VALUES ('{Iddt}', '0001', '1', '8703.23.10', 1000, 2, 950, 500)",
            $"INSERT INTO SBT (IDDT, NART, ISBT, MSBTFOB, QSBTUNTDCL, MSBTUNITAR) VALUES ('{Iddt}', '0001', '0000', 1000, 2, 500)",
            $"INSERT INTO BUL (IDDT, CBULEXT, CBULNATEMB, QBULUMMBRT) VALUES ('{Iddt}', 'CAJ', 'EMB', 1000)",
            $"INSERT INTO CIB (IDDT, CCIBEXENTO, CCIBINSCON, CCIBNUMINS) VALUES ('{Iddt}', 'N', 'S', '901')",
            "INSERT INTO CPL (ICPL, NART, CCPL, MCPL) VALUES ('C15', '0000', 'CPL1', 'DECLARADO'), ('C15', '0001', 'CPL2', 'DEL ITEM')",
            "INSERT INTO DVD (IDVD, NART, CDVDDOC, LDVDREFDOC) VALUES ('V15', '0000', 'FACT', 'F-0001'), ('V15', '0001', 'CERT', 'C-0001')",
            "INSERT INTO LQA (ILIQ, NART, CLQATAX, CLQATYP, CLQAMOTGAR, MLQABAS, QLQACOEFIC) VALUES ('L15', '0001', '010', 'P', 'IVA176', 1000, 21)")
        screen = New Exportable(Iddt)
        Driving(Sub() screen.Show())
        screen.txtDir.Text = file
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        screen.Dispose()
        IO.File.Delete(file)
    End Sub

    Private Function Report(run As Action) As String
        run()
        Return IO.File.ReadAllText(file)
    End Function

    ''' <summary>
    ''' Exports the report with the screen's button while the test plays the Kit (as
    ''' SharedResourcesTests does) with the declaration selected; returns the file written.
    ''' </summary>
    Private Function Export(report As Integer) As String
        Dim kitName = AppGlobals.KitExeName, manager = KitOperations.ValidationManager
        Try
            Using kit As New Form With {.Text = "SIM Versión 9 - T08 - " & Iddt}
                kit.Show()
                AppGlobals.KitExeName = Process.GetCurrentProcess().ProcessName
                KitOperations.ValidationManager = New KitWindowManager.ValidationManager(New KitWindowManager.ExecutionParameters With {.KitExeName = AppGlobals.KitExeName,
                    .AppConfig = New KitWindowManager.Config.AppConfig With {.ConnectionStringNet = Connection}}, Logging.LogUtils.LoggerKitWindowManager())
                WaitFor(Function() KitOperations.ValidationManager.GetApplicationWindows().ContainsKey(kit.Handle))
                screen.cboInforme.SelectedIndex = report
                screen.txtDir.Text = file
                Assert.Equal({R.Mg_Exp_Finish}, Driving(Sub() screen.btnModificar.PerformClick()))
            End Using
        Finally
            AppGlobals.KitExeName = kitName
            KitOperations.ValidationManager = manager
        End Try
        Return IO.File.ReadAllText(file)
    End Function

    Private Sub Hidden(name As String)
        GetType(Exportable).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(screen, Nothing)
    End Sub

    <Fact>
    Public Sub EachReportIsWrittenFromTheDeclarationsRows()
        Assert.Equal(6, screen.cboInforme.Items.Count)

        Dim general = Report(Sub() Hidden("ExportadosRapido"))
        Assert.Contains("P0;20111111112;30700000001 IMPORTADORA OCHO SA;VENDEDOR SA", general)
        Assert.Contains("CPL1;DECLARADO", general)
        Assert.Contains("F-0001", general)
        Assert.Contains($"{Iddt};1;""0000"";8703.23.10;""1000,000000""", general)

        Dim items = CStr(GetType(Exportable).GetMethod("GetItems", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(screen, Nothing))
        Assert.Contains("1;CERT;C-0001", items)
        Assert.Contains("1;CPL2;DEL ITEM", items)

        Dim autoliq = Report(AddressOf screen.GenerateInfAutoliquidacion)
        Assert.Contains("""0001"";""010"";""21,000000"";""1000,000000"";P;", autoliq)

        Dim summary = Report(AddressOf screen.GenerateInfResumenDeclaracion)
        Assert.Contains(R.Exp_R_DDT & Iddt, summary)
        Assert.Contains(R.DDT_Netos & ";;""950,00"";""-50,00""", summary)

        Dim vehicles = Report(AddressOf screen.GenerateInfImpuestosIntVehiculos)
        Assert.Contains(String.Format(R.Exp_G_Div, Today.ToShortDateString(), 1000), vehicles)
        Assert.Contains(R.Exp_N_Pos & "8703.23.10", vehicles)
        Assert.Contains(R.Exp_Lbl_VAdu8 & "690000,00", vehicles)

        Dim columns = Report(AddressOf screen.GenerateReportInColumns)
        Assert.Contains($"{Iddt};E15;IC04;T08", columns)
        Assert.Contains(R.Exp_S_Ln_Sbt & vbLf & "NART;ISBT;MSBTFOB", columns.Replace(vbCr, ""))
    End Sub

    <Fact>
    Public Sub ExportNeedsAReportAndAPathAndRunsWithNoRoleKept()
        Assert.Equal({R.Mg_Exp}, Driving(Sub() screen.btnModificar.PerformClick()))
        screen.cboInforme.SelectedIndex = 0
        screen.txtDir.Text = ""
        Assert.Equal({R.Mg_Exp_Path}, Driving(Sub() screen.btnModificar.PerformClick()))
        RegistryConfig.SaveValue(RegistryConfig.RegistrySection.General, "Rol", "")
        Assert.Contains("CPL1;DECLARADO", Export(0))
    End Sub

    <Fact>
    Public Sub DeclarationAndItemsShowACancellationUnderItsItem()
        Sim($"INSERT INTO DCN (IDCN, NDCNART, IDCNAPU, NDCNARTAPU, NDCNSBTAPU, QDCNAPU, NDCNORDEN) VALUES ('{Iddt}', '0001', '23001IC04000001X', 3, 0, 2, 1)")
        For Each choice In {0, 1}
            Assert.Contains("1;23001IC04000001X;", Export(choice))
        Next
    End Sub

    <Fact>
    Public Sub SummarySetsTheAdjustmentsAgainstTheirSumOverTheItems()
        Sim($"UPDATE ART SET MARTAJUINC = 4, MARTAJUDED = 3 WHERE IDDT = '{Iddt}'")
        Dim summary = Export(4)
        Assert.Contains(R.Exp_R_Ajustes_Int & ";""5,00"";""4,00"";""1,00""", summary)
        Assert.Contains(R.Exp_R_Ajustes_Ded & ";""2,00"";""3,00"";""-1,00""", summary)
    End Sub

End Class
