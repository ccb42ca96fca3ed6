''' <summary>
''' The licence check of the functions that need one: the licence server is asked, as Main asks it
''' at start, and only a granted licence lets the function run.
''' </summary>
Public Class Licencia

    ''' <summary>
    ''' The kind of licence a function needs. WithoutLic: no licence beyond the program's own.
    ''' </summary>
    Public Enum TipoLicencia
        WithoutLic
    End Enum

    ''' <summary>
    ''' True when the licence server grants the program's licence; otherwise its answer is shown and
    ''' the result is False.
    ''' </summary>
    Public Shared Function LicenciaActiva(tipo As TipoLicencia) As Boolean
        Dim answer As jsonActivacionResponse = New RegisterService().IsAuthorizedApp(My.Application.Info.Title, My.Application.Info.Version.ToString(), Settings.VoidString)
        If answer IsNot Nothing AndAlso answer.Result = Settings.Enums.True Then Return True
        ScreenUtils.ShowMessageError(answer?.errorMessage)
        Return False
    End Function

End Class
