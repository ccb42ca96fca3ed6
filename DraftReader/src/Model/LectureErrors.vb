' IndicatorsEnum keeps one shared instance per known single-character key, FromKey turns a key
' string into one of four of those instances, and Equals compares instances by key. LectureErrors
' is a plain record of three String properties.
Namespace Model
Public Class IndicatorsEnum : Inherits StringBasedEnum
    Public Shared Forbidden As New IndicatorsEnum("P")
    Public Shared [Optional] As New IndicatorsEnum("F")
    Public Shared Required As New IndicatorsEnum("O")
    Public Shared [ReadOnly] As New IndicatorsEnum("V")
    Public Shared Extra1 As New IndicatorsEnum("1")
    Public Shared Extra2 As New IndicatorsEnum("2")
    Public Shared Extra3 As New IndicatorsEnum("3")

    Public Sub New(key As String)
        MyBase.New(key)
    End Sub

    Overrides Function Equals(obj As Object) As Boolean
        If obj Is Nothing Then
            Return False
        End If

        ' TryCast yields Nothing for any other type, including a plain StringBasedEnum with the
        ' same key, so only IndicatorsEnum instances can compare equal.
        Dim s = TryCast(obj, IndicatorsEnum)
        If s Is Nothing Then
            Return False
        End If

        ' Ordinal, case-sensitive comparison, so New IndicatorsEnum("O") equals Required but New
        ' IndicatorsEnum("o") does not.
        Return Me.Key.Equals(s.Key)
    End Function

    Public Shared Function FromKey(key As String) As IndicatorsEnum
        Select Case key
            Case Forbidden.Key
                Return Forbidden

            Case [Optional].Key
                Return [Optional]

            ' The keys "1", "2" and "3" collapse to Required, so FromKey("2").Key is "O" and the
            ' original digit is lost; FromKey never returns Extra1, Extra2 or Extra3.
            Case Required.Key, Extra1.Key, Extra2.Key, Extra3.Key
                Return Required

            Case [ReadOnly].Key
                Return [ReadOnly]

        End Select
        ' Any unmatched key, such as "X" or Nothing, falls through to Forbidden instead of raising
        ' an error.
        Return Forbidden
    End Function
End Class

Public Class LectureErrors
    Public Property Causante As String
    Public Property Item As String
    Public Property Descripcion As String
End Class
End Namespace
