Imports System.IO
Imports KitWindowManager.Services
Imports KitWindowManager.UI
Imports WelbeTo

''' <summary>
''' The validation profiles screen as Main's btnArancel_Click opens it (KitWindowManager's
''' ShowProfilesForm over ArancelActionsService, which keeps the profiles in the working directory,
''' here an empty one), and SelectProfile with the InputBoxForm it asks a new name with.
''' </summary>
<Collection("Screens")>
Public Class ProfilesTests
    Implements IDisposable

    ''' <summary>The profiles' working directory, one for the process, as the ValidationManager a test
    ''' makes keeps its path; removed at the end.</summary>
    Private Shared ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), $"wb-profiles-{Process.GetCurrentProcess().Id}")).FullName
    Private ReadOnly previous As String = Environment.CurrentDirectory

    Shared Sub New()
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() Directory.Delete(folder, True)
    End Sub

    Public Sub New()
        Environment.CurrentDirectory = folder
        File.Delete("ProfilesForValidation.bin")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = previous
    End Sub

    ''' <summary>Answers the screen's dialogs: the profile selector by ticking its first profile, the
    ''' question with Yes, a file dialog with the file.</summary>
    Private Shared Function Answer(file As String) As Action(Of Form)
        Return Sub(f)
                   If TypeOf f Is ProfilesSelectorForm Then
                       AllControls(f).OfType(Of CheckedListBox)().Single().SetItemChecked(0, True)
                       AllControls(f).OfType(Of Button)().Single(Function(b) b.Text = "&Aceptar").PerformClick()
                   ElseIf TypeOf f Is QuestionMessageForm Then
                       f.DialogResult = DialogResult.Yes
                   Else
                       PresentLNATests.Choose(f, file)
                   End If
               End Sub
    End Function

    <Fact>
    Public Sub ProfileIsImportedFromSolvelixExportedDeletedAndReimported()
        Dim rtk = Path.Combine(folder, "solvelix.sfrtk"), backup = Path.Combine(folder, "perfiles.json")
        File.WriteAllText(rtk, String.Join(vbCrLf, "Solvelix export", "Importaciones", "class CDynWindow|<>Pregunta del arancel|<>\x28Confirma\x29|", "4||CPressButton||1|"))
        Using form As New ShowProfilesForm(New ArancelActionsService(Logging.LogUtils.LoggerKitWindowManager(), AddressOf UI.Helpers.TextoExtra.ExtractCOMText))
            form.Show()
            Dim combo = AllControls(form).OfType(Of ComboBox)().Single()
            Dim answers = AllControls(form).OfType(Of ListView)().Single()
            Dim press = Sub(button As String, file As String) Driving(Sub() AllControls(form).OfType(Of Button)().Single(Function(b) b.Name = button).PerformClick(), Answer(file))
            Dim names = Function() combo.Items.Cast(Of Object)().Select(Function(i) combo.GetItemText(i)).ToList()

            press("btnImportRtkProfiles", rtk)
            Assert.Equal({"Importaciones"}, names())
            combo.SelectedIndex = 0
            WaitFor(Function() answers.Items.Count > 0)
            Assert.Equal({"""(Confirma)""", "Pregunta del arancel", "Presionar No"}, answers.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Take(3).Select(Function(s) s.Text))

            press("btnExportProfiles", backup)
            Assert.Contains("(Confirma)", File.ReadAllText(backup))

            combo.SelectedIndex = 0
            press("btnDeleteProfile", Nothing)
            Assert.Empty(names())

            press("btnImportProfiles", backup)
            Assert.Equal({"Importaciones"}, names())
        End Using
    End Sub

    <Fact>
    Public Sub NewProfileNameIsAskedAndAnEmptyOneRefused()
        KitOperations.ValidationManager = If(KitOperations.ValidationManager, New KitWindowManager.ValidationManager(New KitWindowManager.ExecutionParameters(), Logging.LogUtils.LoggerKitWindowManager()))
        Dim refused As String = Nothing, name = "Perfil " & Guid.NewGuid().ToString("N")
        Using picker As New SelectProfile()
            Driving(Sub() picker.ShowDialog(),
                    Sub(f)
                        If f Is picker Then picker.btnNewProfile.PerformClick() : Return
                        Dim box = CType(f, InputBoxForm)
                        box.btnAceptar.PerformClick()
                        refused = box.TextboxValidator1.ErrorProvider.GetError(box.txtInput)
                        box.txtInput.Text = name
                        box.btnAceptar.PerformClick()
                    End Sub)
            Assert.Equal(name, picker.perfil)
        End Using
        Assert.NotEmpty(refused)
        Assert.NotNull(KitOperations.ValidationManager.GetProfile(name))
    End Sub

End Class

''' <summary>
''' Main's profile picker with the Kit's total validation window, apart from ProfilesTests: .ci/test runs each
''' class in a process of its own, and after the window hook's second message loop Mono no longer completes the
''' profiles screen's list filling.
''' </summary>
<Collection("Screens")>
Public Class KitsValidationWindowTests

    ''' <summary>
    ''' The test plays the Kit (this process): its total validation window opens the profile picker, as
    ''' Main's ValidationManager is told to, and closing that window closes the picker.
    ''' </summary>
    <Fact>
    Public Sub KitsValidationWindowOpensThePickerAndClosingItClosesIt()
        Dim pickers = Function() Application.OpenForms.OfType(Of SelectProfile)().ToList()
        PlayingKit(New KitWindowManager.ExecutionParameters With {.ActionToExecuteWithExistsArticlesValidationWindow = AddressOf KitOperations.ExistsArticlesValidationWindow},
                   Sub()
                       Try
                           Using kit As New Form With {.Text = "Validación Total de Items"}
                               kit.Show()
                               WaitFor(Function() pickers().Any(Function(f) f.Visible))
                               Assert.NotEmpty(pickers())
                           End Using
                           WaitFor(Function() Not pickers().Any())
                           Assert.Empty(pickers())
                       Finally
                           pickers().ForEach(Sub(f) f.Invoke(Sub() f.Close()))
                       End Try
                   End Sub, hookRunning:=True)
    End Sub

End Class
