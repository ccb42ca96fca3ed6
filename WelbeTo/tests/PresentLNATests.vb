Imports System.IO
Imports System.Reflection
Imports WelbeTo
Imports ResourcesMessages = WelbeTo.My.Resources.ResourcesMessages

''' <summary>
''' PresentLNA as Main and MOASIMIs open it for the broker and office: LNA requests registered with
''' their files, listed, sent after the AFIP login, their result shown and downloaded, deleted; the
''' declarations and AFIP's results are what the backend stand-in's data holds.
''' </summary>
<Collection("Screens")>
Public Class PresentLNATests
    Implements IDisposable

    Const Cuit As String = "20123456786"
    Const Iddt As String = "24001IC04000001A"
    Private Shared ReadOnly Declarations As String = $"""Declaraciones"": [{{""Declaracion"": ""{Iddt}"", ""CUITDespachante"": ""{Cuit}"", ""Importador"": ""30712345671"", ""FechaOficializacion"": ""2024-03-01T00:00:00""}}]"
    Private ReadOnly annex As String = Path.GetTempFileName()
    Private ReadOnly saved As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".zip")
    Private screen As PresentLNA

    Private Sub Open(data As String)
        Prepare(data)
        File.WriteAllBytes(annex, {1, 2, 3, 4})
        screen = New PresentLNA(Cuit, "001")
        screen.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        screen.Dispose()
        File.Delete(annex)
        File.Delete(saved)
    End Sub

    ''' <summary>Chooses the file in the open or save dialog.</summary>
    Friend Shared Sub Choose(dialog As Form, file As String)
        Dim owner = dialog.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)
        CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner), ComboBox).Text = file
        CType(dialog.AcceptButton, Button).PerformClick()
    End Sub

    Friend Shared Sub DoubleClick(item As ListViewItem)
        item.Selected = True
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(item.ListView, {EventArgs.Empty})
    End Sub

    ''' <summary>Types the declaration, chooses the annex (unless none) and adds the row.</summary>
    Private Function AddRow(file As String, observations As String) As List(Of String)
        screen.txtIDDT.Text = Iddt
        screen.ValidateChildren()
        If file IsNot Nothing Then Driving(Sub() screen.btnSelectAnexo.PerformClick(), Sub(d) Choose(d, file))
        screen.txtObservaciones.Text = observations
        Return Driving(Sub() screen.btnSaveLNA.PerformClick())
    End Function

    Private Sub Check(ParamArray ids As String())
        For Each i As ListViewItem In screen.lvLNA.Items
            i.Checked = ids.Contains(i.Text)
        Next
    End Sub

    <Fact>
    Public Sub RegisteredWithFileListedSentAfterLoginResultShownDownloadedAndDeleted()
        Open($"{{{Declarations}}}")
        AddRow(annex, "PRIMERA")
        Assert.Equal({Iddt, "30712345671", "01/03/2024", "PRIMERA", Path.GetFileName(annex), ""}, screen.lvLNAToRegister.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))

        Dim login = Sub(f As Form)
                        Dim afip = CType(f, AFIPLogin)
                        afip.txtCUIT.Text = Cuit
                        afip.txtCLV.Text = "clave"
                        afip.txtToken.Text = "TOKEN1"
                        afip.btnLogin.PerformClick()
                    End Sub
        Assert.Equal({ResourcesMessages.QT_SND_AFIPLNA, ResourcesMessages.INFO_SVLNA, ResourcesMessages.QT_SND_AFIPLNA2, ResourcesMessages.INFO_SND_AFIPLNA},
                     Driving(Sub() screen.btnSave.PerformClick(), login))
        Assert.Empty(screen.lvLNAToRegister.Items)
        Assert.Contains($"""FileAnexo"": ""{Convert.ToBase64String({1, 2, 3, 4})}""", Kept())
        Assert.Matches($"""Token"": ""TOKEN1"",\s*""Iddtext"": ""{Iddt}""", Kept())

        screen.TabControl.SelectedTab = screen.tpConsultarLNA
        WaitFor(Function() screen.lvLNA.Items.Count > 0)
        Assert.Equal({Iddt, "01/03/2024", "ENVIADA"}, {screen.lvLNA.Items(0).Text, screen.lvLNA.Items(0).SubItems(1).Text, screen.lvLNA.Items(0).SubItems(7).Text})

        ' AFIP's answer: the request observed, with its errors and its result zip.
        Dim zip As Byte() = {80, 75, 5, 6, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0}
        Prepare(Kept().Replace("""Declaraciones""", $"""LNAResultados"": [{{""Iddtext"": ""{Iddt}"", ""Estado"": ""SIM"", ""Resultado"": ""E01 FALTA ANEXO\nE02 CUIT INVALIDO"", ""Archivo"": ""{Convert.ToBase64String(zip)}""}}], ""Declaraciones"""))
        screen.btnRefresh.PerformClick()
        WaitFor(Function() screen.lvLNA.Items.Count > 0 AndAlso screen.lvLNA.Items(0).SubItems(7).Text = "SIM")
        Dim errorsShown As New List(Of String)
        Driving(Sub() DoubleClick(screen.lvLNA.Items(0)), Sub(f)
                                                          errorsShown.AddRange(CType(f, ShowCODErrors).lvShowErrors.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                                                          f.Close()
                                                      End Sub)
        Assert.Equal({"E01 FALTA ANEXO", "E02 CUIT INVALIDO"}, errorsShown)

        Check(Iddt)
        Assert.Equal({ResourcesMessages.QT_DWNDRDREP, ResourcesMessages.DoneZipFilesDel}, Driving(Sub() screen.btnDownload.PerformClick(), Sub(d) Choose(d, saved)))
        Assert.Equal(zip, File.ReadAllBytes(saved))

        Check(Iddt)
        Assert.Equal({ResourcesMessages.QT_DEL_REG, ResourcesMessages.INFO_DEL_REG}, Driving(Sub() screen.btnStop.PerformClick()))
        WaitFor(Function() screen.lvLNA.Items.Count = 0)
        Assert.Empty(screen.lvLNA.Items)
    End Sub

    <Fact>
    Public Sub RequestRefusedWithoutAnnexOrObservations()
        Open($"{{{Declarations}}}")
        Assert.Equal({ResourcesMessages.EX_Lna_No_Anexo}, AddRow(Nothing, "PRIMERA"))
        Assert.Equal({ResourcesMessages.EX_Lna_Obs}, AddRow(annex, ""))
        Assert.Empty(screen.lvLNAToRegister.Items)
    End Sub

    ''' <summary>A registered, B rejected by AFIP without a result file, C already sent: a checked
    ''' rejected request blocks sending, only registered ones are sent, and only after a login; a
    ''' request without result downloads nothing.</summary>
    <Fact>
    Public Sub SendingAndDownloadRefusedByStateLoginAndMissingResult()
        Dim request = Function(id As String) $"{{""Iddtext"": ""{id}"", ""CUITDespachante"": ""{Cuit}"", ""NroCliente"": ""7""}}"
        Open($"{{""/WelbeToCoreEncrypt/LNA/Registrar"": [{request("A")}, {request("B")}, {request("C")}], ""/WelbeToCoreEncrypt/LNA/Enviar"": [{{""Iddtext"": ""C""}}], " &
             $"""LNAResultados"": [{{""Iddtext"": ""B"", ""Estado"": ""RECHAZADA""}}]}}")
        screen.TabControl.SelectedTab = screen.tpConsultarLNA
        WaitFor(Function() screen.lvLNA.Items.Count = 3)

        Check("A", "B")
        Assert.Equal({ResourcesMessages.EX_RECHAZ_DREP}, Driving(Sub() screen.btnSendAfip.PerformClick()))
        Check("C")
        Assert.Equal({ResourcesMessages.INFO_NO_LNA_SEL_PRES}, Driving(Sub() screen.btnSendAfip.PerformClick()))
        ' The login dialog closed without logging in.
        Check("A", "C")
        Assert.Equal({ResourcesMessages.QT_SND_AFIPLNA, ResourcesMessages.INFO_NO_LOGIN_AFIP}, Driving(Sub() screen.btnSendAfip.PerformClick(), Sub(f) f.Close()))
        Assert.Matches("""/WelbeToCoreEncrypt/LNA/Enviar"": \[\s*{\s*""Iddtext"": ""C""\s*}\s*\]", Kept())

        Check("B")
        Assert.Equal({ResourcesMessages.QT_DWNDRDREP, ValidationString.WelbeToServiceNotAvailable}, Driving(Sub() screen.btnDownload.PerformClick(), Sub(d) Choose(d, saved)))
        Assert.False(File.Exists(saved))
    End Sub

    <Fact>
    Public Sub RequestForAnotherDeclarationNotFoundKeepsItsNumber()
        Open($"{{{Declarations}}}")
        AddRow(Nothing, "PRIMERA")
        screen.txtIDDT.Text = "24001IC04000002B"
        screen.ValidateChildren()
        Driving(Sub() screen.btnSelectAnexo.PerformClick(), Sub(d) Choose(d, annex))
        screen.txtObservaciones.Text = "SEGUNDA"
        Driving(Sub() screen.btnSaveLNA.PerformClick())
        Assert.Equal({"24001IC04000002B", ""}, screen.lvLNAToRegister.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(2).Select(Function(s) s.Text))
    End Sub

    <Fact>
    Public Sub WrongIdentifierTypedInTheFormOpenedOnItsOwnIsRefused()
        Prepare("{}")
        screen = New PresentLNA(Cuit, "001", String.Empty)
        screen.Show()
        screen.txtIDDT.Text = "X1"
        Assert.Equal({ResourcesMessages.EX_valIdDT}, Driving(Sub() screen.ValidateChildren()))
    End Sub

End Class
