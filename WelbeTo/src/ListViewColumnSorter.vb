''' <summary>
''' Sorts a list view by the column whose header is clicked; a second click on the same column
''' reverses the order. Texts are compared as numbers or dates when both are, else as text.
''' </summary>
Public Class ListViewColumnSorter
    Implements IComparer

    Private ReadOnly mListView As ListView
    Private mColumn As Integer = 0
    Private mOrder As SortOrder = SortOrder.None

    Public Sub New(listView As ListView)
        mListView = listView
        mListView.ListViewItemSorter = Me
        AddHandler mListView.ColumnClick, AddressOf OnColumnClick
    End Sub

    Private Sub OnColumnClick(sender As Object, e As ColumnClickEventArgs)
        If e.Column = mColumn AndAlso mOrder = SortOrder.Ascending Then
            mOrder = SortOrder.Descending
        Else
            mColumn = e.Column
            mOrder = SortOrder.Ascending
        End If
        mListView.Sort()
    End Sub

    Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
        If mOrder = SortOrder.None Then Return 0
        Dim a As String = CellText(CType(x, ListViewItem))
        Dim b As String = CellText(CType(y, ListViewItem))
        Dim result As Integer
        Dim na, nb As Decimal
        Dim da, db As Date
        If Decimal.TryParse(a, na) AndAlso Decimal.TryParse(b, nb) Then
            result = na.CompareTo(nb)
        ElseIf Date.TryParse(a, da) AndAlso Date.TryParse(b, db) Then
            result = da.CompareTo(db)
        Else
            result = String.Compare(a, b, StringComparison.CurrentCultureIgnoreCase)
        End If
        Return If(mOrder = SortOrder.Descending, -result, result)
    End Function

    Private Function CellText(item As ListViewItem) As String
        Return If(mColumn < item.SubItems.Count, item.SubItems(mColumn).Text, String.Empty)
    End Function

End Class
