Namespace Global.Limon
    ''' <summary>
    ''' The results the licence answer gives; SUCCESS is the one that enables the program.
    ''' </summary>
    Public Class Result
        Public Const SUCCESS As String = Global.WelbeTo.Settings.Enums.True
    End Class
End Namespace
