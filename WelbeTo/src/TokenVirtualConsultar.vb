Public Class TokenVirtualConsultar
    Public Property CUITDespachante As String
    Public Property Cliente As String
End Class
