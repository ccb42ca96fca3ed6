''' <summary>
''' City (ciudad) of origin of a transport document: code and name.
''' </summary>
Public Class CIE

    Public Property CCIE As String
    Public Property LCIE As String

End Class
