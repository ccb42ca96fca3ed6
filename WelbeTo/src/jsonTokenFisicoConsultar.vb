''' <summary>
''' Pairs a CUITDespachante with a Token held as text.
''' </summary>
Public Class jsonTokenFisicoConsultar
    Public Property CUITDespachante As String
    Public Property Token As String

End Class
