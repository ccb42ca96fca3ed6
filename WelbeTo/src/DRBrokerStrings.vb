''' <summary>
''' Messages and formats of the shared declarations screen (SharedResources).
''' </summary>
Public Class DRBrokerStrings
    Public Const BR62 As String = "El Kit no está abierto."
    Public Const BR974 As String = "El Kit está conectado a otra aduana que la de las declaraciones."
    Public Const BR976 As String = "El Kit no está conectado a ninguna aduana."
    ''' <summary>Date and time of a resource in the list.</summary>
    Public Const BR739 As String = "dd/MM/yyyy HH:mm"
    ''' <summary>The year (two digits) that begins a provisional number.</summary>
    Public Const BR1152 As String = "yy"
    ''' <summary>The mark that ends a provisional number.</summary>
    Public Const BR326 As String = "@"
End Class
