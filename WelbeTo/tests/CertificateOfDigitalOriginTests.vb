Imports System.IO
Imports WelbeTo

''' <summary>
''' CertificateOfDigitalOrigin as Main opens it for the broker: certificate XML files read, given an
''' importer, registered, sent to AFIP after the login, listed and stopped; the broker's importers are
''' what the backend stand-in's data holds.
''' </summary>
<Collection("Screens")>
Public Class CertificateOfDigitalOriginTests

    Const Cuit As String = "20123456786"

    <Fact>
    Public Sub XmlReadRegisteredSentListedAndStoppedAMalformedOneRefused()
        Prepare($"{{""ImportadoresConOperaciones"": [{{""ClienteID"": ""{Guid.Empty}"", ""CuitImportador"": ""30712345671"", ""CuitDespachante"": ""{Cuit}"", ""RazonSocial"": ""IMPO SA""}}]}}")
        Dim good = Path.GetTempFileName(), bad = Path.GetTempFileName()
        File.WriteAllText(good, "<?xml version=""1.0""?><Envelope><CertOrigin><CODEH><CODExporter><COD><FormA35><Exporter><ExporterCountry>BR</ExporterCountry>" &
                          "<ExporterBusinessName>EXPO LTDA</ExporterBusinessName></Exporter><Importer><ImporterBusinessName>IMPO SA</ImporterBusinessName></Importer></FormA35></COD></CODExporter>" &
                          "<CertificationEH><CertificateID>COD-1</CertificateID><CertificateDate>2024-03-01</CertificateDate></CertificationEH></CODEH></CertOrigin></Envelope>")
        File.WriteAllText(bad, "<Envelope><CertOrigin>")
        Using screen As New CertificateOfDigitalOrigin(Cuit)
            screen.Show()
            Dim add = Function(file As String)
                          Driving(Sub() screen.btnSelectFiles.PerformClick(), Sub(d) PresentLNATests.Choose(d, file))
                          screen.cboImporter.SelectedIndex = 0
                          screen.txtRef.Text = "REF1"
                          Return Driving(Sub() screen.btnCODInsertar.PerformClick())
                      End Function
            ' Shown as the screen shows any failure of the insert, with the file named.
            Assert.EndsWith(String.Format(SharedWords.CODExtraerDatos, bad), Assert.Single(add(bad)))
            Assert.Empty(screen.lvCodToRegister.Items)
            add(good)
            Assert.Equal({"COD-1", "BR", "IMPO SA", Cuit, "30712345671", "IMPO SA", "REF1", "2024-03-01", "EXPO LTDA"},
                         screen.lvCodToRegister.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Skip(1).Take(9).Select(Function(s) s.Text))

            Driving(Sub() screen.btnSave.PerformClick(), AddressOf RatifyAuthorshipTests.Login)
            Assert.Contains(Convert.ToBase64String(File.ReadAllBytes(good)), Kept())
            Assert.Matches("""Token"": ""TOKEN1"",\s*""Clave"": ""clave""", Kept())

            screen.TabControl.SelectedTab = screen.tpConsultarCOD
            WaitFor(Function() screen.lvCOD.Items.Count > 0)
            Assert.Equal({"COD-1", "BR", "EXPO LTDA", "REF1", SharedWords.C_SINESTADO}, {0, 1, 2, 3, 7}.Select(Function(i) screen.lvCOD.Items(0).SubItems(i).Text))

            screen.lvCOD.Items(0).Checked = True
            Assert.Equal({SharedWords.DesearRealmenteAnularCertificadosPermanentemente, SharedWords.CodsAnuladosCorrectamente}, Driving(Sub() screen.btnStop.PerformClick()))
            WaitFor(Function() screen.lvCOD.Items.Count = 0)
            Assert.Empty(screen.lvCOD.Items)
        End Using
        File.Delete(good)
        File.Delete(bad)
    End Sub

End Class
