''' <summary>
''' Shows the errors that the service returned for one row (an LNA, a COD, an authorship
''' ratification, a SENASA link): one line of the error text per row of the list.
''' </summary>
Public Class ShowCODErrors

    Private mId As String
    Private mErrores As String
    Private mTitle As String

    ''' <summary>
    ''' Load reads the values, so callers open the form through this overload.
    ''' </summary>
    Public Overloads Function ShowDialog(pId As String, pErrores As String, pTitle As String) As Object
        mId = pId
        mErrores = pErrores
        mTitle = pTitle
        Return MyBase.ShowDialog(Owner)
    End Function

    Private Sub ShowCODErrors_MouseDown(sender As Object, e As MouseEventArgs) Handles PanelTitle.MouseDown
        ReleaseCapture()
        MoveForm(Me.Handle)
    End Sub

    Private Sub ShowCODErrors_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblFormTitle.Text = $"{mTitle} {mId}"
        For Each line As String In If(mErrores, String.Empty).Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            If Not String.IsNullOrEmpty(line.Trim) Then lvShowErrors.Items.Add(line.Trim)
        Next
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

End Class
