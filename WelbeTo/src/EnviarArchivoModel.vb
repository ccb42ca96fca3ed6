''' <summary>
''' Pairs a request holding only a file name with a GenericModel-derived result that carries a
''' Provisorio string and a list of error entries, each with Causante, Item and Descripcion strings.
''' </summary>
Public Class EnviarArchivoModel
    Public Property NombreArchivo As String

End Class

Public Class EnviarArchivoResponseModel
    Inherits GenericModel
    Public Property Provisorio As String
    Public Property ListaMensajesDeError As List(Of ErrorsMessage)
    Public Class ErrorsMessage
        Public Property Causante As String
        Public Property Item As String
        Public Property Descripcion As String
    End Class


End Class
