Imports System.Drawing
Imports WelbeTo

''' <summary>
''' MOASIMIs: the SIMIs that customs received (what the backend stand-in's data holds), listed for
''' dates or identifiers with their alert colours, and the interventions of one.
''' </summary>
<Collection("Screens")>
Public Class MOASIMIsTests

    Const Cuit As String = "20123456786"

    ''' <summary>S1 in force with its LNA due in 10 days, before the SIMI, and its MLC date in 20; S2
    ''' cancelled with the same LNA date; S3 made official 60 days ago. Two interventions of S1.</summary>
    Private Shared Function Data() As String
        Dim d = Function(days As Integer) Date.Today.AddDays(days).ToString("yyyy-MM-ddT00:00:00")
        Dim simi = Function(id As String, state As String, official As Integer) $"{{""Iddtext"": ""{id}"", ""CuitDespachante"": ""{Cuit}"", ""CuitImpoExpo"": ""30712345671"", ""Estado"": ""{state}"", " &
            $"""FechaOficializacion"": ""{d(official)}"", ""FechaVencimientoSIMI"": ""{d(100)}"", ""IndicadorLNA"": ""S"", ""FechaVencimientoLNA"": ""{d(10)}"", ""FechaMLC"": ""{d(20)}"", ""FechaUltimaActualizacion"": ""{d(0)}""}}"
        Return $"{{""SIMIs"": [{simi("24001SIMI000001A", "OFICIALIZADA", -10)}, {simi("24001SIMI000002B", ESTADO_SIMI_02, -20)}, {simi("24001SIMI000003C", "OFICIALIZADA", -60)}], " &
            $"""SIMIIntervenciones"": [{{""Iddtext"": ""24001SIMI000001A"", ""CodigoIntervencion"": ""SENASA"", ""EstadoIntervencion"": ""{ITEM_ESTADO_INTEVENCION_ALTA}"", ""DescripcionEstado"": ""BLOQUEO"", ""FechaInicioBloqueo"": ""{d(-5)}""}}, " &
            $"{{""Iddtext"": ""24001SIMI000001A"", ""CodigoIntervencion"": ""INAL"", ""EstadoIntervencion"": ""{ITEM_ESTADO_INTEVENCION_BAJA}"", ""DescripcionEstado"": ""LIBERADA""}}, " &
            $"{{""Iddtext"": ""24001SIMI000002B"", ""CodigoIntervencion"": ""ANMAT"", ""EstadoIntervencion"": ""{ITEM_ESTADO_INTEVENCION_ALTA}""}}]}}"
    End Function

    Private Shared Function Rows(screen As MOASIMIs) As Dictionary(Of String, ListViewItem)
        Return screen.lvSIMI.Items.Cast(Of ListViewItem).ToDictionary(Function(i) i.Text)
    End Function

    <Fact>
    Public Sub ListedForDatesWithAlertColoursAndInterventionsOfOneShown()
        Prepare(Data())
        Using screen As New MOASIMIs(Cuit, "001")
            screen.Show()
            Assert.Empty(Driving(Sub() screen.btnConsultar.PerformClick()))
            WaitFor(Function() screen.lvSIMI.Items.Count > 0)
            Dim s = Rows(screen)
            Assert.Equal({"24001SIMI000001A", "24001SIMI000002B"}, s.Keys.OrderBy(Function(k) k))
            Dim inForce = s("24001SIMI000001A")
            Assert.Equal("S - " & Date.Today.AddDays(10).ToString("dd/MM/yyyy"), inForce.SubItems(9).Text)
            Assert.Equal(Color.Orange, inForce.SubItems(9).ForeColor)
            Assert.Equal(("10", Color.Red), (inForce.SubItems(10).Text, inForce.SubItems(10).ForeColor))
            Assert.Equal(Color.Green, inForce.SubItems(14).ForeColor)
            ' A cancelled SIMI has no deadline alerts.
            Assert.NotEqual(Color.Orange, s("24001SIMI000002B").SubItems(9).ForeColor)
            Assert.Equal("", s("24001SIMI000002B").SubItems(10).Text)
            Assert.True(screen.lblFechaUltimaActualizacion.Visible)

            Dim interventions As New List(Of ListViewItem)
            Driving(Sub() PresentLNATests.DoubleClick(inForce), Sub(f)
                                                                               Dim lv = CType(f, MOASIMIsIntervenciones).lvBloqueos
                                                                               WaitFor(Function() lv.Items.Count > 0)
                                                                               interventions.AddRange(lv.Items.Cast(Of ListViewItem))
                                                                               f.Close()
                                                                           End Sub)
            Assert.Equal({"INAL", "SENASA"}, interventions.Select(Function(i) i.Text))
            Assert.Equal({Color.Green, Color.Red}, interventions.Select(Function(i) i.SubItems(0).ForeColor))
            Assert.Equal($"{ITEM_ESTADO_INTEVENCION_ALTA} - BLOQUEO", interventions(1).SubItems(1).Text)

            ' One SIMI in force, checked, is presented in PresentLNA with its identifier.
            Dim check = Sub(ids As String()) screen.lvSIMI.Items.Cast(Of ListViewItem).ToList().ForEach(Sub(i) i.Checked = ids.Contains(i.Text))
            check({"24001SIMI000001A", "24001SIMI000002B"})
            Assert.Equal({STR_ALERT_ONLY_ONE_SELECTED}, Driving(Sub() screen.btnPresentarLNA.PerformClick()))
            check({"24001SIMI000002B"})
            Assert.Equal({STR_ALERT_WRONG_STATE}, Driving(Sub() screen.btnPresentarLNA.PerformClick()))
            check({"24001SIMI000001A"})
            Dim presented As String = Nothing
            Driving(Sub() screen.btnPresentarLNA.PerformClick(), Sub(f)
                                                                     presented = CType(f, PresentLNA).txtIDDT.Text
                                                                     f.Close()
                                                                 End Sub)
            Assert.Equal("24001SIMI000001A", presented)
        End Using
    End Sub

    <Fact>
    Public Sub RangeOverNinetyTwoDaysRefusedUnlessIdentifiersGivenAndBadIdentifierRefused()
        Prepare(Data())
        Using screen As New MOASIMIs(Cuit, "001")
            screen.Show()
            screen.dtpFDesde.Value = screen.dtpFHasta.Value.AddDays(-93)
            Assert.Equal({STR_DATE_DIFF}, Driving(Sub() screen.btnConsultar.PerformClick()))
            Assert.DoesNotContain("ConsultarTodasLasSIMIs", Kept())

            screen.txtIDDT.Text = "24001SIMI000003C" & vbCrLf & "24001SIMI00000X"
            Assert.Equal({String.Format(STR_INVALID_IDDT, "24001SIMI00000X")}, Driving(Sub() screen.btnConsultar.PerformClick()))

            screen.txtIDDT.Text = "24001SIMI000003C"
            Assert.Empty(Driving(Sub() screen.btnConsultar.PerformClick()))
            WaitFor(Function() screen.lvSIMI.Items.Count > 0)
            Assert.Equal({"24001SIMI000003C"}, Rows(screen).Keys)
        End Using
    End Sub

End Class
