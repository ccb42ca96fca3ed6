' Stores lists of any type as BinaryFormatter files under the user's ApplicationData folder.
' SaveAll replaces a file with the serialized list, Load reads it back, and DeleteFile removes it.
' Load and SaveAll wrap any failure in an Exception naming the file, with the original as the
' inner exception.
Imports System.IO
Public Module SerializeToFile

    Public Function Load(Of T)(fileName As String) As List(Of T)

        Try

            Dim strPath As String = String.Format(ApplicationConstants.BaseSerializePath, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), fileName)

            Dim result As New List(Of T)

            If My.Computer.FileSystem.FileExists(strPath) Then

                Using serializationStream As Stream = New FileStream(strPath, FileMode.Open)

                    ' A missing or empty file gives an empty list, not Nothing. A file holding
                    ' another type fails in DirectCast and is reported through the Catch.
                    If serializationStream.Length > 0 Then
                        Dim deserializer As New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
                        result = DirectCast(deserializer.Deserialize(serializationStream), List(Of T))
                    End If

                End Using

            End If

            Return result

        Catch ex As Exception
            Throw New Exception(ValidationString.cNoSeCargo + fileName, ex)
        End Try


    End Function

    Public Sub SaveAll(Of T)(data As List(Of T), fileName As String)

        Try

            Dim strAppPath As String = String.Format(ApplicationConstants.AppDataPath, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData))
            Dim strPath As String = strAppPath + fileName

            If Not My.Computer.FileSystem.DirectoryExists(strAppPath) Then
                My.Computer.FileSystem.CreateDirectory(strAppPath)
            End If

            ' DeleteFile builds its own path from BaseSerializePath. FileMode.Create below also
            ' truncates any file already at strPath.
            DeleteFile(strPath)

            Using serializationStream As Stream = New FileStream(strPath, FileMode.Create)
                Dim serializer As New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
                serializer.Serialize(serializationStream, data)
            End Using

        Catch ex As Exception
            Throw New Exception(ValidationString.cNoSeGuardo + fileName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' fileName is a bare name, joined to the ApplicationData folder through BaseSerializePath. A
    ''' missing file is a no-op.
    ''' </summary>
    Public Sub DeleteFile(fileName As String)

        Dim strPath As String = String.Format(ApplicationConstants.BaseSerializePath, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), fileName)
        If My.Computer.FileSystem.FileExists(strPath) Then
            My.Computer.FileSystem.DeleteFile(strPath)
        End If

    End Sub

End Module
