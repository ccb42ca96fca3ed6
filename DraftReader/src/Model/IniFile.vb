' StringBasedEnum is a base type that wraps one fixed string key. IniFile describes one parsed
' block: its table name, block, line and item numbers, an assignment string and its field list,
' with IsSBT derived from the table name.
Namespace Model
Public Class StringBasedEnum
    Private _key As String
    ReadOnly Property Key As String
        Get
            Return _key
        End Get
    End Property

    Public Sub New(key As String)
        ' The key is set only here and the backing field is private with a getter-only property,
        ' so an instance's key cannot change after construction.
        _key = key
    End Sub

    ''' <summary>
    ''' Returns the raw key, so an instance prints or concatenates as its code, for example "O" for
    ''' a key of "O".
    ''' </summary>
    Overrides Function ToString() As String
        Return Key
    End Function
End Class

Public Class IniFile
    Public Property NameOfTable As String
    Public Property NumberOfBlock As Long
    Public Property NumberOfLine As Long
    Public Property AsignedTo As String
    Public Property Fields As List(Of FieldIniStructure)
    Public Property ItemNumber As Long
    ''' <summary>
    ''' True for the subitem (invoice line) blocks, the [SBT] sections of an item.
    ''' </summary>
    Public ReadOnly Property IsSBT As Boolean
        Get
            ' The literal is the receiver, so a Nothing NameOfTable gives False instead of
            ' throwing; the comparison is ordinal and case-sensitive, so "sbt" gives False.
            Return "SBT".Equals(NameOfTable)
        End Get
    End Property
End Class

End Namespace
