''' <summary>
''' Plain data record with no behaviour, holding two String properties that stay Nothing until
''' assigned.
''' </summary>
Public Class JRD
    Public Property CJRD As String
    Public Property LJRDDESC As String
End Class
