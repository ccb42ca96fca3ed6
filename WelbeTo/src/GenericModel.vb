''' <summary>
''' Carries a result string and an error message string for NumeroProvisorioModel to inherit.
''' </summary>
Public Class GenericModel
    Public Property Resultado As String
    Public Property MensajeDeError As String
End Class
