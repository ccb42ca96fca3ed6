''' <summary>
''' Carries only CUITDespachante and Cliente as plain settable strings.
''' </summary>
Public Class TokenFisicoConsultarCantidad

    Public Property CUITDespachante As String
    Public Property Cliente As String

End Class
