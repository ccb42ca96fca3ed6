Imports System.IO

''' <summary>
''' The menu's buttons that Main.MenuButtons.vb leaves without a handler, in the pattern of its handlers: ask
''' for the input, look up the declaration, hide the menu, open the screen.
''' </summary>
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private ReadOnly _GlobalsOptions As New GlobalsOptions

    ''' <summary>
    ''' Asks for the customs office and opens the screen made for the broker of its declarations
    ''' (CDDTAGR) and the office (CDDTBUR). No declaration there opens nothing.
    ''' </summary>
    Private Sub OpenForOffice(sender As Object, screen As Func(Of DraftReader.DDT, Form))
        Try
            If CBool(WelbeTo.UI.Helpers.RequestInput(WelbeTo.UI.Helpers.InputType.CodArancelario)) Then
                Dim lstDDT = oDatabase.QueryDB(Of DraftReader.DDT)(String.Format(Resources.Language.dbCreateValueSheet, If(WelbeTo.UI.Helpers.GetInputValue(), String.Empty).Replace("'", "''")))

                If lstDDT IsNot Nothing AndAlso lstDDT.Count > 0 AndAlso Not String.IsNullOrEmpty(lstDDT(0).CDDTAGR) Then
                    ' Hide menu and Show button StopLoading
                    HideMenu(sender)
                    OpenChildForm(screen(lstDDT(0)), Nothing)
                End If
            End If
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for an IDDT and opens the screen made for that declaration, titled with it.
    ''' </summary>
    Private Sub OpenForDeclaration(sender As Object, screen As Func(Of String, Form))
        Try
            If CBool(WelbeTo.UI.Helpers.RequestInput(WelbeTo.UI.Helpers.InputType.Reporte)) Then
                Dim iddt As String = WelbeTo.UI.Helpers.GetInputValue()
                HideMenu(sender)
                OpenChildForm(screen(iddt), iddt)
            End If
        Catch ex As WelbeToException
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnAVC_Click(sender As Object, e As EventArgs) Handles btnAVC.Click
        OpenForOffice(sender, Function(ddt) New AVC(ddt.CDDTAGR, ddt.CDDTBUR))
    End Sub

    Private Sub btnBUL_Click(sender As Object, e As EventArgs) Handles btnBUL.Click
        OpenForOffice(sender, Function(ddt) New Bultos(ddt.CDDTAGR, ddt.CDDTBUR))
    End Sub

    Private Sub btnImpo_Click(sender As Object, e As EventArgs) Handles btnImpo.Click
        OpenForOffice(sender, Function(ddt) New Importadores(ddt.CDDTAGR))
    End Sub

    Private Sub btnClone_Click(sender As Object, e As EventArgs) Handles btnClone.Click
        OpenForOffice(sender, Function(ddt) New CloneDeclaration(ddt.CDDTAGR, ddt.CDDTBUR))
    End Sub

    Private Sub btnReflex_Click(sender As Object, e As EventArgs) Handles btnReflex.Click
        OpenForOffice(sender, Function(ddt) New ReflexForm(ddt.CDDTAGR, ddt.CDDTBUR))
    End Sub

    Private Sub btnTransfer_Click(sender As Object, e As EventArgs) Handles btnTransfer.Click
        OpenForOffice(sender, Function(ddt) New ReflexTransferirForm(ddt.CDDTAGR, ddt.CDDTBUR))
    End Sub

    Private Sub btnValidate_Click(sender As Object, e As EventArgs) Handles btnValidate.Click
        OpenForOffice(sender, Function(ddt) New ValidateDDT(ddt.CDDTAGR, ddt.CDDTBUR))
    End Sub

    Private Sub btnInfo_Click(sender As Object, e As EventArgs) Handles btnInfo.Click
        OpenForOffice(sender, Function(ddt) New ViewReport(ddt.CDDTAGR, ddt.CDDTBUR))
    End Sub

    Private Sub btnDeposito_Click(sender As Object, e As EventArgs) Handles btnDeposito.Click
        OpenForOffice(sender, Function(ddt) New Passage(ddt.CDDTAGR, ddt.CDDTBUR))
    End Sub

    Private Sub btnMensajes_Click(sender As Object, e As EventArgs) Handles btnMensajes.Click
        OpenForOffice(sender, Function(ddt) New MSGConsulta(ddt.CDDTAGR))
    End Sub

    ''' <summary>The importer is chosen on the screen.</summary>
    Private Sub btnGarantias_Click(sender As Object, e As EventArgs) Handles btnGarantias.Click
        OpenForOffice(sender, Function(ddt) New GARConsulta(ddt.CDDTAGR, ddt.CDDTBUR, Nothing, Nothing))
    End Sub

    Private Sub btnMasivo_Click(sender As Object, e As EventArgs) Handles btnMasivo.Click
        OpenForDeclaration(sender, Function(iddt) New FastCharge(iddt))
    End Sub

    ''' <summary>
    ''' Opens the backup archive chosen (in the backups folder of the options) for restoring.
    ''' </summary>
    Private Sub btnBackup_Click(sender As Object, e As EventArgs) Handles btnBackup.Click
        Try
            Using dialog As New OpenFileDialog With {.Filter = Resources.Language.BackupFilter,
                .InitialDirectory = Registro.ValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.WELBETO_DIR_BACKUPS, Nothing)}
                If dialog.ShowDialog() = DialogResult.OK Then
                    HideMenu(sender)
                    ' RecoverBackup joins the folder and the name by plain concatenation.
                    OpenChildForm(New RecoverBackup(Path.GetFileName(dialog.FileName), Path.GetDirectoryName(dialog.FileName) & Path.DirectorySeparatorChar), Nothing)
                End If
            End Using
        Catch ex As WelbeToException
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnFiles_Click(sender As Object, e As EventArgs) Handles btnFiles.Click
        DeterminateReadFileOption()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        If ScreenUtils.ShowMessageQuestion(Resources.Language.QuestExit) = MsgBoxResult.Yes Then
            Application.Exit()
            End
        End If
    End Sub

    Private Sub btnMaximize_Click(sender As Object, e As EventArgs) Handles btnMaximize.Click
        WindowState = If(WindowState = FormWindowState.Normal, FormWindowState.Maximized, FormWindowState.Normal)
    End Sub

    Private Sub btnMinimize_Click(sender As Object, e As EventArgs) Handles btnMinimize.Click
        WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>The activation button asks the licence server again now.</summary>
    Private Sub OpenActivation()
        VerificarVersion()
    End Sub

    ''' <summary>Opens the user's help at the address given, on this workstation.</summary>
    Private Sub ShowHelpInTerminal(address As String)
        OpenFormReflex(address)
    End Sub

End Class
