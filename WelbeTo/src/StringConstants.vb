''' <summary>
''' Separators the screens send to the backend.
''' </summary>
Public Class StringConstants
    ''' <summary>Joins the external ids of the resources removed in one call (SharedResources).</summary>
    Public Const STR7810 As String = ";"
End Class
