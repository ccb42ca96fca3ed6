Imports System.Runtime.CompilerServices
Imports DraftReader

''' <summary>
''' The declaration lookups of the value sheets' list (ValueSheet's GridHV): a declaration of the
''' SIM by its number, and its containers.
''' </summary>
Friend Module ValueSheetData

    <Extension>
    Public Function GetIDDTFromISS(db As Database, iddt As String) As Task(Of List(Of IDDTRow))
        Return Task.Run(Function() db.QueryDB(Of IDDTRow)(String.Format("SELECT [IDDT] AS [ID] FROM [DDT] WHERE [IDDT]='{0}'", If(iddt, String.Empty).Replace("'", "''"))))
    End Function

    ''' <summary>The declaration number without the separators a list may show.</summary>
    <Extension>
    Public Function ReplaceDeclarationInSubItems(iddt As String) As String
        Return If(iddt, String.Empty).Replace("-", String.Empty).Replace(" ", String.Empty)
    End Function
End Module

Friend Class IDDTRow
    Public Property ID As String
End Class

Friend Class Containers
    Public Property IDCN As String
End Class

Friend Class ImportDocumentService
    Public Function ReplaceDeclarationInSubItems(iddt As String) As String
        Return ValueSheetData.ReplaceDeclarationInSubItems(iddt)
    End Function
End Class
