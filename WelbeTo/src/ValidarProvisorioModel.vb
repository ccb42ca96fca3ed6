''' <summary>
''' Pairs a provisional number with a PerfilSolvelix value, both plain strings.
''' </summary>
Public Class ValidarProvisorioModel
    Public Property Provisorio As String
    Public Property PerfilSolvelix As String
End Class
