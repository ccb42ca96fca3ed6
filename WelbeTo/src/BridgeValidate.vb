Imports KitWindowManager.Models

''' <summary>
''' What the Kit answered so far in the validation that KitWindowManager is driving, as result rows
''' of the progress window (ShowProgressValidation): each recorded action of an item.
''' </summary>
Public Module BridgeValidate

    ''' <summary>
    ''' Every action recorded for the declaration's items.
    ''' </summary>
    Public Function GetResultsCPP() As List(Of Result)
        Return ToResults(Function(action) True)
    End Function

    ''' <summary>
    ''' The actions that make an item invalid: all but the Kit's messages, unless withMessages.
    ''' </summary>
    Public Function GetInvalidResults(withMessages As Boolean) As List(Of Result)
        Return ToResults(Function(action) withMessages OrElse Not ArancelActionType.Message.Equals(action.ArancelActionType))
    End Function

    Private Function ToResults(include As Func(Of AraAction, Boolean)) As List(Of Result)
        Dim responses = KitOperations.ValidationManager?.Responses?.DraftResponses
        If responses Is Nothing Then Return New List(Of Result)
        Return responses.SelectMany(Function(item) item.Value.Where(Function(a) a IsNot Nothing AndAlso include(a)).Select(Function(a) New Result With {
            .Causante = a.ArancelActionType, .Item = item.Key, .Numero = a.ID, .Descripcion = a.Message})).ToList()
    End Function

End Module
