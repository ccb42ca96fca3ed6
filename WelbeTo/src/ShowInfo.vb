''' <summary>
''' Modal form that shows a caller-supplied title and block of text. The ShowDialog overload stores
''' both values, and Load then copies them into the title label and text box. Dragging the title
''' panel moves the window.
''' </summary>
Public Class ShowInfo

    Dim mInfo As String
    Dim mTitle As String
    Public Function ShowDialog(pTitle As String, pInfo As String) As Object
        mTitle = pTitle
        mInfo = pInfo
        ' The values are kept in fields because the controls are filled only when Load runs.
        Return MyBase.ShowDialog(Owner)
    End Function

    Sub New()
        InitializeComponent()
    End Sub

    Private Sub ShowInfo_MouseDown(sender As Object, e As MouseEventArgs) Handles PanelTitle.MouseDown
        ReleaseCapture()
        MoveForm(Me.Handle)
    End Sub

    Private Sub ShowInfo_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Me.lblFormTitle.Text = mTitle
            Me.txtInformation.Text = mInfo
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
