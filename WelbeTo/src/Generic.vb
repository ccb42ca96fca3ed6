''' <summary>
''' A choice of a combo box: Key its value, Value its text.
''' </summary>
Public Class Generic(Of TKey, TValue)

    Public Property Key As TKey
    Public Property Value As TValue

    Public Sub New(key As TKey, value As TValue)
        Me.Key = key
        Me.Value = value
    End Sub

End Class
