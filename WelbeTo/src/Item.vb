''' <summary>
''' A pair of values kept together (PresentLNA keeps a row's annex and additional file in its Tag).
''' </summary>
Public Class Item(Of T1, T2)
    Public Property first As T1
    Public Property second As T2

    Public Sub New(pFirst As T1, pSecond As T2)
        first = pFirst
        second = pSecond
    End Sub
End Class
