''' <summary>
''' The application keys (values in the program's registry branch) and the log of the actions the
''' user and the program take.
''' </summary>
Public Class OpFunctions

    ''' <summary>
    ''' Kind of an action; _Default is the plain application keys.
    ''' </summary>
    Public Enum ActionType
        _Default
        _Init
    End Enum

    ''' <summary>
    ''' The key's value, or defaultValue when the key is missing.
    ''' </summary>
    Public Shared Function GetKeyValue(type As ActionType, key As String, defaultValue As String) As String
        Return If(Regedit.RegGetString(Regedit.APL.WELBETO, key), defaultValue)
    End Function

    Public Shared Sub SetKeyValue(type As ActionType, key As String, value As String)
        Regedit.RegSetString(Regedit.APL.WELBETO, key, value)
    End Sub

    ''' <summary>
    ''' Writes the action, with its detail when given, to the program's log.
    ''' </summary>
    Public Shared Sub InsertAction(type As ActionType, description As String, detail As String)
        WelbeTo.Logging.LogUtils.Logger(GetType(OpFunctions)).LogInformation("{0} {1} {2}", type, description, If(detail, String.Empty))
    End Sub

End Class
