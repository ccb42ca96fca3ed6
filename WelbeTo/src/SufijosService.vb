''' <summary>
''' Fetches the list from the ConsultarSufijos endpoint with a bare WSget call, timeout argument
''' 300000, and returns it unchanged.
''' </summary>
Public Class SufijosService

    Const url As String = "https://b2b.example/WelbeToCoreEncrypt/Sufijos/"
    Const ApiConsultarSufijos As String = url & "ConsultarSufijos"

    Public Function ConsultarSufijosParaElItem() As List(Of jsonSufijosConsultarTodos)
        ' This query sends no request data.
        Dim response = WSget(Of List(Of jsonSufijosConsultarTodos))(ApiConsultarSufijos, 300000)

        Return response
    End Function

End Class
