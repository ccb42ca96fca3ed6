Imports System.Threading

''' <summary>
''' What Main's menu shares with the request it starts: the cancellation that the stop button
''' cancels (the program's AppGlobals.CancellationToken), the configuration the screens need before
''' use (the SIM connection the licence gives), and whether a request holds the menu.
''' </summary>
Public Class GlobalsOptions

    Private running As Boolean

    Public Property CancellationTokenSource As CancellationTokenSource
        Get
            Return AppGlobals.CancellationToken
        End Get
        Set(value As CancellationTokenSource)
            AppGlobals.CancellationToken = value
        End Set
    End Property

    Public ReadOnly Property TypeCassettes As String
        Get
            Return AppGlobals.ConectionString
        End Get
    End Property

    ''' <summary>True while a request started from the menu holds it.</summary>
    Public Function FlagState() As Boolean
        Return running
    End Function

    ''' <summary>Marks the request started from the menu as running, or clears it (False, Nothing).</summary>
    Public Sub SetFlagState(state As Boolean, sender As Object)
        running = state
    End Sub

End Class
