''' <summary>
''' The functions of the program that a user may be refused.
''' </summary>
Public Enum RoleKeys
    CrearDeclaraciones
End Enum

''' <summary>
''' Whether this installation lets the user run a function.
''' </summary>
Public Class AccessKeys

    ''' <summary>
    ''' True when the function may run; otherwise the user is told and the result is False.
    ''' Creating declarations belongs to a standalone installation, as Main's btnClone does.
    ''' </summary>
    Public Shared Function AccessControlFunction(role As RoleKeys) As Boolean
        Dim allowed As Boolean = False
        Select Case role
            Case RoleKeys.CrearDeclaraciones
                allowed = GlobalSettings.WelbeToStandalone
        End Select
        If Not allowed Then ScreenUtils.ShowMessageInfo("Esta instalación no permite crear declaraciones.")
        Return allowed
    End Function

End Class
