''' <summary>
''' Declares logging at four severity levels, each taking a message plus optional arguments; errors
''' also carry an exception.
''' </summary>
Public Interface ILogger
    Sub LogError(exception As Exception, message As String, ParamArray params() As Object)

    Sub LogDebug(message As String, ParamArray params() As Object)
    Sub LogWarning(message As String, ParamArray params() As Object)
    Sub LogInformation(message As String, ParamArray params() As Object)
End Interface
