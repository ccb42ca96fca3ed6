Imports System.Data.SqlClient

''' <summary>
''' The program's connection to the SIM database, as the licence left it.
''' </summary>
Public Class ConfigurationClass

    Public Shared ReadOnly Property ConectionString As String
        Get
            Return AppGlobals.ConectionString
        End Get
    End Property

    ''' <summary>
    ''' Tells the user when the SIM database the program needs does not answer.
    ''' </summary>
    Public Shared Sub MessageReq()
        Try
            Using connection As New SqlConnection(ConectionString)
                connection.Open()
            End Using
        Catch ex As Exception
            ScreenUtils.ShowMessageError(ex.Message)
        End Try
    End Sub

End Class
