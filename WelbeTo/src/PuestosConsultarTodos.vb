Public Class PuestosConsultarTodos
    Public Property Cliente As String
End Class
