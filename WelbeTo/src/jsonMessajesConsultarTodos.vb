''' <summary>
''' Holds a text Fecha and nested Exporters records. Both lists are created with New, so Add needs
''' no null check.
''' </summary>
Public Class jsonMessajesConsultarTodos
    Public Property Fecha As String
    Public Property Exportadores As New List(Of Exporters)

    Public Class Exporters
        Public Property Exportador As String
        Public Property Observacion As String
        Public Property Informacion As New List(Of String)
    End Class
End Class
