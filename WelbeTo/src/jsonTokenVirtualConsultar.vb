''' <summary>
''' Same shape as jsonTokenFisicoConsultar, except that Token is a byte array.
''' </summary>
Public Class jsonTokenVirtualConsultar
    Public Property CUITDespachante As String
    Public Property Token As Byte()

End Class
