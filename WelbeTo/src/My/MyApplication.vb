' When the application is launched again while already running, the running copy shows an
' informational notice.
Imports Microsoft.VisualBasic.ApplicationServices

Namespace My
    Partial Friend Class MyApplication

        ''' <summary>
        ''' Raised in the instance already running, only when single-instance mode is enabled.
        ''' </summary>
        Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            WelbeTo.ScreenUtils.ShowMessageInfo("La aplicación ya está abierta")
        End Sub

    End Class


End Namespace
