Imports System.Globalization
Imports System.IO
Imports DraftReader
Imports WelbeTo

''' <summary>
''' Reading draft interface files (.TXT) with the program's reader LeeArchivoInterfaz, step by step in
''' ProcessFile's order, against the SIM database of the SQL Server stand-in (SIM_CONNECTION). Each test
''' first puts the catalogue rows of a test destination (ISTA TR13, office 913) there.
''' </summary>
<Collection("i13")>
Public Class ProcessFileTests
    Implements IDisposable

    Friend Shared ReadOnly Connection As String = If(Environment.GetEnvironmentVariable("SIM_CONNECTION"),
        "Data Source=127.0.0.1,1433;Initial Catalog=KitSQL;User ID=sa;Password=KitSQL.1;")

    ''' <summary>A valid draft: the header (DDT) and two items (ART).</summary>
    Friend Const Draft As String = "[DDT]
ISTA=TR13
CDDTBUR=913
CDDTAGR=20123456786
NDDTIMMIOE=30712345671
LDDTNOMIOE=IMPORTADORA DE PRUEBA
QDDTREGSUS=1
[ART]
NARTEXT=0001
CARTTYP=T13
IESPNCE=8471.30.12.000B
LISTA=MONITOR
[ART]
NARTEXT=0002
CARTTYP=T13
IESPNCE=8471.30.12.000B
"

    Private ReadOnly previous As CultureInfo = CultureInfo.CurrentCulture
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "wb13-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        CultureInfo.CurrentCulture = New CultureInfo("es-AR")
        AppGlobals.ConectionString = Connection
        Directory.CreateDirectory(folder)
        FillCatalogues()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CultureInfo.CurrentCulture = previous
        Directory.Delete(folder, True)
    End Sub

    ''' <summary>The destination TR13 at office 913: its regime (STA), office (BUR), codes (PTR) and the
    ''' indicators of its header (GEN) and items (GEA): O required, F optional, P forbidden.</summary>
    Friend Shared Sub FillCatalogues()
        Dim f = Function(n As Integer) String.Join(", ", Enumerable.Repeat("'F'", n))
        Call New Database(Connection, Nothing).ModifyInDB(New List(Of String) From {
            "DELETE FROM DDT WHERE IDDT LIKE '__913TR13%'", "DELETE FROM ART WHERE IDDT LIKE '__913TR13%'",
            "DELETE FROM PRM WHERE CPRMPARAM = 'FecUltCx'", "INSERT INTO PRM (CPRMPARAM, CPRMVAL) VALUES ('FecUltCx', '15/03/2024')",
            "DELETE FROM STA WHERE ISTA = 'TR13'",
            "INSERT INTO STA (ISTA, CSTAIMPEXP, CSTAINGBT, CSTASUSPEN, CSTASUSTRS, CSTADEPALM, CSTAREGZF, CSTATIPZF, LSTA, DSTAEFF, DSTAFIN) " &
                "VALUES ('TR13', 'I', 'N', 'N', 'N', 'N', 'N', 'N', 'IMPORTACION DE PRUEBA', '2000-01-01', '2100-01-01')",
            "DELETE FROM BUR WHERE CBUR = '913'", "INSERT INTO BUR VALUES ('913', 'ADUANA DE PRUEBA', '2000-01-01', '2100-01-01')",
            "DELETE FROM PTR WHERE CPTRNAT LIKE 'T13%'",
            "INSERT INTO PTR VALUES ('ESN', 3, 'T13Z', 'ZF'), ('TABON', 1, 'T13A', 'AF'), ('TIPEMS', 3, 'T13I', 'IN'), ('TIPEMS', 2, 'T13E', 'EX'), ('TART', 1, 'T13', 'ITEM')",
            "DELETE FROM GEN WHERE ISTA = 'TR13'",
            $"INSERT INTO GEN VALUES ('TR13', 'F', 'O', 'O', 'O', {f(28)}, '2000-01-01', '2100-01-01', 'F', 'P', 'P', 'P')",
            "DELETE FROM GEA WHERE ISTA = 'TR13'",
            $"INSERT INTO GEA VALUES ('TR13', 'F', 'T13', 'O', {f(19)}, 'P', {f(3)}, '2000-01-01', '2100-01-01', 'P', 'F', 'P', {f(7)})"})
    End Sub

    ''' <summary>Writes the draft for the reader.</summary>
    Private Function Write(text As String) As String
        Dim file = Path.Combine(folder, "DRAFT.TXT")
        IO.File.WriteAllText(file, text, System.Text.Encoding.Default)
        Return file
    End Function

    ''' <summary>Reads the draft as ProcessFile does: each step runs while no error is listed.</summary>
    Friend Shared Function Check(file As String, Optional externalId As String = Nothing) As LeeArchivoInterfaz
        Dim reader As New LeeArchivoInterfaz()
        reader.Read(file)
        If reader.ListOfErrors.Count > 0 OrElse Not (reader.VerificaTablas() AndAlso reader.VerificarCampos() AndAlso reader.VerificarDatos()) Then Return reader
        reader.VerificarDestinacion(String.Empty, "913", externalId)
        reader.VerificarInfoComplementaria()
        reader.VerificarTerceros()
        reader.VerificarBultos()
        reader.VerificarDocumentos()
        reader.VerificarIngresosBrutos()
        If reader.ListOfErrors.Count > 0 Then Return reader
        reader.VerificarCCM()
        reader.VerificarDCM()
        For Each item In reader.ItemsToVerify()
            reader.VerificarDatosItem(item, Nothing)
            reader.VerificarCCM(item)
            reader.VerificarInfoComplementaria(item)
            reader.VerificarVentajas(item)
            reader.VerificarDocumentos(item)
            reader.VerificarSubitems(item)
            reader.VerificarCancelaciones(item)
        Next
        Return reader
    End Function

    ''' <summary>Main opens ProcessFile on the draft's full path in a folder with lower-case letters, with the
    ''' destination office, as Reflex hands over its download. The test plays the Kit's main window.</summary>
    <Fact>
    Public Sub ValidDraftIsSavedAndShownAsOK()
        Dim row = FirstResultRow(Sub(main) main.DeterminateReadFileOption(Write(Draft), "913"))
        Dim iddt = row.SubItems(1).Text
        Assert.Equal({"DRAFT.TXT", iddt, "OK"}, row.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
        Assert.Equal(System.Drawing.Color.Green, row.ForeColor)

        Assert.Matches("^24913TR13[0-9]{6}@$", iddt)
        Dim db As New Database(Connection, Nothing)
        Dim ddt = db.QueryDB(Of DDT)($"SELECT * FROM DDT WHERE IDDT = '{iddt}'").Single()
        Assert.Equal({"20123456786", "30712345671", "IMPORTADORA DE PRUEBA", "I"}, {ddt.CDDTAGR, ddt.NDDTIMMIOE, ddt.LDDTNOMIOE, ddt.CDDTSTUDEV})
        Dim items = db.QueryDB(Of ART)($"SELECT * FROM ART WHERE IDDT = '{iddt}' ORDER BY NART")
        Assert.Equal({"0001", "0002"}, items.Select(Function(a) a.NART))
        Assert.Equal("8471.30.12.000B", items(0).IESPNCE)
    End Sub

    ''' <summary>A cancel pressed in an earlier run of the screen stops nothing of the next run.</summary>
    <Fact>
    Public Sub RunAfterACancelStillSaves()
        Dim row = FirstResultRow(Sub(main)
                                     Dim screen As New ProcessFile(Write(Draft), "913", Nothing, Nothing)
                                     screen.GetType().GetMethod("btnCancel_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(screen, {Nothing, EventArgs.Empty})
                                     main.OpenChildForm(screen)
                                 End Sub)
        Assert.Equal("OK", row.SubItems(2).Text)
    End Sub

    ''' <summary>
    ''' Plays the Kit's main window for a premium user, lets open show ProcessFile from Main, and gives the
    ''' first row of the results that Main then shows.
    ''' </summary>
    Private Function FirstResultRow(open As Action(Of WelbeTo.Main)) As ListViewItem
        Prepare("{}")
        AppGlobals.IsPremium = True
        Dim manager = KitOperations.ValidationManager, main = WelbeTo.My.MyProject.Forms.Main
        Try
            Using kit As New Form With {.Text = "SIM Versión"}
                kit.Show()
                KitOperations.ValidationManager = New KitWindowManager.ValidationManager(New KitWindowManager.ExecutionParameters With {
                    .AppConfig = New KitWindowManager.Config.AppConfig With {.ConnectionStringNet = Connection}}, Logging.LogUtils.LoggerKitWindowManager())
                Assert.Empty(Driving(Sub()
                                         main.Show()
                                         open(main)
                                         WaitFor(Function() TypeOf main.PanelDesktop.Tag Is ViewProcessFile)
                                     End Sub))
                Return Assert.IsType(Of ViewProcessFile)(main.PanelDesktop.Tag).lvFiles.Items(0)
            End Using
        Finally
            main.Dispose()
            WelbeTo.My.MyProject.Forms.Main = Nothing
            KitOperations.ValidationManager = manager
            AppGlobals.IsPremium = False
        End Try
    End Function

    <Theory>
    <InlineData("LDDTNOMIOE=IMPORTADORA DE PRUEBA" & vbCrLf, "", "Debe indicar un valor para el campo LDDTNOMIOE de la tabla DDT.")>
    <InlineData("QDDTREGSUS=1", "QDDTREGSUS=1X", "El valor 1X indicado en el campo QDDTREGSUS de la tabla DDT debe ser numérico. Línea Nº 7.")>
    <InlineData("QDDTREGSUS=1", "QDDTREGSUS=1" & vbCrLf & "DDDTDJV=2024-03-15", "La fecha indicada en el campo DDDTDJV de la tabla DDT no tiene el formato correcto. Línea Nº 8.")>
    <InlineData("[ART]", "[TRC]" & vbCrLf & "CTRCNUMDOC=1" & vbCrLf & "[TRC]" & vbCrLf & "CTRCNUMDOC=1" & vbCrLf & "[ART]", "Existen registros repetidos en la tabla TRC")>
    <InlineData("NARTEXT=0002", "NARTEXT=0003", "El número de item indicado no es correlativo. Línea Nº 14.")>
    <InlineData("NARTEXT=0002", "NARTEXT=3", "El número de item indicado no es correlativo. Línea Nº 14.")>
    <InlineData("QDDTREGSUS=1", "QDDTREGSUS=1" & vbCrLf & "DDDTDJV=31/02/2024", "La fecha indicada en el campo DDDTDJV de la tabla DDT no tiene el formato correcto. Línea Nº 8.")>
    <InlineData("IESPNCE=8471.30.12.000B" & vbCrLf & "LISTA", "IESPNCE=8471.30.12.000C" & vbCrLf & "LISTA", "84 - Dígito verificador inválido de la posición arancelaria. Línea Nº 11.")>
    <InlineData("CDDTAGR=20123456786", "CDDTAGR=20123456780", "El valor 20123456780 indicado en el campo CDDTAGR de la tabla DDT, no es un CUIT válido. Línea Nº 4.")>
    <InlineData("IESPNCE=8471.30.12.000B" & vbCrLf & "LISTA", "IESPNCE=8471-30-12-000B" & vbCrLf & "LISTA", "83 - Formato inválido de la posición arancelaria Línea Nº 11.")>
    <InlineData("LISTA=MONITOR", "LISTA=MONITOR" & vbCrLf & "QARTUNTDCL=10" & vbCrLf & "[SBT]" & vbCrLf & "ISBT=0001" & vbCrLf & "QSBTUNTDCL=2" & vbCrLf & "[SBT]" & vbCrLf & "ISBT=0002" & vbCrLf & "QSBTUNTDCL=3",
                "La suma del monto QSBTUNTDCL de los subitems, no es igual al campo QARTUNTDCL del item.")>
    Public Sub FaultyDraftIsReportedWithItsLine(find As String, replacement As String, expected As String)
        Dim text = Draft.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
        Assert.Contains(find, text)
        Dim reader = Check(Write(text.Replace(find, replacement)))
        Assert.Equal(expected, reader.ListOfErrors.Single().Descripcion)
    End Sub

    ''' <summary>With the items' tax advantages (SRG) required, a draft that gives each item its SRG record passes.</summary>
    <Fact>
    Public Sub RequiredAdvantagesAreFoundUnderTheirItem()
        Call New Database(Connection, Nothing).ModifyInDB(New List(Of String) From {
            "UPDATE GEA SET ISRG = 'O' WHERE ISTA = 'TR13'", "DELETE FROM VEN WHERE CVEN = 'V1'",
            "INSERT INTO VEN VALUES ('V1', 'VENTAJA DE PRUEBA', 'V1', 'V1', '2000-01-01', '2100-01-01')"})
        Dim srg = vbCrLf & "ISRG=1" & vbCrLf & "[SRG]" & vbCrLf & "NART=1" & vbCrLf & "CSRG=V1"
        Assert.Empty(Check(Write(Draft.Replace("LISTA=MONITOR", "LISTA=MONITOR" & srg) & srg.Replace("NART=1", "NART=2"))).ListOfErrors)
    End Sub

    ''' <summary>With subitems and complementary data allowed, records that leave out a field are reported, and a
    ''' zero quantity or a suffix of letters is taken without a failure.</summary>
    <Fact>
    Public Sub SubitemsAndComplementaryDataMissingAFieldAreReported()
        Call New Database(Connection, Nothing).ModifyInDB(New List(Of String) From {"UPDATE GEA SET ISBT = 'F', ICPL = 'F' WHERE ISTA = 'TR13'"})
        Dim sbt = Function(number As String) $"{vbCrLf}[SBT]{vbCrLf}NART=0001{vbCrLf}{number}MSBTFOB=10{vbCrLf}QSBTUNTDCL=0{vbCrLf}CSBTSVL=XYAB-XY01"
        Dim text = Draft.Remove(Draft.LastIndexOf("[ART]")).Replace("LISTA=MONITOR", $"LISTA=MONITOR{vbCrLf}[CPL]{vbCrLf}NART=0001{vbCrLf}ICPLDIF=D{vbCrLf}MCPL=1" & sbt("ISBT=0001" & vbCrLf) & sbt(""))
        Assert.Equal({"Debe indicar un valor para el campo CCPL de la tabla CPL.", "Debe indicar un valor para el campo ISBT de la tabla SBT."},
                     Check(Write(text)).ListOfErrors.Select(Function(e) e.Descripcion))
    End Sub

    ''' <summary>Under a regime that cancels items, a cancellation (DCN) without its item or cancelled
    ''' declaration is reported.</summary>
    <Fact>
    Public Sub CancellationWithoutItsItemIsReported()
        Call New Database(Connection, Nothing).ModifyInDB(New List(Of String) From {"UPDATE STA SET CSTASUSPEN = 'T13Z' WHERE ISTA = 'TR13'"})
        Dim reader = Check(Write(Draft.Remove(Draft.LastIndexOf("[ART]")) & $"[DCN]{vbCrLf}QDCNAPU=1"))
        Assert.Equal({"Debe indicar un valor para el campo NDCNART de la tabla DCN."}, reader.ListOfErrors.Select(Function(e) e.Descripcion))
    End Sub

End Class
