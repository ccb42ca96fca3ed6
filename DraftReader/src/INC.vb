''' <summary>
''' Plain data record with no behaviour, holding two String properties that stay Nothing until
''' assigned.
''' </summary>
Public Class INC
    Public Property CINC As String
    Public Property LINC As String

End Class
