''' <summary>
''' Shows message boxes titled with the application's description. ShowCriticalError inserts the
''' exception's message into the generalException resource text, ShowMessageQuestion returns the
''' user's Yes or No, and the information and error variants differ only in icon.
''' </summary>
Public Class ScreenUtils

    Public Shared Sub ShowCriticalError(ex As Exception)
        MsgBox(String.Format(My.Resources.generalException, ex.Message),
             MsgBoxStyle.Critical,
             My.Application.Info.Description)
    End Sub


    Public Shared Function ShowMessageQuestion(text As String) As MsgBoxResult
        Return MsgBox(text,
                      MsgBoxStyle.Question + MsgBoxStyle.YesNo,
             My.Application.Info.Description)

    End Function

    Public Shared Function ShowMessageInfo(text As String)
        Return MsgBox(text,
                  MsgBoxStyle.Information,
             My.Application.Info.Description)

    End Function

    Public Shared Sub ShowMessageError(text As String)
        MsgBox(text,
             MsgBoxStyle.Critical,
             My.Application.Info.Description)
    End Sub

End Class
