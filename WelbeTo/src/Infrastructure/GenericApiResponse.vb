Namespace Infrastructure.WebApi.Utils

    ''' <summary>
    ''' Reads the error body the backend writes when it refuses a request.
    ''' </summary>
    Public Class GenericApiResponse

        Public Shared Function GetResponse(text As String) As jsonErrorResponse
            Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of jsonErrorResponse)(text)
        End Function

    End Class

End Namespace
