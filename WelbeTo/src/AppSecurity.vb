''' <summary>
''' What the screens let this installation do.
''' </summary>
Public Class AppSecurity

    ''' <summary>
    ''' LNA requests can be presented where Main's btnPresentarLNA can be enabled: a standalone
    ''' installation.
    ''' </summary>
    Public Shared ReadOnly Property btnPresentarLNAVisibility As Boolean
        Get
            Return GlobalSettings.WelbeToStandalone
        End Get
    End Property

End Class
