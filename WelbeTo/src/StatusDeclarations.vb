''' <summary>
''' Keeps a local JSON list of declaration records under the user's application data folder.
''' LoadDeclarations reads the file and returns only records generated within the last days days.
''' SaveOneDDT and DeleteOneDDT load through it, change the list and write it back whole, so every
''' add or delete also drops expired records from the file. SaveAll replaces the file with the given
''' list as is.
''' </summary>
Public Module StatusDeclarations

    ''' <summary>
    ''' Age limit for LoadDeclarations. With 15 and a current time of the 20th at noon, records
    ''' generated before the 5th at noon are left out.
    ''' </summary>
    Private Property days As Integer = 15

    ''' <summary>
    ''' One stored record. IDDT, DestinacionFinal and AduanaDestino identify it for delete, and
    ''' IdentificadorExterno is also compared when adding.
    ''' </summary>
    Public Class StatusDeclarationsReflex
        Public Property IDDT As String
        Public Property AduanaDestino As String
        Public Property DestinacionFinal As String
        Public Property IdentificadorExterno As String
        Public Property FechaGeneracion As String
        Public Property AutoCancelable As Boolean
    End Class

    Public Function LoadDeclarations() As List(Of StatusDeclarationsReflex)

        Try

            Dim file = String.Format(__traer_estado_declaraciones_local, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), fileReflex)

            Dim fromDeclarations As List(Of StatusDeclarationsReflex) = New List(Of StatusDeclarationsReflex)

            If My.Computer.FileSystem.FileExists(file) Then
                Try
                    fromDeclarations = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of StatusDeclarationsReflex))(
                            System.IO.File.ReadAllText(file)
                                                            )
                    If fromDeclarations Is Nothing Then fromDeclarations = New List(Of StatusDeclarationsReflex)
                Catch ex As Exception
                    ' A file that cannot be parsed is deleted and the list stays the empty one
                    ' created above, so the next save starts a new file.
                    If IO.File.Exists(file) Then IO.File.Delete(file)
                End Try

            End If

            ' FechaGeneracion is a string, so the comparison converts it to a date. Text that does
            ' not convert fails here and surfaces as the generic exception below.
            Return fromDeclarations.FindAll(Function(e) e.FechaGeneracion >= DateAdd(DateInterval.Day, -days, Now))

        Catch ex As Exception
            Throw New Exception(devoluciones_loadstatusdeclarations_exception)
        End Try

    End Function

    Public Sub SaveAll(data As List(Of StatusDeclarationsReflex))
        Try
            Dim folder = String.Format(device_environment_folder_application_welbeto, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData))
            Dim file = folder & fileReflex
            If Not My.Computer.FileSystem.DirectoryExists(folder) Then
                My.Computer.FileSystem.CreateDirectory(folder)
            End If

            ' SaveAll writes data without the date filter, so it can store records that the next
            ' load leaves out.
            If My.Computer.FileSystem.FileExists(file) Then
                My.Computer.FileSystem.DeleteFile(file)
            End If

            IO.File.WriteAllText(file, Newtonsoft.Json.JsonConvert.SerializeObject(data))
        Catch ex As Exception
            Throw New Exception(devoluciones_loadstatusdeclarations_exception_guardar)
        End Try
    End Sub

    Public Sub SaveOneDDT(data As StatusDeclarationsReflex)
        Try
            Dim folder = String.Format(device_environment_folder_application_welbeto, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData))
            Dim file = folder & fileReflex
            If Not My.Computer.FileSystem.DirectoryExists(folder) Then
                My.Computer.FileSystem.CreateDirectory(folder)
            End If

            Dim fromDeclaration As List(Of StatusDeclarationsReflex) = LoadDeclarations()

            ' A record equal on all four identifying fields is not added again, but the file is
            ' still rewritten with the filtered list.
            If Not fromDeclaration.Exists(Function(e) e.IDDT = data.IDDT AndAlso e.DestinacionFinal = data.DestinacionFinal AndAlso e.AduanaDestino = data.AduanaDestino AndAlso e.IdentificadorExterno = data.IdentificadorExterno) Then
                fromDeclaration.Add(data)
            End If
            IO.File.WriteAllText(file, Newtonsoft.Json.JsonConvert.SerializeObject(fromDeclaration))
        Catch ex As Exception
            Throw New Exception(devoluciones_loadstatusdeclarations_exception_guardar)
        End Try
    End Sub

    Public Sub DeleteOneDDT(data As StatusDeclarationsReflex)

        Try
            Dim file = String.Format(__traer_estado_declaraciones_local, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), fileReflex)
            Dim fromDeclaration As List(Of StatusDeclarationsReflex) = LoadDeclarations()
            ' Matches on three fields, ignoring IdentificadorExterno, and removes only the first
            ' match. When none matches, Find returns Nothing, Remove changes nothing, and the file
            ' is still rewritten with the filtered list.
            fromDeclaration.Remove(fromDeclaration.Find(Function(e) e.IDDT = data.IDDT AndAlso e.DestinacionFinal = data.DestinacionFinal AndAlso e.AduanaDestino = data.AduanaDestino))
            IO.File.WriteAllText(file, Newtonsoft.Json.JsonConvert.SerializeObject(fromDeclaration))

        Catch ex As Exception
            Throw New Exception(devoluciones_deletestatusdeclarations_exception_borrar)

        End Try

    End Sub

End Module
