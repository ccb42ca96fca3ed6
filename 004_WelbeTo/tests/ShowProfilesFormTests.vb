Imports System.IO
Imports KitWindowManager.Services
Imports KitWindowManager.UI
Imports WelbeTo

''' <summary>
''' The validation profiles screen as Main's btnArancel_Click opens it (KitWindowManager's
''' ShowProfilesForm over ArancelActionsService), and SelectProfile with the InputBoxForm it asks a
''' new name with. The profiles file lives in the working directory, here a new one.
''' </summary>
Public Class ShowProfilesFormTests
    Implements IDisposable

    Private ReadOnly previous As String = Environment.CurrentDirectory
    Private ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "wb7-" & Guid.NewGuid().ToString("N"))).FullName

    Public Sub New()
        Environment.CurrentDirectory = folder
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = previous
    End Sub

    ''' <summary>Answers the dialogs the screen opens: the file dialogs with file, the profile
    ''' selector by ticking profile, the confirmation with Yes.</summary>
    Private Shared Function Answer(file As String, profile As String) As Action(Of Form)
        Return Sub(f) f.BeginInvoke(
            Sub()
                Dim all = AllControls(f).ToList()
                If TypeOf f Is ProfilesSelectorForm Then
                    Dim list = all.OfType(Of CheckedListBox)().Single()
                    list.SetItemChecked(list.Items.IndexOf(profile), True)
                    all.OfType(Of Button)().First(Function(b) b.Text = "&Aceptar").PerformClick()
                ElseIf TypeOf f Is QuestionMessageForm Then
                    f.DialogResult = DialogResult.Yes
                Else
                    all.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                    CType(f.AcceptButton, Button).PerformClick()
                End If
            End Sub)
    End Function

    <Fact>
    Public Sub ProfileIsImportedFromRtkExportedDeletedAndReimported()
        Dim rtk = Path.Combine(folder, "solvelix.sfrtk")
        File.WriteAllText(rtk, String.Join(vbCrLf, "Solvelix export", "Importaciones",
            "class CDynWindow|<>Pregunta del arancel|<>\x28Confirma\x29|", "4||CPressButton||1|"), Text.Encoding.ASCII)
        Dim export = Path.Combine(folder, "perfiles.json")
        Using form As New ShowProfilesForm(New ArancelActionsService(Logging.LogUtils.LoggerKitWindowManager()))
            form.Show()
            Dim all = AllControls(form).ToList()
            Dim combo = all.OfType(Of ComboBox)().Single()
            Dim press = Sub(name As String) Driving(Sub() CType(all.Single(Function(c) c.Name = name), Button).PerformClick(), Answer(If(name = "btnImportRtkProfiles", rtk, export), "Importaciones"))
            Dim names = Function() combo.Items.Cast(Of Object)().Select(Function(i) combo.GetItemText(i)).ToList()

            press("btnImportRtkProfiles")
            Assert.Equal({"Importaciones"}, names())

            press("btnExportProfiles")
            Assert.Contains("(Confirma)", File.ReadAllText(export))

            combo.SelectedIndex = 0
            press("btnDeleteProfile")
            Assert.Empty(names())

            press("btnImportProfiles")
            Assert.Equal({"Importaciones"}, names())
        End Using
    End Sub

    <Fact>
    Public Sub SelectProfileCreatesANewNameAndRefusesAnEmptyOne()
        KitOperations.ValidationManager = If(KitOperations.ValidationManager, New KitWindowManager.ValidationManager(New KitWindowManager.ExecutionParameters(), Logging.LogUtils.LoggerKitWindowManager()))
        Using form As New SelectProfile()
            Driving(Sub() form.ShowDialog(),
                    Sub(f)
                        If TypeOf f Is SelectProfile Then
                            f.BeginInvoke(Sub() form.btnNewProfile.PerformClick())
                        Else
                            Dim input = CType(f, InputBoxForm)
                            f.BeginInvoke(Sub()
                                              ' Empty, the name is refused and the box stays open.
                                              input.btnAceptar.PerformClick()
                                              Assert.True(input.Visible)
                                              input.txtInput.Text = "Perfil Nuevo"
                                              input.btnAceptar.PerformClick()
                                          End Sub)
                        End If
                    End Sub)
            Assert.Equal("Perfil Nuevo", form.perfil)
        End Using
        Assert.NotNull(KitOperations.ValidationManager.GetProfile("Perfil Nuevo"))
    End Sub

End Class
