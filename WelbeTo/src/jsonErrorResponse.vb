''' <summary>
''' Pairs an ErrorDescription string with a Result string, and neither has a default.
''' </summary>
Public Class jsonErrorResponse
    Public Property ErrorDescription As String
    Public Property Result As String
End Class
