''' <summary>
''' The checks Exportable makes before writing a report: the role it needs (asked through Permission)
''' and the empty text it compares with.
''' </summary>
Public Module Authorization

    ''' <summary>Exporting a declaration's reports needs the lowest role, which every user has.</summary>
    Public Const ROLAE As ERole = ERole.Operador

    Public Const EMPTY As String = ""

    ''' <summary>True when the user's role allows it; otherwise the user is told (Permission) and False.</summary>
    Public Function PreguntaAut(role As ERole) As Boolean
        Return Permission.IsAllowed(role)
    End Function

End Module
