''' <summary>
''' Holds three strings: a Result plus a file path and name.
''' </summary>
Public Class jsonReflexGenerar
    Public Property Result As String
    Public Property PathArchivo As String
    Public Property NombreArchivo As String
End Class
