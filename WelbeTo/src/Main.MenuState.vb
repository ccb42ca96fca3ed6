Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A call run on the main window's thread through Invoke.
    ''' </summary>
    Public Delegate Sub MyDelegate()

    ''' <summary>
    ''' Leaves the open screen: closes it and returns the menu and title to the home state.
    ''' </summary>
    Private Sub ExitForm(sender As Object, e As EventArgs) Handles imgLogo.Click
        If activeChildForm IsNot Nothing Then
            activeChildForm.Close()
            activeChildForm = Nothing
        End If

        Reset()
    End Sub

    ''' <summary>
    ''' Keeps the logo centred on the desktop panel and the active button's bar beside it.
    ''' </summary>
    Private Sub RepositionControls() Handles Me.Resize
        imgLogoPrincipal.Location = New Point(Math.Max(0, (PanelDesktop.ClientSize.Width - imgLogoPrincipal.Width) \ 2),
                                              Math.Max(0, (PanelDesktop.ClientSize.Height - imgLogoPrincipal.Height) \ 2))

        If currentButtonActive IsNot Nothing Then
            leftBorderBtnActive.Location = New Point(0, GetRealLocation(currentButtonActive).Y)
        End If
    End Sub

    ''' <summary>
    ''' Enables the menu's options as the licence allows (True) or disables them (False).
    ''' </summary>
    Private Sub ShowOptionsApp(show As Boolean)
        EnableButtons(show)
    End Sub

    ''' <summary>
    ''' Marks the pressed button and disables the menu while its screen works; the stop button
    ''' shows instead.
    ''' </summary>
    Private Sub HideMenu(sender As Object)
        ActivateButton(sender)
        EnableButtons(False)
        _GlobalsOptions.SetFlagState(True, sender)
    End Sub

    ''' <summary>
    ''' Gives the menu back (True) and hides the stop button.
    ''' </summary>
    Private Sub ShowMenu(show As Boolean)
        EnableButtons(show)
    End Sub

    ''' <summary>
    ''' Enables or disables the files button while a batch of files runs; callable from a worker.
    ''' </summary>
    Private Sub ShowBtnFiles(show As Boolean)
        If Me.InvokeRequired Then
            Me.Invoke(New MyDelegate(Sub() ShowBtnFiles(show)))
            Return
        End If

        btnFiles.Enabled = show
    End Sub

End Class
