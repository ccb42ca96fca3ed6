' Drives the external application through the shared validation manager. It checks that the
' application runs, that a user is logged in and that the declaration selection suits the action.
' It also starts the progress and profile dialogs on their own STA threads. NormalFlow looks up a
' declaration in the database and then does one of two things: it finishes the current treatment
' and requires a clean main menu, or it requires that exact declaration to be selected. The
' module-level thread and form fields persist between calls, so a new progress dialog first closes
' a running one, and a profile dialog is not started while its thread field is set.
Imports WelbeTo
Imports DraftReader
Imports KitWindowManager
Imports KitWindowManager.Models
Imports log4net

Namespace Global.b
Module KitWindowUtils

    ''' <summary>
    ''' Every check in this module goes through this one manager, taken from KitOperations.
    ''' </summary>
    Public ReadOnly Property KitWindowManager As Global.KitWindowManager.ValidationManager
        Get
            Return KitOperations.ValidationManager
        End Get
    End Property
    ''' <summary>
    ''' These forms and threads are created on worker threads and reached later from other threads,
    ''' which is why closing them goes through Invoke.
    ''' </summary>
    Dim ShowProgress As ShowProgressValidation
    Dim thSolvelix As Threading.Thread
    Dim Thr_SelectProfile As Threading.Thread
    Dim SelProfile As SelectProfile
    Private ReadOnly Logger As DraftReader.ILogger = Global.WelbeTo.Logging.LogUtils.Logger(GetType(KitWindowUtils))

    ''' <summary>
    ''' Selection requirement for PreconditionsAreOK. [Nothing] skips the selection check but still
    ''' closes the application's windows and requires the main menu to be ready.
    ''' </summary>
    Public Enum Precondition
        SelectedDDT
        NonSelectedDDT
        [Nothing]
    End Enum

    ''' <summary>
    ''' Throws WelbeToException at the first failed check. It returns True only when the
    ''' application is running, a user is logged in and the selection matches e.
    ''' </summary>
    Function PreconditionsAreOK(e As Precondition) As Object

        ' The check order decides which message the user sees first: application not running, then
        ' user not logged in, then the selection problem.
        If Not KitWindowManager.IsRunningKIT() Then
            Throw New WelbeToException(My.Labels.KITOFF)
        End If

        If Not KitWindowManager.IsLoguedUser Then
            Throw New WelbeToException(My.Labels.NotLoguedUser)
        End If

        Dim DDTT = KitWindowManager.GetSelectedDDT
        Select Case e
            Case Precondition.SelectedDDT
                If String.IsNullOrEmpty(DDTT) Then
                    Throw New WelbeToException(My.Labels.MustSelectedDeclaration)
                End If
            Case Precondition.NonSelectedDDT
                If Not String.IsNullOrEmpty(DDTT) Then
                    Throw New WelbeToException(My.Labels.MustNonSelectedDeclaration)
                End If
                ' Once no selection is confirmed, the open windows are closed before the main menu
                ' is tested. On failure, the title of the second entry from GetApplicationWindows
                ' is logged for diagnosis.
                KitWindowManager.CloseWindowsKit()
                If Not KitWindowManager.IsSIMenuReady Then
                    Logger?.LogDebug(String.Format(My.Labels.ErrorMenuKitExpected, KitWindowManager.GetApplicationWindows.ToList()(1).Value.Title))
                    Throw New WelbeToException(My.Labels.ErrorMenuKit)
                End If
            Case Else
                KitWindowManager.CloseWindowsKit()
                If Not KitWindowManager.IsSIMenuReady Then
                    Logger?.LogDebug(String.Format(My.Labels.ErrorMenuKitExpected, KitWindowManager.GetApplicationWindows.ToList()(1).Value.Title))
                    Throw New WelbeToException(My.Labels.ErrorMenuKit)
                End If
        End Select

        Return True
    End Function

    ''' <summary>
    ''' Falls back to the first declaration when none is selected and throws only when both are
    ''' empty. For example, an empty selection with first declaration "X" returns "X".
    ''' </summary>
    Function GetCurrentDDT() As String
        Dim selectedDDT = KitWindowManager.GetSelectedDDT
        If String.IsNullOrEmpty(selectedDDT) Then
            selectedDDT = KitWindowManager.GetFirstDeclaration
            If String.IsNullOrEmpty(selectedDDT) Then
                Throw New WelbeToException(My.Labels.DeclarationShouldBeSelectedToRunFromWelbeTo)
            End If
        End If

        Return selectedDDT
    End Function


    ''' <summary>
    ''' Returns True when the first matching row's ITEMS equals the valid-state resource, or when
    ''' force is set. In that case the treatment is finished and an unselected, ready main menu is
    ''' required. Otherwise it requires ddtt to be the selected declaration and returns False.
    ''' </summary>
    Public Function NormalFlow(ddtt As String, Optional force As Boolean = False) As Boolean
        Dim ddtDatabase = New Database With {.ConectionString = AppGlobals.ConectionString}
        ' Single quotes are doubled before the id is placed inside the SQL text, so O'X becomes
        ' O''X.
        Dim relevant = ddtDatabase.QueryDB(Of UserDDTs)(String.Format(My.SmartStrings.SelectDDTbyID, ddtt?.Replace("'", "''")))
        ViewReport.CheckIfValid(relevant)
        ' Only the first row is compared. With no rows, the True branch is taken only when force
        ' is True.
        If (relevant.Count > 0 AndAlso My.Resources.DeclaracionEstadoValido.Equals(relevant(0).ITEMS)) OrElse force Then
            KitWindowManager.FinishTreatment()
            PreconditionsAreOK(Precondition.NonSelectedDDT)
            Return True
        End If
        PreconditionsAreOK(Precondition.SelectedDDT)

        Dim currentDDT = KitWindowManager.GetSelectedDDT
        ' String.Equals is ordinal and case-sensitive, so "ab" and "AB" count as different
        ' declarations.
        If Not ddtt.Equals(currentDDT) Then
            Throw New WelbeToException(My.Labels.ExpectedDDTNotSelected, ddtt)
        End If
        Return False
    End Function

    ''' <summary>
    ''' Reads the selected declaration on the calling thread, then shows the progress dialog modally
    ''' on a new STA thread, as WinForms dialogs need. Errors while starting the thread are shown as
    ''' critical; errors inside the thread are not caught here.
    ''' </summary>
    Sub ShowProgressValidationAuto(handler As IntPtr)
        Try
            Dim selectedDDT = KitWindowManager.GetSelectedDDT
            '--Compruebo que no haya otro Solvelix procesando en este momento.
            If thSolvelix IsNot Nothing AndAlso thSolvelix.ThreadState = Threading.ThreadState.Running Then
                ' The old dialog belongs to the previous worker thread, so it is closed through
                ' its own Invoke.
                ShowProgress.Invoke(Sub() ShowProgress.Close())
            End If

            thSolvelix = New Threading.Thread(New Threading.ThreadStart(Sub()
                                                                           ShowProgress = New ShowProgressValidation()
                                                                           ShowProgress.ShowDialog(selectedDDT, handler)
                                                                       End Sub))
            thSolvelix.SetApartmentState(Threading.ApartmentState.STA)
            thSolvelix.Start()
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Errors from either the show path or the hide path are reported as critical instead of
    ''' propagating to the caller.
    ''' </summary>
    Sub SelectProfileAutomaticInThread(show As Boolean)
        Try
            ' The profile dialog is shown or hidden only while no Solvelix process is running.
            Dim process = Diagnostics.Process.GetProcessesByName(My.Resources.SolvelixAppName)
            If process.Length = 0 Then
                If (show) Then
                    ShowSelectProfile()
                Else
                    HideProfileSelection()
                End If
            End If
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The dialog starts only when the validation worker thread is missing or stopped and no
    ''' profile thread already exists.
    ''' </summary>
    Private Sub ShowSelectProfile()
        Dim TPE_SelectProfile = Threading.ThreadState.Stopped
        ' ThreadState.Equals(Nothing) is False, so the explicit Is Nothing test is what admits a
        ' missing worker.
        If TPE_SelectProfile.Equals(AppGlobals.threadWorkerValidationDDT?.ThreadState) OrElse AppGlobals.threadWorkerValidationDDT Is Nothing Then
            If Thr_SelectProfile Is Nothing Then
                Thr_SelectProfile = New Threading.Thread(Sub()
                                                             Try
                                                                 SelProfile = New SelectProfile()
                                                                 SelProfile.ShowDialog()
                                                                 Dim profile = SelProfile.perfil
                                                                 If Not String.IsNullOrEmpty(profile) Then
                                                                     Dim p = KitWindowManager.GetProfile(profile)
                                                                     Dim selectedDDT = KitWindowManager.GetSelectedDDT()
                                                                     ' Settings are switched on with the animation file
                                                                     ' around the article-only validation and switched
                                                                     ' off afterwards. The Catch switches them off too,
                                                                     ' so a failure does not leave them on.
                                                                     AppGlobals.SaveSettings(True, FilesApp.animated)
                                                                     KitWindowManager.OnlyValidateArticles(
                                                                         New DraftExtras With {.DraftID = selectedDDT, .ProfileName = p.ProfileName, .TemplateInteractions = p.Responses})
                                                                     AppGlobals.SaveSettings(False, Nothing)
                                                                 End If
                                                                 ' Clearing the field lets the next call start a
                                                                 ' fresh dialog thread. Both exit paths do it.
                                                                 Thr_SelectProfile = Nothing
                                                             Catch ex As Exception
                                                                 AppGlobals.SaveSettings(False, Nothing)
                                                                 Thr_SelectProfile = Nothing
                                                             End Try
                                                         End Sub)
                Thr_SelectProfile.SetApartmentState(Threading.ApartmentState.STA)
                Thr_SelectProfile.Start()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when the dialog was never created or is hidden. Otherwise it closes the dialog
    ''' on its owning thread and clears the thread field so it can be shown again.
    ''' </summary>
    Private Sub HideProfileSelection()
        If SelProfile IsNot Nothing AndAlso SelProfile.Visible Then
            SelProfile.Invoke(Sub() SelProfile.Close())
            Thr_SelectProfile = Nothing
        End If
    End Sub

    Public Function GetTitleOfActiveWindow() As String
        Return KitWindowManager.GetTitleOfActiveWindow()
    End Function
End Module
End Namespace
