''' <summary>
''' One use of a function of the program, with its detail, by the client at this workstation.
''' </summary>
Public Class UsoRegistrar
    Public Property Funcion As String
    Public Property Detalle As String
    Public Property Cliente As String
    Public Property IdentPuesto As String
End Class
