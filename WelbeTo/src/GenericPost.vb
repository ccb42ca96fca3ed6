''' <summary>
''' Carries a single mutable string in Data, with no other state or behavior.
''' </summary>
Public Class GenericPost
    Public Property Data As String
End Class
