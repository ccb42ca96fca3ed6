''' <summary>
''' A pair shown in a list: Item1 the text, Item2 the value.
''' </summary>
Public Class Tupla(Of T1, T2)
    Inherits Tuple(Of T1, T2)

    Public Sub New(item1 As T1, item2 As T2)
        MyBase.New(item1, item2)
    End Sub

End Class
