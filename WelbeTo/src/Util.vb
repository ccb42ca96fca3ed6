Imports Microsoft.Win32

''' <summary>
''' Configuration values kept per database, in a sub-key of the program's registry branch named
''' after the database.
''' </summary>
Public Class Util

    Public Enum BaseDatos
        PreMaria
    End Enum

    ''' <summary>
    ''' The value, or defaultValue when it is missing.
    ''' </summary>
    Public Shared Function Config(database As BaseDatos, key As String, defaultValue As String) As String
        Return If(Regedit.RegGetString(Regedit.APL.WELBETO, key, "\" & database.ToString()), defaultValue)
    End Function

    Public Shared Sub ConfigEscribir(database As BaseDatos, key As String, value As String)
        Using rk As RegistryKey = Registry.CurrentUser.CreateSubKey(My.Resources.RegWelbeTo & "\" & database.ToString())
            rk.SetValue(key, value)
        End Using
    End Sub

End Class
