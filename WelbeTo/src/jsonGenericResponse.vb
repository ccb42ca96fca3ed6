''' <summary>
''' Wraps a single string property, Result, with no other fields or logic.
''' </summary>
Public Class jsonGenericResponse
    Public Property Result As String
End Class
