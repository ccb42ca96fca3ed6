''' <summary>
''' Formats of the SENASA packaging links screen (SIGEmbalaje): the dates shown and the files
''' offered when the statement's PDF is saved.
''' </summary>
Friend NotInheritable Class ScreenResources
    Friend Const DateFormat As String = "dd/MM/yyyy"
    Friend Const DateTimeFormat As String = "dd/MM/yyyy HH:mm"
    Friend Const FileFilters As String = "PDF (*.pdf)|*.pdf|Todos los archivos (*.*)|*.*"
End Class
