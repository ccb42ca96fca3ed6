''' <summary>
''' The result of reading one interface file, or of validating one declaration: its status and
''' the entries the result screens list.
''' </summary>
Public Class ReadFiles

    Public Enum StatusEnum
        OK
        ERR
        WAR
        AMBOS
    End Enum

    Public Property FileName As String
    Public Property Status As StatusEnum
    Public Property ResultFile As List(Of Result)

End Class

''' <summary>
''' One entry of a result: the declaration, who caused an error and where, its text, and the
''' state of each part of a validated declaration.
''' </summary>
Public Class Result
    Public Property IDDT As String
    Public Property Causante As String
    Public Property Item As String
    Public Property Numero As String
    Public Property Descripcion As String
    Public Property EstSegGen As String
    Public Property EstIngBr As String
    Public Property EstItems As String
    Public Property EstDocs As String
    Public Property EstBultos As String
End Class
