''' <summary>
''' Pairs a CUITDespachante text with an integer Cantidad.
''' </summary>
Public Class jsonTokenFisicoCantidad
    Public Property CUITDespachante As String
    Public Property Cantidad As Integer

End Class
