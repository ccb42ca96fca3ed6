''' <summary>
''' Text-only record pairing an item number with a code.
''' </summary>
Public Class ItemVEN
    Public Property NroItem As String
    Public Property Código As String

End Class
