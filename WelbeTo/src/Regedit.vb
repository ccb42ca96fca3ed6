''' <summary>
''' Reads, writes and deletes string values under registry keys chosen per application. Each public
''' accessor goes through GetBranchByApplication, which maps an APL value to a resource path plus an
''' optional suffix. KITMARIA, and any value not matched by name, resolves under LocalMachine with a
''' 32- or 64-bit path; the others resolve under CurrentUser. Writing and deleting create the key
''' first, so opening it for writing can succeed. The Maria directory helpers return upper case with
''' a trailing backslash and default to "C:\" when unset.
''' </summary>
Module Regedit

    ''' <summary>
    ''' Obtiene un valor de una Key del registro de Windows.
    ''' Si no lo encuentra devuelve NULL.
    ''' </summary>
    Public Function RegGetString(ByVal application As APL, ByVal key As String, Optional ByVal addPath As String = Nothing) As String
        Using rk As Microsoft.Win32.RegistryKey = GetBranchByApplication(application, False, addPath)
            ' A missing key gives Nothing for rk, and a missing value gives the Nothing default,
            ' so both cases return Nothing.
            Return CStr(rk?.GetValue(key, Nothing))
        End Using
    End Function

    Public Sub RegBorraKey(ByVal application As APL, ByVal key As String, Optional ByVal addPath As String = Nothing)
        Using rk As Microsoft.Win32.RegistryKey = GetBranchByApplication(application, True, addPath)
            If rk Is Nothing Then Exit Sub
            ' Passing False makes DeleteValue do nothing, rather than throw, when the value does
            ' not exist.
            rk.DeleteValue(key, False)
        End Using
    End Sub

    Private Function GetBranchByApplication(ByVal application As APL, Optional ByVal create As Boolean = False, Optional ByVal addPath As String = Nothing) As Microsoft.Win32.RegistryKey
        Dim path As String
        Select Case application
            Case APL.WELBETO
                path = My.Resources.RegWelbeTo & addPath
                ' CreateSubKey builds the path, including parent keys, if absent and is disposed
                ' at once; the following OpenSubKey then finds it, and opens it writable only when
                ' create is True.
                If create Then My.Computer.Registry.CurrentUser.CreateSubKey(path)?.Dispose()
                Return Microsoft.Win32.Registry.CurrentUser.OpenSubKey(path, create)
            Case APL.SOLVELIX
                path = My.Resources.RegSolvelix & addPath
                If create Then My.Computer.Registry.CurrentUser.CreateSubKey(path)?.Dispose()
                Return Microsoft.Win32.Registry.CurrentUser.OpenSubKey(path, create)
            Case APL.LOGINDATA
                path = My.Resources.RegLoginData & addPath
                If create Then My.Computer.Registry.CurrentUser.CreateSubKey(path)?.Dispose()
                Return Microsoft.Win32.Registry.CurrentUser.OpenSubKey(path, create)
            Case APL.PDFCREATOR
                path = My.Resources.RegPDFCreator & addPath
                If create Then My.Computer.Registry.CurrentUser.CreateSubKey(path)?.Dispose()
                Return Microsoft.Win32.Registry.CurrentUser.OpenSubKey(path, create)
            Case Else
                ' Case Else also catches KITMARIA, because that member has no Case of its own.
                path = My.Resources.RegKitMariax86 & addPath
                If Environment.Is64BitOperatingSystem Then path = My.Resources.RegKitMariax64 & addPath
                If create Then My.Computer.Registry.LocalMachine.CreateSubKey(path)?.Dispose()
                Return Microsoft.Win32.Registry.LocalMachine.OpenSubKey(path, create)
        End Select
    End Function

    ''' <summary>
    ''' Set registry key string
    ''' </summary>
    Public Sub RegSetString(ByVal application As APL, ByVal key As String, ByVal valor As String)
        Using rk As Microsoft.Win32.RegistryKey = GetBranchByApplication(application, True)
            ' No addPath is passed, so values are always set directly under the application's base
            ' path.
            rk.SetValue(key, valor)
        End Using
    End Sub

    ''' <summary>
    ''' Obtiene el path de la interfaz del registro
    ''' </summary>
    Public Function GetDirInterfazMaria() As String
        GetDirInterfazMaria = RegGetString(APL.KITMARIA, "DirInterfaz")
        ' An unset value becomes "C:\"; a stored "d:\data" comes back as "D:\DATA\".
        If GetDirInterfazMaria Is Nothing Then GetDirInterfazMaria = "C:\"
        If Not GetDirInterfazMaria.EndsWith("\") Then GetDirInterfazMaria &= "\"
        GetDirInterfazMaria = GetDirInterfazMaria.ToUpper
    End Function

    Public Sub SetDirInterfazMaria(ByVal value As String)
        If Not value.EndsWith("\") Then value &= "\"
        ' Stores the value already normalised, so GetDirInterfazMaria returns it unchanged.
        RegSetString(APL.KITMARIA, "DirInterfaz", value.ToUpper)
    End Sub

    ''' <summary>
    ''' Get de path to store the output kits
    ''' </summary>
    Public Function GetKitOutMaria() As String
        ' Same defaulting and normalising as GetDirInterfazMaria, applied to the KITOUT value.
        GetKitOutMaria = RegGetString(APL.KITMARIA, "KITOUT")
        If GetKitOutMaria Is Nothing Then GetKitOutMaria = "C:\"
        If Not GetKitOutMaria.EndsWith("\") Then GetKitOutMaria &= "\"
        GetKitOutMaria = GetKitOutMaria.ToUpper()
    End Function

    ''' <summary>
    ''' GetBranchByApplication matches these members by name, so their order does not affect which
    ''' registry path is chosen.
    ''' </summary>
    Public Enum APL
        WELBETO
        SOLVELIX
        KITMARIA
        PDFCREATOR
        LOGINDATA
    End Enum
End Module
