''' <summary>
''' The program's own error, shown to the user as information. The message is a code of
''' MessagesCodes, whose text replaces it, or the text itself; args fill its placeholders.
''' </summary>
Public Class WelbeToException
    Inherits Exception

    Public Sub New()
    End Sub

    Public Sub New(message As String, ParamArray args() As Object)
        MyBase.New(MessagesCodes.ReturnMessage(If(args.Length = 0, message, String.Format(message, args)), args))
    End Sub

End Class
