''' <summary>
''' Text-only record pairing an item number with a code and a value.
''' </summary>
Public Class ItemCPL
    Public Property NroItem As String
    Public Property Código As String
    Public Property Valor As String

End Class
