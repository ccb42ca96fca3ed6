''' <summary>
''' Shows one notification's RTF message in a window that is dragged by its title panel, and marks
''' the notification read when closed. Show stores the notification before calling Home_Shown, and
''' btnExit_Click later uses its ID.
''' </summary>
Public Class Notifications

    Public Sub New()
        InitializeComponent()

    End Sub

    Private Sub PanelTitle_MouseDown(sender As Object, e As MouseEventArgs) Handles PanelTitle.MouseDown
        ReleaseCapture()
        MoveForm(Handle)
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click

        Try
            ' Any error here is ignored, so the window hides either way.
            NotificationsService.MarkReadNotifications(_notification.ID)
        Catch ex As Exception
        End Try

        Visible = False
    End Sub

    Private _notification As jsonNotificacionesConsultar

    Public Overloads Sub Show(notification As jsonNotificacionesConsultar)
        _notification = notification
        MyBase.Show(Owner)
        Home_Shown(Me, EventArgs.Empty)
    End Sub


    Private Sub Home_Shown(sender As Object, e As EventArgs)
        Try
            Visible = True

            rtbMessage.Rtf = _notification?.Mensaje
        Catch ex As Exception
            btnExit_Click(Nothing, EventArgs.Empty)
        End Try
    End Sub


End Class
