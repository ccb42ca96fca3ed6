' Shows pre-validation errors in a list view, one row per message, with the key in the first
' column and the message in the second. The ShowDialog overload stores the caller's dictionary
' before the base dialog opens, and the Load handler reads it to build the rows. A dialog opened
' without that overload leaves the dictionary Nothing, so Load fails and reports a critical error.
' The title panel lets the user drag the window, and export writes the listed rows out.
Imports System.Windows.Forms

Public Class ShowErrorsPreValidation
    Private ReadOnly lvwColumnSorter As ListViewColumnSorter
    Private _validationErrors As Dictionary(Of String, List(Of String))

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Create an instance of a ListView column sorter for the ListView control.
        lvwColumnSorter = New ListViewColumnSorter(lvShowErrors)
    End Sub

#Region "Functions"
    ''' <summary>
    ''' Stores the errors before the base ShowDialog raises Load, which reads them, and returns the
    ''' dialog result as Object.
    ''' </summary>
    Public Overloads Function ShowDialog(pResult As Dictionary(Of String, List(Of String))) As Object
        _validationErrors = pResult
        Return MyBase.ShowDialog(Me.Owner)
    End Function
#End Region
#Region "Subs"
    Private Sub PanelTitle_MouseDown_1(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PanelTitle.MouseDown
        ' Mouse capture is released before the window handle goes to MoveForm, so pressing on the
        ' title panel drags the form.
        ReleaseCapture()
        MoveForm(Me.Handle)
    End Sub

    Private Sub ShowErrorsPreValidation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Each message gets its own row, so a key with three messages fills three rows that
            ' repeat the key.
            For Each kvp As KeyValuePair(Of String, List(Of String)) In _validationErrors
                For Each value As String In kvp.Value
                    Dim lvi As New ListViewItem(kvp.Key)
                    lvi.SubItems.Add(value)
                    lvShowErrors.Items.Add(lvi)
                Next
            Next

        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        ControlExtensions.ExportToCsv(lvShowErrors, "", Nothing)
    End Sub
#End Region
End Class
