''' <summary>
''' Carries CUITDespachante, IdentPuestoUso and Cliente as plain settable strings.
''' </summary>
Public Class TokenFisicoConsultar

    Public Property CUITDespachante As String
    Public Property IdentPuestoUso As String
    Public Property Cliente As String

End Class
