''' <summary>
''' Values of a declaration's state as the declaration service sends them.
''' </summary>
Public Class ESTADODECL
    ''' <summary>
    ''' FechaAVC of a declaration that has no load notice.
    ''' </summary>
    Public Const avcMissing As String = "SIN AVC"
End Class
