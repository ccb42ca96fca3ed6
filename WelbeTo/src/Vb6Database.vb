''' <summary>
''' The SIM database as the Kit's own (VB6) programs reach it; the licence gives its connection.
''' </summary>
Public Class Vb6Database
    Public Shared ConectionString As String
End Class
