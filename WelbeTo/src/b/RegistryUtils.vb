' Reads, writes and deletes registry values under fixed keys chosen by a RegistryCommon section,
' with an optional suffix added to the key path. OpenSubKey maps most sections to
' HKEY_CURRENT_USER. The VPN section and every section without its own case, Profile included, go
' to HKEY_LOCAL_MACHINE through an x86 or x64 path. When write access is asked for, OpenSubKey
' creates the key first. The profile and user-name helpers build on GetValue and SetValue, while
' IsPDFCreatorInstalled opens a machine key directly.
Imports WelbeTo
Imports System.Environment
Imports Microsoft.Win32

Namespace Global.b
Module RegistryUtils

    Public Enum RegistryCommon
        WelbeTo
        Solvelix
        Profile
        PDFCreator
        ProfilePrevious
        Terms_VPN
    End Enum

    ''' <summary>
    ''' Returns Nothing when either the key or the value is missing; otherwise the stored object is
    ''' returned as a String.
    ''' </summary>
    Public Function GetValue(regSection As RegistryCommon, constantValue As String, Optional ByVal neighbour As String = Nothing) As String
        Using ks As RegistryKey = OpenSubKey(regSection, False, neighbour)
            Dim value = ks?.GetValue(constantValue, Nothing)
            Return value
        End Using
    End Function

    ''' <summary>
    ''' A missing key is ignored, and passing False makes a missing value not throw.
    ''' </summary>
    Public Sub DeleteValue(regSection As RegistryCommon, constantValue As String, Optional ByVal neighbour As String = Nothing)
        Using ks As RegistryKey = OpenSubKey(regSection, True, neighbour)
            If ks Is Nothing Then Return
            ks.DeleteValue(constantValue, False)
        End Using
    End Sub

    Private Function OpenSubKey(registrySection As RegistryCommon, Optional writable As Boolean = False, Optional ByVal neighbour As String = Nothing) As RegistryKey

        Dim sr As String
        Select Case registrySection
            Case RegistryCommon.WelbeTo
                sr = RegWelbeTo & neighbour
                ' With write access the key is created first and that handle disposed, so the
                ' writable open that follows finds it.
                If writable Then My.Computer.Registry.CurrentUser.CreateSubKey(sr)?.Dispose()
                Return Registry.CurrentUser.OpenSubKey(sr, writable)
            Case RegistryCommon.Solvelix
                sr = RegSolvelix & neighbour
                If writable Then My.Computer.Registry.CurrentUser.CreateSubKey(sr)?.Dispose()
                Return Registry.CurrentUser.OpenSubKey(sr, writable)
            Case RegistryCommon.Terms_VPN
                sr = RegVPNx86 & neighbour
                ' The path depends on the OS bitness, not on the bitness of the process.
                If Environment.Is64BitOperatingSystem Then sr = RegVPNx64 & neighbour
                If writable Then My.Computer.Registry.LocalMachine.CreateSubKey(sr)?.Dispose()
                Return Registry.LocalMachine.OpenSubKey(sr, writable)
            Case RegistryCommon.PDFCreator
                sr = RegPDFCreator & neighbour
                If writable Then My.Computer.Registry.CurrentUser.CreateSubKey(sr)?.Dispose()
                Return Registry.CurrentUser.OpenSubKey(sr, writable)
            Case RegistryCommon.ProfilePrevious
                sr = RegLoginData & neighbour
                If writable Then My.Computer.Registry.CurrentUser.CreateSubKey(sr)?.Dispose()
                Return Registry.CurrentUser.OpenSubKey(sr, writable)
            ' Profile has no case of its own and lands here, so profile values are read from the
            ' machine-wide key.
            Case Else
                sr = RegKitMariax86 & neighbour
                If System.Environment.Is64BitOperatingSystem Then sr = RegKitMariax64 & neighbour
                If writable Then My.Computer.Registry.LocalMachine.CreateSubKey(sr)?.Dispose()
                Return Registry.LocalMachine.OpenSubKey(sr, writable)
        End Select
    End Function

    ''' <summary>
    ''' Always opens writable and with no suffix, so the section's base key is created when needed.
    ''' </summary>
    Public Sub SetValue(regSection As RegistryCommon, constantValue As String, dataValue As String)
        Using ks As RegistryKey = OpenSubKey(regSection, True)
            ks.SetValue(constantValue, dataValue)
        End Using
    End Sub

    ''' <summary>
    ''' A missing value falls back to ANON. The Condition suffix is added only when absent, so a
    ''' stored value that already ends with it gets no second copy. The result is then upper-cased.
    ''' </summary>
    Public Function GetLastProfile() As String
        Dim lastProfile = GetValue(RegistryCommon.Profile, My.SmartStrings.ProfileNameKey)
        If lastProfile Is Nothing Then lastProfile = My.SmartStrings.ANON
        If Not lastProfile.EndsWith(My.SmartStrings.Condition) Then lastProfile = lastProfile + My.SmartStrings.Condition
        Return lastProfile.ToUpper()
    End Function

    ''' <summary>
    ''' Stores the same suffixed, upper-cased form that GetLastProfile returns.
    ''' </summary>
    Public Sub SetLastProfile(profile As String)
        If Not profile.EndsWith(My.SmartStrings.Condition) Then profile = profile + My.SmartStrings.Condition
        SetValue(RegistryCommon.Profile, My.SmartStrings.ProfileNameKey, profile.ToUpper())
    End Sub

    ''' <summary>
    ''' Same normalisation as GetLastProfile, applied to the ProfileName value instead.
    ''' </summary>
    Public Function GetUserName() As String
        Dim user = GetValue(RegistryCommon.Profile, My.SmartStrings.ProfileName)
        If user Is Nothing Then user = My.SmartStrings.ANON
        If Not user.EndsWith(My.SmartStrings.Condition) Then user = user + My.SmartStrings.Condition
        Return user.ToUpper()
    End Function

    Public Function GetVPNExePath() As String
        Return GetValue(RegistryCommon.Terms_VPN, My.SmartStrings.VpnExePathKey)
    End Function

    ''' <summary>
    ''' Opens HKLM in the view matching the OS bitness, so a 32-bit process on 64-bit Windows still
    ''' sees the 64-bit key. Returns True only when the key exists.
    ''' </summary>
    Public Function IsPDFCreatorInstalled() As Boolean
        Dim view = If(Environment.Is64BitOperatingSystem, RegistryView.Registry64, RegistryView.Registry32)
        Using baseRegistryKey As RegistryKey = RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, view)
            Using pdfKey = baseRegistryKey.OpenSubKey(My.SmartStrings.KeyPDFCreator, False)
                If pdfKey IsNot Nothing Then
                    Return True
                End If
            End Using
        End Using
        Return False

    End Function

End Module
End Namespace
