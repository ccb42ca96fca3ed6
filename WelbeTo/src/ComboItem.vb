''' <summary>
''' The member names a combo box binds to a list of ComboItem(Of TKey, TLabel): the key is the
''' value, the label the shown text.
''' </summary>
Public Class ComboItem
    Public Const DisplayMember As String = "Label"
    Public Const ValueMember As String = "Key"
End Class

''' <summary>
''' One entry of a bound combo box: Key is its SelectedValue, Label the text it shows.
''' </summary>
Public Class ComboItem(Of TKey, TLabel)
    Public Property Key As TKey
    Public Property Label As TLabel
    ''' <summary>The Key, as a list bound with Constants.VALUE gives it (Exportable).</summary>
    Public ReadOnly Property Value As TKey
        Get
            Return Key
        End Get
    End Property

    Public Sub New(pKey As TKey, pLabel As TLabel)
        Key = pKey
        Label = pLabel
    End Sub
End Class
