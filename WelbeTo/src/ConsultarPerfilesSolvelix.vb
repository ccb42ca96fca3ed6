''' <summary>
''' Model that inherits GenericModel and carries a list of Perfiles entries, each holding one
''' string.
''' </summary>
Public Class ConsultarPerfilesSolvelix
    Inherits GenericModel
    Public Property ListaPerfiles As List(Of Perfiles)
End Class

Public Class Perfiles
    Public Property Perfil As String
End Class
