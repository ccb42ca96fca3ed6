' Handles plain text files: a timestamped log appended in the application folder, and a token file
' whose path comes from the WelbeToToken user environment variable. The token methods read, trim
' and overwrite that file. Each token method does nothing, or returns an empty string, when the
' variable is not set.
Imports DraftReader
Public Class ReadAndWriteTXT

    Public Shared Sub WriteTXT(message As String, filename As String)

        ' Opening in append mode makes each call add one line to filename and create the file if
        ' needed.
        Dim res = My.Computer.FileSystem.OpenTextFileWriter(String.Format("{0}\{1}", My.Application.Info.DirectoryPath, filename), True)
        res.WriteLine(String.Format("{0}==> {1}", DraftReader.Extensions.ToIso(Now), message))
        res.Close()

    End Sub

    Public Shared Sub RemoveFirstToken()

        Dim oVEToken As String = GetVarEntorno(AmbitoEntorno.Usuario, VariableEntorno.WelbeToToken, Nothing)
        If oVEToken IsNot Nothing AndAlso My.Computer.FileSystem.FileExists(String.Format(ApplicationConstants.TokenFilePath, oVEToken)) Then
            Dim tokens As String = String.Join(String.Empty, IO.File.ReadAllLines(String.Format(ApplicationConstants.TokenFilePath, oVEToken)))
            ' Lines are joined with no separator, so tokens are split by Hort, not by line breaks.
            ' For text X, then Hort, then Y, the result is what follows one character past the
            ' first Hort, with every Corte removed.
            Dim newTokens As String = tokens.Substring(tokens.IndexOf(ApplicationConstants.Hort) + 1).Replace(ApplicationConstants.Corte, String.Empty)
            ' If neither Hort nor Corte occurs, IndexOf gives -1 and Substring(0) keeps all the
            ' text. Nothing has changed, so the file is cleared rather than kept.
            IO.File.WriteAllText(String.Format(ApplicationConstants.TokenFilePath, oVEToken), If(newTokens = tokens, String.Empty, newTokens))
        End If

    End Sub

    Public Shared Function ReadFirsToken() As String

        Dim result As String = String.Empty

        Dim oVEToken As String = GetVarEntorno(AmbitoEntorno.Usuario, VariableEntorno.WelbeToToken, Nothing)
        If oVEToken IsNot Nothing AndAlso My.Computer.FileSystem.FileExists(String.Format(ApplicationConstants.TokenFilePath, oVEToken)) Then
            Dim sr As New IO.StreamReader(String.Format(ApplicationConstants.TokenFilePath, oVEToken))
            ' Reads only the first physical line, not the first Hort-delimited token. For an empty
            ' file ReadLine returns Nothing, and the method returns that.
            result = sr.ReadLine
            sr.Close()
        End If

        Return result

    End Function

    Public Shared Sub RemoveAllTokens()

        Dim oVEToken As String = GetVarEntorno(AmbitoEntorno.Usuario, VariableEntorno.WelbeToToken, Nothing)
        If oVEToken IsNot Nothing Then
            ' WriteAllText creates the file when it is missing, so the path ends up holding an
            ' empty file either way.
            IO.File.WriteAllText(String.Format(ApplicationConstants.TokenFilePath, oVEToken), String.Empty)
        End If

    End Sub

    Public Shared Function ReadAllTokens() As String

        Dim result As String = String.Empty

        Dim oVEToken As String = GetVarEntorno(AmbitoEntorno.Usuario, VariableEntorno.WelbeToToken, Nothing)
        If oVEToken IsNot Nothing AndAlso My.Computer.FileSystem.FileExists(String.Format(ApplicationConstants.TokenFilePath, oVEToken)) Then
            result = String.Join(String.Empty, IO.File.ReadAllLines(String.Format(ApplicationConstants.TokenFilePath, oVEToken)))
        End If

        Return result

    End Function

    Public Shared Sub WriteAllTokens(tokens As String)

        Dim oVEToken As String = GetVarEntorno(AmbitoEntorno.Usuario, VariableEntorno.WelbeToToken, Nothing)
        If oVEToken IsNot Nothing Then
            IO.File.WriteAllText(String.Format(ApplicationConstants.TokenFilePath, oVEToken), tokens)
        End If

    End Sub

    Public Shared Function ReaddAllLinesInTXT(path As String, filename As String) As String()

        If My.Computer.FileSystem.FileExists(String.Format(ApplicationConstants.BasePath, path, filename)) Then
            Return IO.File.ReadAllLines(String.Format(ApplicationConstants.BasePath, path, filename))
        End If
        ' A missing file gives Nothing, not an empty array.
        Return Nothing
    End Function

End Class
