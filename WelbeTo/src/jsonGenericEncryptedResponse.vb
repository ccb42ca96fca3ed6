''' <summary>
''' Wraps a payload in one string property, data, with no decoding here.
''' </summary>
Public Class jsonGenericEncryptedResponse
    Public Property data As String
End Class
