' Handles the main form's menu clicks. Most feature buttons follow the same path: ask the user for
' a value through the UI helper, read it back, look it up in the database and, if the first row
' carries a non-empty file name, hide the menu and open the matching child form. Several handlers
' first require TypeCassettes to be configured. WelbeToException shows as an info message and any
' other exception goes to the critical-error dialog. The report and shared-resource handlers
' replace the shared CancellationTokenSource in _GlobalsOptions, which btnDetener later cancels
' before restoring the menu; the remaining handlers toggle the option panels, move the form to and
' from the tray, or exit.
Imports FontAwesome.Sharp
Imports System.Threading
Imports KitWindowManager.Models
Imports KitWindowManager.UI
Imports KitWindowManager.Services
Imports WelbeTo.Logging

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "PROPIEDADES"

    ''' <summary>
    ''' Variable global que almacena la BD de WelbeTo
    ''' </summary>
    Private ReadOnly Property cdb As DraftReader.Database
        Get
            ' Read-only access to oDatabase, through which every lookup below runs; if oDatabase
            ' is Nothing, each QueryDB call fails and ends in the general Exception handler.
            Return oDatabase
        End Get
    End Property

#End Region

#Region "EVENTOS"

#Region "BOTONES"

    ''' <summary>
    ''' Unlike most handlers here, it performs no database lookup; the chosen option itself decides
    ''' what is exported.
    ''' </summary>
    Private Sub btnReportes_Click(sender As Object, e As EventArgs) Handles btnReportes.Click
        Try
            ' A cancelled CancellationTokenSource cannot be reset, so a fresh one is created per
            ' run; btnDetener then cancels this run's token rather than an already cancelled one.
            _GlobalsOptions.CancellationTokenSource = New Threading.CancellationTokenSource

            ' The handler goes on only when the result converts to True; the entered value is read
            ' afterwards by a separate call, so this call has to come first.
            If CBool(WelbeTo.UI.Helpers.RequestInput(WelbeTo.UI.Helpers.InputType.Reporte)) Then

                Dim strOption As String = WelbeTo.UI.Helpers.GetInputValue()

                ' Hide menu and Show button StopLoading
                HideMenu(sender)

                ' The option is passed both to the Exportable constructor and as OpenChildForm's
                ' second argument, where the other handlers pass Nothing.
                OpenChildForm(New Exportable(strOption), strOption)

            End If

        Catch ex As WelbeToException

            ' Messages carried by WelbeToException are shown as plain information, not as a
            ' critical error.
            ScreenUtils.ShowMessageInfo(ex.Message)

        Catch ex As Exception

            ScreenUtils.ShowCriticalError(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Same lookup path as the value-sheet handlers, but with its own query template and a fresh
    ''' cancellation token.
    ''' </summary>
    Private Sub btnSharedResources_Click(sender As Object, e As EventArgs) Handles btnSharedResources.Click
        Try

            ' A check against Nothing matches the default value of the property's type. Throwing
            ' WelbeToException sends the user to the info message below instead of the
            ' critical-error dialog.
            If _GlobalsOptions.TypeCassettes = Nothing Then Throw New WelbeToException(WelbeTo.Resources.Language.InfoMsgMakeConfigBeforeUse)

            ' The token is replaced only after the configuration check passes, so a rejected click
            ' leaves the current source untouched.
            _GlobalsOptions.CancellationTokenSource = New Threading.CancellationTokenSource

            If CBool(WelbeTo.UI.Helpers.RequestInput(WelbeTo.UI.Helpers.InputType.RecursoCompartido)) Then

                Dim strCodArancelario As String = WelbeTo.UI.Helpers.GetInputValue()

                ' A Nothing input becomes an empty string so Replace does not throw, and each
                ' single quote is doubled before formatting into the query template, e.g. O'Neil
                ' becomes O''Neil inside the quoted literal.
                Dim lstDDT = cdb.QueryDB(Of DraftReader.DDT)(String.Format(Resources.Language.dbSharedResources, If(strCodArancelario, String.Empty).Replace("'", "''")))

                ' Only the first row is used; with Nothing or no rows the click ends silently,
                ' with no message and the menu left as it was.
                If lstDDT IsNot Nothing AndAlso lstDDT.Count > 0 Then

                    Dim fileName As String = lstDDT(0).CDDTAGR
                    Dim ddtAuth As String = lstDDT(0).CDDTBUR

                    ' An empty or Nothing file name also ends the click without any message.
                    If Not String.IsNullOrEmpty(fileName) Then

                        ' Hide menu and Show button StopLoading
                        HideMenu(sender)
                        OpenChildForm(New SharedResources(fileName, ddtAuth), Nothing)

                    End If

                End If

            End If

        Catch ex As WelbeToException

            ' The cursor is put back to the default before the message so a failed lookup does not
            ' leave the form showing a different cursor.
            Cursor = Cursors.Default

            ScreenUtils.ShowMessageInfo(ex.Message)

        Catch ex As Exception

            Cursor = Cursors.Default

            ScreenUtils.ShowCriticalError(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Unlike the shared-resources handler, it does not replace the cancellation token before the
    ''' lookup.
    ''' </summary>
    Private Sub btnValueSheet_Click(sender As Object, e As EventArgs) Handles btnValueSheet.Click
        Try

            If _GlobalsOptions.TypeCassettes = Nothing Then Throw New WelbeToException(WelbeTo.Resources.Language.InfoMsgMakeConfigBeforeUse)

            If CBool(WelbeTo.UI.Helpers.RequestInput(WelbeTo.UI.Helpers.InputType.CodArancelario)) Then

                Dim strCodArancelario As String = WelbeTo.UI.Helpers.GetInputValue()

                ' The dbCreateValueSheet template is the lookup shared by this handler and most of
                ' those below; only the child form opened differs.
                Dim lstDDT = cdb.QueryDB(Of DraftReader.DDT)(String.Format(Resources.Language.dbCreateValueSheet, If(strCodArancelario, String.Empty).Replace("'", "''")))

                If lstDDT IsNot Nothing AndAlso lstDDT.Count > 0 Then

                    Dim fileName As String = lstDDT(0).CDDTAGR
                    Dim ddtAuth As String = lstDDT(0).CDDTBUR

                    If Not String.IsNullOrEmpty(fileName) Then

                        ' Hide menu and Show button StopLoading
                        HideMenu(sender)

                        OpenChildForm(New ValueSheet(fileName, ddtAuth), Nothing)

                    End If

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
    ''' Runs the same value-sheet query, but its child form takes only the file name.
    ''' </summary>
    Private Sub btnCod_Click(sender As Object, e As EventArgs) Handles btnCod.Click
        Try

            If _GlobalsOptions.TypeCassettes = Nothing Then Throw New WelbeToException(WelbeTo.Resources.Language.InfoMsgMakeConfigBeforeUse)

            If CBool(WelbeTo.UI.Helpers.RequestInput(WelbeTo.UI.Helpers.InputType.CodArancelario)) Then

                Dim strCodArancelario As String = WelbeTo.UI.Helpers.GetInputValue()

                Dim lstDDT = cdb.QueryDB(Of DraftReader.DDT)(String.Format(Resources.Language.dbCreateValueSheet, If(strCodArancelario, String.Empty).Replace("'", "''")))

                If lstDDT IsNot Nothing AndAlso lstDDT.Count > 0 Then

                    Dim fileName As String = lstDDT(0).CDDTAGR
                    Dim ddtAuth As String = lstDDT(0).CDDTBUR

                    If Not String.IsNullOrEmpty(fileName) Then

                        ' Hide menu and Show button StopLoading
                        HideMenu(sender)

                        ' The CertificateOfDigitalOrigin constructor receives only the file name.
                        OpenChildForm(New CertificateOfDigitalOrigin(fileName), Nothing)

                    End If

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
    ''' Wired to btnRatifyAuthoship by its Handles clause; it requires the configuration check
    ''' before prompting.
    ''' </summary>
    Private Sub btnRatificaAutorizacion_Click(sender As Object, e As EventArgs) Handles btnRatifyAuthoship.Click
        Try

            If _GlobalsOptions.TypeCassettes = Nothing Then Throw New WelbeToException(WelbeTo.Resources.Language.InfoMsgMakeConfigBeforeUse)

            If CBool(WelbeTo.UI.Helpers.RequestInput(WelbeTo.UI.Helpers.InputType.CodArancelario)) Then

                Dim strCodArancelario As String = WelbeTo.UI.Helpers.GetInputValue()

                Dim lstDDT = cdb.QueryDB(Of DraftReader.DDT)(String.Format(Resources.Language.dbCreateValueSheet, If(strCodArancelario, String.Empty).Replace("'", "''")))

                If lstDDT IsNot Nothing AndAlso lstDDT.Count > 0 Then

                    Dim fileName As String = lstDDT(0).CDDTAGR
                    Dim ddtAuth As String = lstDDT(0).CDDTBUR

                    If Not String.IsNullOrEmpty(fileName) Then

                        ' Hide menu and Show button StopLoading
                        HideMenu(sender)

                        ' RatifyAuthorship receives both values from the first row.
                        OpenChildForm(New RatifyAuthorship(fileName, ddtAuth), Nothing)

                    End If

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
    ''' No configuration check or input prompt, so the options form opens even while TypeCassettes
    ''' is still unset, which the other buttons require.
    ''' </summary>
    Private Sub btnOpciones_Click(sender As Object, e As EventArgs) Handles btnOpciones.Click
        Try

            ' Hide menu and Show button StopLoading
            HideMenu(sender)

            OpenChildForm(New OptionsForm, Nothing)

        Catch ex As WelbeToException

            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Opens its form directly, with no configuration check and no lookup.
    ''' </summary>
    Private Sub btnToken_Click(sender As Object, e As EventArgs) Handles btnToken.Click
        Try

            ' Hide menu and Show button StopLoading
            HideMenu(sender)

            OpenChildForm(New AFIPToken, Nothing)

        Catch ex As WelbeToException

            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Wired to btnSubCuenta by its Handles clause, whatever the method name says; it keeps the
    ''' configuration check.
    ''' </summary>
    Private Sub btnConsultaMaria_Click(sender As Object, e As EventArgs) Handles btnSubCuenta.Click
        Try

            If _GlobalsOptions.TypeCassettes = Nothing Then Throw New WelbeToException(WelbeTo.Resources.Language.InfoMsgMakeConfigBeforeUse)

            If CBool(WelbeTo.UI.Helpers.RequestInput(WelbeTo.UI.Helpers.InputType.CodArancelario)) Then

                Dim strCodArancelario As String = WelbeTo.UI.Helpers.GetInputValue()

                Dim lstDDT = cdb.QueryDB(Of DraftReader.DDT)(String.Format(Resources.Language.dbCreateValueSheet, If(strCodArancelario, String.Empty).Replace("'", "''")))

                If lstDDT IsNot Nothing AndAlso lstDDT.Count > 0 Then

                    Dim fileName As String = lstDDT(0).CDDTAGR

                    If Not String.IsNullOrEmpty(fileName) Then

                        ' Hide menu and Show button StopLoading
                        HideMenu(sender)
                        ' Only the file name is read from the row and passed on.
                        OpenChildForm(New SubAccountMaria(fileName), Nothing)

                    End If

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
    ''' Wired to btnCruce; this and the next three handlers skip the TypeCassettes check and prompt
    ''' straight away.
    ''' </summary>
    Private Sub btnLNAs_Click(sender As Object, e As EventArgs) Handles btnCruce.Click
        Try

            If CBool(WelbeTo.UI.Helpers.RequestInput(WelbeTo.UI.Helpers.InputType.CodArancelario)) Then

                Dim strCodArancelario As String = WelbeTo.UI.Helpers.GetInputValue()

                Dim lstDDT = cdb.QueryDB(Of DraftReader.DDT)(String.Format(Resources.Language.dbCreateValueSheet, If(strCodArancelario, String.Empty).Replace("'", "''")))

                If lstDDT IsNot Nothing AndAlso lstDDT.Count > 0 Then

                    Dim fileName As String = lstDDT(0).CDDTAGR
                    Dim ddtAuth As String = lstDDT(0).CDDTBUR

                    If Not String.IsNullOrEmpty(fileName) Then

                        ' Hide menu and Show button StopLoading
                        HideMenu(sender)
                        OpenChildForm(New ExportCrossing(fileName, ddtAuth), Nothing)

                    End If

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
    ''' Wired to btnConsultaSimi; same lookup and open path as the handler above.
    ''' </summary>
    Private Sub btn12I_Click(sender As Object, e As EventArgs) Handles btnConsultaSimi.Click
        Try

            If CBool(WelbeTo.UI.Helpers.RequestInput(WelbeTo.UI.Helpers.InputType.CodArancelario)) Then

                Dim strCodArancelario As String = WelbeTo.UI.Helpers.GetInputValue()

                Dim lstDDT = cdb.QueryDB(Of DraftReader.DDT)(String.Format(Resources.Language.dbCreateValueSheet, If(strCodArancelario, String.Empty).Replace("'", "''")))

                If lstDDT IsNot Nothing AndAlso lstDDT.Count > 0 Then

                    Dim fileName As String = lstDDT(0).CDDTAGR
                    Dim ddtAuth As String = lstDDT(0).CDDTBUR

                    If Not String.IsNullOrEmpty(fileName) Then

                        ' Hide menu and Show button StopLoading
                        HideMenu(sender)
                        OpenChildForm(New MOASIMIs(fileName, ddtAuth), Nothing)

                    End If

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
    ''' Wired to btnPresentarLNA.
    ''' </summary>
    Private Sub btnAnalisisDestinoImport_Click(sender As Object, e As EventArgs) Handles btnPresentarLNA.Click
        Try

            If CBool(WelbeTo.UI.Helpers.RequestInput(WelbeTo.UI.Helpers.InputType.CodArancelario)) Then

                Dim strCodArancelario As String = WelbeTo.UI.Helpers.GetInputValue()

                Dim lstDDT = cdb.QueryDB(Of DraftReader.DDT)(String.Format(Resources.Language.dbCreateValueSheet, If(strCodArancelario, String.Empty).Replace("'", "''")))

                If lstDDT IsNot Nothing AndAlso lstDDT.Count > 0 Then

                    Dim fileName As String = lstDDT(0).CDDTAGR
                    Dim ddtAuth As String = lstDDT(0).CDDTBUR

                    If Not String.IsNullOrEmpty(fileName) Then

                        ' Hide menu and Show button StopLoading
                        HideMenu(sender)
                        ' PresentLNA is given Nothing as its third constructor argument.
                        OpenChildForm(New PresentLNA(fileName, ddtAuth, Nothing), Nothing)

                    End If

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
    ''' Wired to btnSIGEmbalaje.
    ''' </summary>
    Private Sub btnConsultaSIG_Click(sender As Object, e As EventArgs) Handles btnSIGEmbalaje.Click
        Try

            If CBool(WelbeTo.UI.Helpers.RequestInput(WelbeTo.UI.Helpers.InputType.CodArancelario)) Then

                Dim strCodArancelario As String = WelbeTo.UI.Helpers.GetInputValue()

                Dim lstDDT = cdb.QueryDB(Of DraftReader.DDT)(String.Format(Resources.Language.dbCreateValueSheet, If(strCodArancelario, String.Empty).Replace("'", "''")))

                If lstDDT IsNot Nothing AndAlso lstDDT.Count > 0 Then

                    Dim fileName As String = lstDDT(0).CDDTAGR
                    Dim ddtAuth As String = lstDDT(0).CDDTBUR

                    If Not String.IsNullOrEmpty(fileName) Then

                        ' Hide menu and Show button StopLoading
                        HideMenu(sender)
                        OpenChildForm(New SIGEmbalaje(fileName, ddtAuth), Nothing)

                    End If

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

#End Region

#Region "FORMULARIO"

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click

        ' Only a Yes answer exits; any other answer leaves the form open.
        If ScreenUtils.ShowMessageQuestion(WelbeTo.Resources.Language.QuestExit) = MsgBoxResult.Yes Then

            ' Application.Exit closes the message loops; the End statement that follows then ends
            ' the process at once.
            Application.Exit()
            End

        End If

    End Sub

    ''' <summary>
    ''' Delegates to OpenActivation without the try/catch the menu buttons use.
    ''' </summary>
    Private Sub btnActivation_Click(sender As Object, e As EventArgs) Handles btnActivation.Click

        OpenActivation()

    End Sub

    ''' <summary>
    ''' The stop button only acts while a run is flagged, so a click when nothing is running does
    ''' nothing.
    ''' </summary>
    Private Sub btnDetener_Click(sender As Object, e As EventArgs) Handles btnDetener.Click

        Try

            ' Order matters: the token is cancelled first, then the flag is cleared, then the menu
            ' is shown again.
            If _GlobalsOptions.FlagState() Then

                ' Cancela el token de la petición
                _GlobalsOptions.CancellationTokenSource.Cancel()
                ' Called with Nothing as its second argument when the flag is cleared.
                _GlobalsOptions.SetFlagState(False, Nothing)

                ' Show menu and Hide button StopLoading
                ShowMenu(True)

            End If

        Catch ex As Exception

            ' Any failure while stopping is shown as a critical error.
            ScreenUtils.ShowCriticalError(ex)

        End Try

    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ShowHelpInTerminal(String.Format(Resources.Language.OptHelp, My.Application.Info.Version.ToString.Replace(".", "_").Substring(0, 3)))
    End Sub

    ''' <summary>
    ''' The three option panels behave as an accordion: opening one first collapses any other open
    ''' one.
    ''' </summary>
    Private Sub btnActualizaciones_Click(sender As Object, e As EventArgs) Handles btnActualizaciones.Click

        ' If this panel is already open, the others are left alone and the toggle below simply
        ' closes it.
        If Not PanelActualizaciones.Visible Then
            HideOptionsMenu()
        End If

        HideShowOptionMenu(PanelActualizaciones, btnActualizaciones)

    End Sub

    Private Sub btnConsultas_Click(sender As Object, e As EventArgs) Handles btnConsultas.Click

        If Not PanelConsultas.Visible Then
            HideOptionsMenu()
        End If

        HideShowOptionMenu(PanelConsultas, btnConsultas)

    End Sub

    ''' <summary>
    ''' Same accordion behaviour for the provisional-generation panel.
    ''' </summary>
    Private Sub btnGenerateProvisorio_Click(sender As Object, e As EventArgs) Handles btnGenerateProvisorio.Click

        If Not PanelGenerarProvisorio.Visible Then
            HideOptionsMenu()
        End If

        HideShowOptionMenu(PanelGenerarProvisorio, btnGenerateProvisorio)

    End Sub

#End Region

#Region "NOTIFYICON"

    ''' <summary>
    ''' The form leaves the screen and taskbar while the tray icon appears, so the icon is the only
    ''' way back.
    ''' </summary>
    Private Sub MinimizeToTray(sender As Object, e As EventArgs) Handles btnMinimizeToTray.Click

        Me.Visible = False
        Me.ShowInTaskbar = False
        Me.NotifyIcon1.Visible = True

    End Sub

    ''' <summary>
    ''' Any mouse click on the tray icon restores the form and hides the icon again.
    ''' </summary>
    Private Sub NotifyIcon1_MouseClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseClick

        Me.Visible = True
        Me.NotifyIcon1.Visible = False
        Me.ShowInTaskbar = True

    End Sub

