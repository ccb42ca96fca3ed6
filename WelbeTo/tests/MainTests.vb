Imports Microsoft.Win32
Imports WelbeTo

''' <summary>
''' The main window as My.Application starts it: created, shown, and left by its Load in the home
''' state. A message box the code shows would block; each test closes any that opens and fails on it.
''' </summary>
Public Class MainTests

    ''' <summary>
    ''' Shows a new main window (Load runs inside Show), hands it to check, then closes it. Message
    ''' boxes only run while a modal loop pumps, where the watch timer closes them and records them.
    ''' </summary>
    Private Shared Function ShowMain(check As Action(Of Main)) As List(Of String)
        Dim dialogs As New List(Of String)
        Using watch As New Timer With {.Interval = 200}
            AddHandler watch.Tick, Sub()
                                       For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) Not TypeOf x Is Main).ToList()
                                           dialogs.Add(f.GetType().Name & ": " & f.Text)
                                           f.Close()
                                       Next
                                   End Sub
            watch.Start()
            Dim main As New Main()
            Try
                main.Show()
                check(main)
            Finally
                main.Close()
                main.Dispose()
            End Try
        End Using
        Return dialogs
    End Function

    <Fact>
    Public Sub LoadLeavesHomeStateWithMenuDisabledWithoutLicence()
        Regedit.RegBorraKey(Regedit.APL.WELBETO, Etiquetas.WeekDays)
        Regedit.RegBorraKey(Regedit.APL.WELBETO, Etiquetas.Backup)

        Dim dialogs = ShowMain(
            Sub(main)
                Assert.True(main.Visible)
                Assert.Equal(Etiquetas.Etiqueta126, main.lblFormTitle.Text)
                Assert.True(main.lblVerNumber.Visible)
                Assert.Equal(String.Format(Etiquetas.Etiqueta519, GetType(Main).Assembly.GetName().Version.ToString(), Etiquetas.Etiqueta520), main.lblVerNumber.Text)
                Assert.False(main.PanelActualizaciones.Visible)
                Assert.False(main.PanelConsultas.Visible)
                Assert.False(main.PanelGenerarProvisorio.Visible)
                ' No licence was granted: every option of the menu stays disabled, the stop button hidden.
                For Each button In {main.btnFiles, main.btnValidate, main.btnOpciones, main.btnConsultas, main.btnProfile, main.btnToken}
                    Assert.False(button.Enabled, button.Name)
                Next
                Assert.False(main.btnDetener.Visible)
            End Sub)

        Assert.Empty(dialogs)
        ' Missing keys get their inactive default.
        Assert.Equal(Etiquetas.Etiqueta2, OpFunctions.GetKeyValue(OpFunctions.ActionType._Default, Etiquetas.WeekDays, Nothing))
        Assert.Equal(Etiquetas.Etiqueta2, OpFunctions.GetKeyValue(OpFunctions.ActionType._Default, Etiquetas.Backup, Nothing))
    End Sub

    <Fact>
    Public Sub LoadMovesActivationValuesToApplicationKeys()
        Dim activationKey As String = If(Environment.Is64BitOperatingSystem, Etiquetas.Etiqueta429, Etiquetas.Etiqueta427)
        Using key = Registry.LocalMachine.CreateSubKey(activationKey)
            key.SetValue("TestActivation", "A1")
        End Using

        Assert.Empty(ShowMain(Sub(main)
                              End Sub))

        Assert.Equal("A1", OpFunctions.GetKeyValue(OpFunctions.ActionType._Default, "TestActivation", Nothing))
        Assert.Null(Registry.LocalMachine.OpenSubKey(activationKey))
        Regedit.RegBorraKey(Regedit.APL.WELBETO, "TestActivation")
    End Sub

    ''' <summary>
    ''' Xvfb has no window manager to minimize the window, and Mono's WindowState asks the X server (Normal):
    ''' the state set is read where Mono's Form keeps it.
    ''' </summary>
    <Fact>
    Public Sub MinimizeButtonMinimizes()
        Assert.Empty(ShowMain(Sub(main)
                                  main.btnMinimize.PerformClick()
                                  Assert.Equal(FormWindowState.Minimized, GetType(Form).GetField("window_state", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(main))
                              End Sub))
    End Sub

End Class
