' Holds the validation state for one control as public fields: the expected data type, pattern,
' limits and message, plus whether a value is required, the original back color and the current
' validity.
Imports WelbeTo
Namespace Global.b
Friend Class ValidationSettings
    Public Sub New()
    End Sub

    Public DataType As WelbeTo.DataTypeConstants
    Public ErrorMessage As String = String.Empty
    Public RegularExpression As String = String.Empty
    Public MinValue As String = String.Empty
    Public MaxValue As String = String.Empty
    Public Required As Boolean = False
    ''' <summary>
    ''' FieldName and InvalidText start as Nothing, while the other string fields start as empty
    ''' strings.
    ''' </summary>
    Public FieldName As String
    Public OriginalBackColor As Drawing.Color = Drawing.SystemColors.Window
    Public InvalidText As String
    Public IsValid As Boolean = True
End Class

End Namespace