#End Region

#End Region

#Region "MÉTODOS"

    ''' <summary>
    ''' Unlike the other handlers, the menu is hidden before anything else, with no input prompt or
    ''' lookup.
    ''' </summary>
    Private Sub btnArancel_Click(sender As Object, e As EventArgs) Handles btnProfile.Click
        Try
            HideMenu(sender)

            ' Create logger for KitWindowManager
            Dim loggerKitWindowManager As ILogger = LogUtils.LoggerKitWindowManager()
            ' The service receives the text extraction as a delegate and calls WelbeTo's
            ' ExtractCOMText through it.
            Dim extractCOMTextDelegate As Func(Of String, String) = Function(text) WelbeTo.UI.Helpers.TextoExtra.ExtractCOMText(text)

            ' The service gets the KitWindowManager logger and the extraction delegate; the
            ' profiles form receives the service.
            OpenChildForm(New ShowProfilesForm(New ArancelActionsService(loggerKitWindowManager, extractCOMTextDelegate)), Nothing)
        Catch ex As WelbeToException
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Also bound directly to btnMinimize.Click; Visual Basic lets a method without parameters
    ''' handle the event.
    ''' </summary>
    Private Sub HideOptionsMenu() Handles btnMinimize.Click

        ' Only panels that are open are touched; SortDown marks a collapsed panel and SortUp an
        ' expanded one.
        If PanelActualizaciones.Visible Then
            PanelActualizaciones.Visible = False
            btnActualizaciones.IconChar = IconChar.SortDown
        End If

        If PanelConsultas.Visible Then
            PanelConsultas.Visible = False
            btnConsultas.IconChar = IconChar.SortDown
        End If

        If PanelGenerarProvisorio.Visible Then
            PanelGenerarProvisorio.Visible = False
            btnGenerateProvisorio.IconChar = IconChar.SortDown
        End If

    End Sub

    ''' <summary>
    ''' Flips the panel's visibility and sets the button icon to match, so icon and panel state stay
    ''' in step.
    ''' </summary>
    Private Sub HideShowOptionMenu(ByVal panel As Panel, ByVal rbtn As IconButton)

        If Not panel.Visible Then

            panel.Visible = True
            rbtn.IconChar = IconChar.SortUp

        Else

            panel.Visible = False
            rbtn.IconChar = IconChar.SortDown

        End If
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are disposed only for an explicit dispose; the Finally block still runs the
        ' base Dispose if that step throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region

End Class
