' Keeps a list of profile pairs, each linking an IDDT to a RoboPeril name, in a JSON file under
' the user's application data folder. LoadPerfs reads that file and lets CheckRegistriesPerfil add
' or update pairs from recent profile files on disk. It then returns only the pairs whose
' RoboPeril is a subkey under the profile registry key and whose IDDT exists in the database's DDT
' list. Save writes the whole list back, replacing the file. LoadPerfs never writes the merged
' list itself, so changes persist only when Save is called.
Imports System.IO
Imports Microsoft.Win32
Imports Newtonsoft.Json

Public Module Perfil
    Public Function LoadPerfs() As List(Of DataPerfil)
        Try
            ' This path must point at the same file that Save builds from DirectoryApllicationData
            ' plus FileSolvelixPerfiles.
            Dim perfilesPath As String = String.Format(LibSIM.SistemaArchivos.FileApllicationData, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), LibSIM.Constantes.FileSolvelixPerfiles)
            Dim data = New List(Of DataPerfil)

            If My.Computer.FileSystem.FileExists(perfilesPath) Then
                Try
                    ' A file that fails to parse is deleted and loading continues with an empty
                    ' list, so the next Save starts a fresh file.
                    data = JsonConvert.DeserializeObject(Of List(Of DataPerfil))(File.ReadAllText(perfilesPath))
                Catch ex As Exception
                    If File.Exists(perfilesPath) Then
                        File.Delete(perfilesPath)
                    End If
                End Try
            End If

            CheckRegistriesPerfil(data)
            'Importar perfiles anterior: en registros
            Dim registrosPerfil = GetRegistriesPerfil()
            Dim PerfilesSaveRegistries = GetPerfilesSaveRegistries()

            ' Both lookups run for each pair because And does not short-circuit. A pair survives
            ' only when both match, so a missing registry key leaves just the pairs whose
            ' RoboPeril equals NoExist.
            Return data.FindAll(Function(perfil)
                                    Return (registrosPerfil.FirstOrDefault(Function(iPerfilName As String) iPerfilName = perfil.RoboPeril) IsNot Nothing) And (PerfilesSaveRegistries.FirstOrDefault(Function(iPerfilName As String) iPerfilName = perfil.IDDT) IsNot Nothing)
                                End Function)

        Catch ex As Exception
            ' The original exception message is dropped, so callers see only ErrorLoadPerfil.
            Throw New Exception(LibSIM.Generales.ErrorLoadPerfil)
        End Try
    End Function

    Public Sub Save(data As List(Of DataPerfil))
        Try
            Dim foldersPath As String = String.Format(LibSIM.SistemaArchivos.DirectoryApllicationData, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData))
            Dim path As String = foldersPath + LibSIM.Constantes.FileSolvelixPerfiles

            If Not My.Computer.FileSystem.DirectoryExists(foldersPath) Then
                My.Computer.FileSystem.CreateDirectory(foldersPath)
            End If

            ' Any existing file is deleted first and then fully rewritten with the serialized
            ' list.
            If My.Computer.FileSystem.FileExists(path) Then
                My.Computer.FileSystem.DeleteFile(path)
            End If

            File.WriteAllText(path, JsonConvert.SerializeObject(data))

        Catch ex As Exception
            ' Errors are shown to the user instead of thrown, so callers cannot tell whether the
            ' write succeeded.
            ScreenUtils.ShowMessageError(LibSIM.Generales.ErrorSavePerfil + ex.Message)
        End Try
    End Sub

    Private Function GetRegistriesPerfil() As String()
        ' The key is opened read-only. When it is absent, the method returns a one-element array
        ' holding NoExist instead of an empty array.
        Dim keySolvelix As RegistryKey = Registry.CurrentUser.OpenSubKey(LibSIM.Constantes.RegSolvelix + LibSIM.Generales.PerfilPath, False)
        Dim registros As String() = {LibSIM.Constantes.NoExist}


        If keySolvelix IsNot Nothing Then
            registros = keySolvelix.GetSubKeyNames()
            keySolvelix.Close()

        End If

        Return registros
    End Function

    Private Function GetPerfilesSaveRegistries() As String()
        ' Every DDT row from SelectAllDdt is loaded over AppGlobals.ConectionString and reduced to
        ' its IDDT values for the membership test in LoadPerfs.
        Dim listaDDT = (New DraftReader.Database() With {.ConectionString = AppGlobals.ConectionString}).QueryDB(Of DraftReader.DDT)(LibSIM.Generales.SelectAllDdt)

        Return listaDDT.Select(Function(iDDT) iDDT.IDDT).ToArray()
    End Function

    Public Class DataPerfil
        Public Property IDDT As String
        Public Property RoboPeril As String
    End Class

    Private Sub CheckRegistriesPerfil(ByRef data As List(Of DataPerfil))
        ' GetFilePerfiles yields the folder to scan, or Nothing, in which case data is left
        ' untouched.
        Dim perfiles = PerfilFiles.GetFilePerfiles(PerfilFiles.TipoPerfil.SolvelixPerfil, LibSIM.Generales.PathPerfiles, LibSIM.Generales.TubosFFMP)

        If perfiles Is Nothing Then
            Return
        End If

        Dim array = (From s In Directory.EnumerateFiles(perfiles)
                     Select New With {
                .f = s,
                .fileCreationTime = File.GetCreationTime(s)}).Where(Function(x)
                                   ' Age is counted in whole days from the creation date, so a
                                   ' file created 30 days ago is kept and one created 31 days ago
                                   ' is skipped.
                                   Return (DateTime.Today - x.fileCreationTime.Date).Days <= 30
                               End Function).OrderBy(Of DateTime)(Function(x)
                                                                                Return x.fileCreationTime
                                                                            End Function).[Select](Function(x)
                                                                                                       Return New With {
                                                                Key .File = Path.GetFileName(x.f),
                                                                Key .Path = x.f
                                                                }
                                                                                                   End Function).ToList()

        'Importar perfiles anterior: en registros
        For Each item In array
            ' Only names that contain DirDDT, have exactly two underscores and end in Dot plus
            ' Perfil_ are read. The IDDT is the third underscore-separated part with that ending
            ' replaced by NoExist.
            If item.File.Contains(LibSIM.Constantes.DirDDT) AndAlso item.File.Split("_"c).Length = 3 AndAlso item.File.EndsWith(LibSIM.Constantes.Dot + LibSIM.Constantes.Perfil_) Then
                Dim idDTD = item.File.Split("_"c)(2).Replace(LibSIM.Constantes.Dot + LibSIM.Constantes.Perfil_, LibSIM.Constantes.NoExist)
                ' Only the first line is read, and the reader is closed straight after.
                Dim key As System.IO.StreamReader = New System.IO.StreamReader(item.Path)
                Dim porfileName As String

                Dim line = key.ReadLine()
                key.Close()
                ' The name is the first line without its first 28 and last 3 characters: a
                ' 40-character line gives 9 characters. A file with a shorter or missing line is
                ' skipped.
                If line Is Nothing OrElse line.Length < 31 Then
                    Continue For
                End If
                line = line.Substring(28)
                porfileName = line.Substring(0, line.Length - 3)

                ' Files run oldest first and each match overwrites RoboPeril, so for a repeated
                ' IDDT the newest file in the window wins.
                If data.Exists(Function(iPerfil) iPerfil.IDDT = idDTD) Then
                    data.Find(Function(iPerfil) iPerfil.IDDT = idDTD).RoboPeril = porfileName
                Else
                    data.Add(New DataPerfil() With {.IDDT = idDTD, .RoboPeril = porfileName})
                End If
            End If
        Next

    End Sub

End Module
