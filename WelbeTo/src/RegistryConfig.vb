Imports Microsoft.Win32

''' <summary>
''' Settings of the program kept in its registry branch, by section: General at the branch root,
''' the others in a sub-key of their name.
''' </summary>
Public Class RegistryConfig

    Public Enum RegistrySection
        General
        StaffTables
    End Enum

    Private Const Key_LastPathRead As String = "LastPathRead"
    Private Const Key_Reflex As String = "Reflex"

    Private Shared Function SectionPath(section As RegistrySection) As String
        Return If(section = RegistrySection.General, String.Empty, "\" & section.ToString())
    End Function

    ''' <summary>
    ''' The value, or defaultValue when it is missing.
    ''' </summary>
    Public Shared Function GetValue(section As RegistrySection, key As String, defaultValue As String) As String
        Return If(Regedit.RegGetString(Regedit.APL.WELBETO, key, SectionPath(section)), defaultValue)
    End Function

    Public Shared Sub SaveValue(section As RegistrySection, key As String, value As String)
        Using rk As RegistryKey = Registry.CurrentUser.CreateSubKey(My.Resources.RegWelbeTo & SectionPath(section))
            rk.SetValue(key, value)
        End Using
    End Sub

    ''' <summary>
    ''' Folder of the interface files read last.
    ''' </summary>
    Public Shared Property LastPathRead As String
        Get
            Return GetValue(RegistrySection.General, Key_LastPathRead, Settings.VoidString)
        End Get
        Set(value As String)
            SaveValue(RegistrySection.General, Key_LastPathRead, value)
        End Set
    End Property

    ''' <summary>
    ''' True when this workstation operates the Kit in Reflex mode.
    ''' </summary>
    Public Shared Function IsOperationReflex() As Boolean
        Return GetValue(RegistrySection.General, Key_Reflex, Nothing) = Settings.Si_DB
    End Function

End Class
