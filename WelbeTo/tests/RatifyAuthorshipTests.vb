Imports WelbeTo

''' <summary>
''' RatifyAuthorship as Main opens it for the broker and office: declarations registered to ratify,
''' sent to AFIP after the login, listed with AFIP's result and state, sent again and deleted; the
''' declarations and AFIP's answers are what the backend stand-in's data holds.
''' </summary>
<Collection("Screens")>
Public Class RatifyAuthorshipTests

    Const Cuit As String = "20123456786"
    Const Iddt As String = "24001IC04000001A"

    Friend Shared Sub Login(f As Form)
        Dim afip = CType(f, AFIPLogin)
        afip.txtCUIT.Text = Cuit
        afip.txtCLV.Text = "clave"
        afip.txtToken.Text = "TOKEN1"
        afip.btnLogin.PerformClick()
    End Sub

    ''' <summary>AFIP's answer for the declaration, and the list read again.</summary>
    Private Shared Sub Answered(screen As RatifyAuthorship, state As String)
        Dim data = Kept()
        Prepare(If(data.Contains("RatificacionResultados"), Text.RegularExpressions.Regex.Replace(data, """Estado"": ""\w+""", $"""Estado"": ""{state}"""),
                   data.Replace("""Declaraciones""", $"""RatificacionResultados"": [{{""Iddtext"": ""{Iddt}"", ""Estado"": ""{state}"", ""Resultado"": ""Positivo: revisar"", ""FechaEstado"": ""2024-03-02T10:00:00""}}], ""Declaraciones""")))
        screen.btnRefresh.PerformClick()
        WaitFor(Function() screen.lvAutoria.Items.Count > 0 AndAlso screen.lvAutoria.Items(0).SubItems(5).Text = state)
        screen.lvAutoria.Items(0).Checked = True
    End Sub

    <Fact>
    Public Sub RegisteredSentListedSentAgainAndDeleted()
        Prepare($"{{""Declaraciones"": [{{""Declaracion"": ""{Iddt}"", ""CUITDespachante"": ""{Cuit}"", ""Importador"": ""30712345671"", ""FechaOficializacion"": ""2024-03-01T00:00:00""}}]}}")
        Using screen As New RatifyAuthorship(Cuit, "001")
            screen.Show()
            ' An identification that fails the pattern is not looked up.
            screen.txtIDDT.Text = "24001IC0400000"
            screen.ValidateChildren()
            Assert.Empty(screen.lvDeclarationToRegister.Items)
            screen.txtIDDT.Text = Iddt
            screen.ValidateChildren()
            Assert.Equal({Iddt, "30712345671", "01/03/2024"}, screen.lvDeclarationToRegister.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(3).Select(Function(s) s.Text))

            Driving(Sub() screen.btnSave.PerformClick(), AddressOf Login)
            Assert.Empty(screen.lvDeclarationToRegister.Items)
            Assert.Matches($"""Token"": ""TOKEN1"",\s*""Iddtext"": ""{Iddt}""", Kept())

            screen.TabControl.SelectedTab = screen.tpConsultarAutoria
            WaitFor(Function() screen.lvAutoria.Items.Count > 0)
            Assert.Equal({Iddt, "01/03/2024", "30712345671", "FINALIZADO", "ENVIADA"}, {0, 1, 2, 4, 5}.Select(Function(i) screen.lvAutoria.Items(0).SubItems(i).Text))

            ' Rejected with a positive result: shown red, sent again with the use registered, not deleted.
            Answered(screen, Formulario.ESTADO_REGISTRO_RECHAZADO)
            Assert.Equal({Diccionario.POSITIVO, Drawing.Color.Red.Name}, {screen.lvAutoria.Items(0).SubItems(4).Text, screen.lvAutoria.Items(0).SubItems(4).ForeColor.Name})
            Assert.Equal({Diccionario.ERROR_ESTADOS_INVALIDOS_PARA_BORRAR}, Driving(Sub() screen.btnStop.PerformClick()))
            Assert.Equal({Diccionario.SURE_TO_SEND_IDENTIFICATIONS_TO_AFIP, "! Identificaciones enviadas a ratificar a la AFIP !"}, Driving(Sub() screen.btnSendAfip.PerformClick(), AddressOf Login))
            Assert.Contains($"Identificaciones: {Iddt}", Kept())

            ' In error: deleted.
            Answered(screen, Formulario.CODIGO_ERROR)
            Assert.Equal({Diccionario.SURE_TO_DELETE_IDENTIFICATIONS, Diccionario.DELETED_IDENTIFICATIONS_SUCCESSFULLY}, Driving(Sub() screen.btnStop.PerformClick()))
            WaitFor(Function() screen.lvAutoria.Items.Count = 0)
            Assert.Empty(screen.lvAutoria.Items)
        End Using
    End Sub

    <Fact>
    Public Sub EveryRowRegistered()
        Dim ids = {Iddt, "24001IC04000002B"}
        Prepare($"{{""Declaraciones"": [{String.Join(", ", ids.Select(Function(i) $"{{""Declaracion"": ""{i}"", ""CUITDespachante"": ""{Cuit}"", ""Importador"": ""30712345671"", ""FechaOficializacion"": ""2024-03-01T00:00:00""}}"))}]}}")
        Using screen As New RatifyAuthorship(Cuit, "001")
            screen.Show()
            For Each id In ids
                screen.txtIDDT.Text = id
                screen.ValidateChildren()
            Next
            ' The login closed unanswered: the declarations stay registered, unsent.
            Driving(Sub() screen.btnSave.PerformClick(), Sub(f) f.Close())
            Assert.All(ids, Sub(id) Assert.Contains($"""Iddtext"": ""{id}""", Kept()))
        End Using
    End Sub

End Class
