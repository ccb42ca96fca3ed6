Imports System.IO
Imports System.Reflection
Imports WelbeTo

''' <summary>
''' The options screen as Main's btnOpciones opens it: the PDF options kept in the registry, and the
''' fiscal keys kept on the backend stand-in.
''' </summary>
Public Class OptionsFormTests

    Private Shared Function Open() As OptionsForm
        Dim form As New OptionsForm()
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub SavedPdfOptionsAreReadBackAndStartOrStopThePdfTimer()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "wb7-prov")
        Regedit.RegBorraKey(Regedit.APL.WELBETO, Registro.KeyName.WELBETO_PDF_HAB)
        ' Main's default instance, whose timers the screen starts; Main itself is not started here.
        WelbeTo.My.MyProject.Forms.Main.TimerLicencia.Stop()
        Dim timer As Timer = WelbeTo.My.MyProject.Forms.Main.TimerPDF

        Using form = Open()
            ' A missing key gets its inactive default.
            Assert.False(form.chbHabPDF.Checked)
            form.chbHabPDF.Checked = True
            form.txtDirProv.Text = folder
            Assert.Equal({REGISTRATION_LOCAL_DONE}, Driving(Sub() form.btnSave.PerformClick()))
        End Using
        Assert.True(timer.Enabled)
        ' Main starts its PDF timer from the same key on its next start, PrinterToPDFService reads the folder.
        Assert.Equal(Etiquetas.Etiqueta14, OpFunctions.GetKeyValue(OpFunctions.ActionType._Default, Etiquetas.WeekDays, Nothing))
        Assert.Equal(folder, Regedit.RegGetString(Regedit.APL.WELBETO, "ProvisorioOUT"))

        Using form = Open()
            Assert.True(form.chbHabPDF.Checked)
            Assert.Equal(folder, form.txtDirProv.Text)
            form.chbHabPDF.Checked = False
            Driving(Sub() form.btnSave.PerformClick())
        End Using
        Assert.False(timer.Enabled)
        Assert.Equal(Etiquetas.Etiqueta2, OpFunctions.GetKeyValue(OpFunctions.ActionType._Default, Etiquetas.WeekDays, Nothing))
    End Sub

    <Fact>
    Public Sub FiscalKeyIsSavedListedAndDeletedAndAnEmptyKeyRefused()
        Prepare("{}")
        Using form = Open()
            form.TabControl1.SelectedTab = form.tpVarios
            ' No Kit runs here to select a declaration, whose broker the tab reads: it is set as the tab would.
            GetType(OptionsForm).GetProperty("CuitDespachante", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(form, "20111111112")
            form.txtCuitAConectar.Text = "30712345671"

            ' The key is required: nothing is asked or sent without it.
            Assert.Empty(Driving(Sub() form.btnAgregarClave.PerformClick()))
            Assert.Empty(form.lvClaves.Items)

            form.txtCLV.Text = "clave1"
            Assert.Equal({MsgClaveFiscal.QuestionConfirmacionGuardarClave}, Driving(Sub() form.btnAgregarClave.PerformClick()))
            Assert.Equal({"30712345671"}, form.lvClaves.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
            Assert.Equal("", form.txtCLV.Text)

            Driving(Sub() form.btnDeleteClave.PerformClick())
            Assert.Empty(form.lvClaves.Items)
        End Using
    End Sub

End Class
