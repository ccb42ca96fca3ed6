''' <summary>
''' What the load notice hands the declarations picker in place of its confirmation message: none,
''' so the picked declaration is taken without a question.
''' </summary>
Public Class FiltroDestinacionesDefault
    Public Const Cobli As String = ""
End Class
