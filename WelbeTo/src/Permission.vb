''' <summary>
''' The roles of the program's users, lowest first.
''' </summary>
Public Enum ERole
    Operador
    Supervisor
End Enum

''' <summary>
''' Whether the user may do what needs a role: the user's own role is kept in the registry (general
''' section, value Rol); with none kept the user has the lowest role, Operador.
''' </summary>
Public Module Permission

    Private Const Key_Rol As String = "Rol"
    Private Const NotAllowed As String = "Su rol no le permite realizar esta acción."

    ''' <summary>
    ''' True when the user's role is the one asked or a higher one; otherwise the user is told and
    ''' the result is False.
    ''' </summary>
    Public Function IsAllowed(role As ERole) As Boolean
        Dim kept As String = RegistryConfig.GetValue(RegistryConfig.RegistrySection.General, Key_Rol, Nothing)
        Dim userRole As ERole = ERole.Operador
        If (String.IsNullOrEmpty(kept) OrElse [Enum].TryParse(kept, userRole)) AndAlso userRole >= role Then
            Return True
        End If
        ScreenUtils.ShowMessageInfo(NotAllowed)
        Return False
    End Function

End Module
