' Calls a web service over HTTP with JSON, sending an Authorization header and encrypted request
' data, and turns service failures into application exceptions. Every method resolves the address
' through DraftReader.WebRequest.ServiceAddress, builds the header from AppSecret and
' MasterPassphrase, and reads the response. WSpostJson and WSpostJsonDownloadFile post a
' GenericPost whose Data holds the encrypted serialized object, while the second WSget puts that
' encrypted object into the URL instead. All four share the same WebException handling, which
' raises either a WelbeToException carrying the service's error text or a connection-problem
' ApplicationException.
Imports System.IO
Imports System.Net
Public Class WebRequestEncryped

    ''' <summary>
    ''' Both values are kept as arrays of UTF-16 code units, built once when the class is first
    ''' used, and turned back into strings by GetValueFromEnumerable.
    ''' </summary>
    Private Shared AppSecret As Integer() = "YOUR_APP_SECRET".Select(Function(c) AscW(c)).ToArray()
    Private Shared MasterPassphrase As Integer() = "YOUR_MASTER_PASSPHRASE".Select(Function(c) AscW(c)).ToArray()

    ''' <summary>
    ''' Appends each code unit as a character. An empty array returns Nothing.
    ''' </summary>
    Private Shared Function GetValueFromEnumerable(values As Integer()) As String
        Dim res As String = Nothing

        For Each code In values
            res += ChrW(code)
        Next

        Return res
    End Function

    ''' <summary>
    ''' timeout is in milliseconds, so the default 300000 allows five minutes. Exceptions other than
    ''' WebException, such as a failure to deserialize the response, are not caught here.
    ''' </summary>
    Public Shared Function WSpostJson(Of TRequest, TResponse)(url As String, obj As TRequest, Optional timeout As Integer = 300000) As TResponse

        Try
            Dim request As HttpWebRequest = WebRequest.Create(DraftReader.WebRequest.ServiceAddress(url))

            request.Method = Constants.HttpCommunication.HttpMethodPost
            request.ContentType = Constants.HttpCommunication.ContentTypeJson
            ' The header value is AuthorizationType followed by the Base64 of AppSecret and
            ' MasterPassphrase joined with DoubleDot, encoded with the configured encoding. Every
            ' method builds it the same way.
            request.Headers.Add(Constants.HttpCommunication.AuthorizationParam, Constants.HttpCommunication.AuthorizationType + Convert.ToBase64String(System.Text.Encoding.GetEncoding(Constants.HttpCommunication.Encoding).GetBytes(GetValueFromEnumerable(AppSecret) + Constants.HttpCommunication.DoubleDot + GetValueFromEnumerable(MasterPassphrase))))
            request.Timeout = timeout

            ' The request object is serialized and encrypted first, then wrapped in GenericPost
            ' and serialized again, so the body is a JSON object carrying the encrypted text in
            ' Data.
            Dim json As String = Newtonsoft.Json.JsonConvert.SerializeObject(New GenericPost() With {.Data = Encryption.EncryptSerializedObject(Of TRequest)(obj, False)})

            Dim response As HttpWebResponse

            ' The Using closes the request stream, completing the body, before GetResponse is
            ' called.
            Using streamWriter = New StreamWriter(request.GetRequestStream())
                streamWriter.Write(json)
            End Using

            ' For error status codes GetResponse throws WebException rather than returning, so
            ' only successful responses reach the deserializer.
            response = request.GetResponse()

            Using streamReader = New StreamReader(response.GetResponseStream())
                Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of TResponse)(streamReader.ReadToEnd())
            End Using
        Catch e As WebException
            ' No HTTP response, as with a timeout or a failed connection, becomes the
            ' connection-problem ApplicationException.
            Dim errorResponse = TryCast(e.Response, HttpWebResponse)
            If errorResponse Is Nothing Then
                Throw New ApplicationException(Constants.Exceptions.ConnectionProblem)
            End If

            Using streamReader = New StreamReader(errorResponse.GetResponseStream())
                Dim responseText = streamReader.ReadToEnd()
                ' An error body containing either JSON error marker is parsed by
                ' GenericApiResponse, and its ErrorDescription becomes a WelbeToException. Any
                ' other error body is reported as a connection problem.
                If responseText.Contains(Constants.JsonError.SerializationError) OrElse responseText.Contains(Constants.JsonError.messageCode) Then
                    'json error
                    Throw New WelbeToException(WelbeTo.Infrastructure.WebApi.Utils.GenericApiResponse.GetResponse(responseText).ErrorDescription)
                End If
                Throw New ApplicationException(Constants.Exceptions.ConnectionProblem)
            End Using
        End Try
    End Function

    ''' <summary>
    ''' Same flow as WSpostJson but with no body: a GET with only the Authorization header and
    ''' timeout set.
    ''' </summary>
    Public Shared Function WSget(Of TResponse)(url As String, Optional timeout As Integer = 300000) As TResponse
        Try
            Dim request As HttpWebRequest = WebRequest.Create(DraftReader.WebRequest.ServiceAddress(url))
            request.Headers.Add(Constants.HttpCommunication.AuthorizationParam, Constants.HttpCommunication.AuthorizationType + Convert.ToBase64String(System.Text.Encoding.GetEncoding(Constants.HttpCommunication.Encoding).GetBytes(GetValueFromEnumerable(AppSecret) + Constants.HttpCommunication.DoubleDot + GetValueFromEnumerable(MasterPassphrase))))
            request.Timeout = timeout

            Dim response As HttpWebResponse = request.GetResponse()

            Using streamReader = New StreamReader(response.GetResponseStream())
                Dim responseText As String = streamReader.ReadToEnd()
                Dim res As TResponse = Newtonsoft.Json.JsonConvert.DeserializeObject(Of TResponse)(responseText)
                Return res
            End Using
        Catch e As WebException
            Dim errorResponse = TryCast(e.Response, HttpWebResponse)
            If errorResponse Is Nothing Then
                Throw New ApplicationException(Constants.Exceptions.ConnectionProblem)
            End If

            Using streamReader = New StreamReader(errorResponse.GetResponseStream())
                Dim responseText = streamReader.ReadToEnd()
                If responseText.Contains(Constants.JsonError.SerializationError) OrElse responseText.Contains(Constants.JsonError.messageCode) Then
                    'json error
                    Throw New WelbeToException(WelbeTo.Infrastructure.WebApi.Utils.GenericApiResponse.GetResponse(responseText).ErrorDescription)
                End If
                Throw New ApplicationException(Constants.Exceptions.ConnectionProblem)
            End Using
        End Try
    End Function

    Public Shared Function WSget(Of TRequest, TResponse)(url As String, obj As TRequest, Optional timeout As Integer = 300000) As TResponse
        Try
            ' Here the encrypted object goes into the URL through the UrlWithDataInString
            ' template, with True as the second EncryptSerializedObject argument where the POST
            ' methods pass False.
            Dim urlReq As String = String.Format(Constants.HttpCommunication.UrlWithDataInString, url, Encryption.EncryptSerializedObject(Of TRequest)(obj, True))
            Dim request As HttpWebRequest = WebRequest.Create(DraftReader.WebRequest.ServiceAddress(urlReq))
            request.Headers.Add(Constants.HttpCommunication.AuthorizationParam, Constants.HttpCommunication.AuthorizationType + Convert.ToBase64String(System.Text.Encoding.GetEncoding(Constants.HttpCommunication.Encoding).GetBytes(GetValueFromEnumerable(AppSecret) + Constants.HttpCommunication.DoubleDot + GetValueFromEnumerable(MasterPassphrase))))
            request.Timeout = timeout

            Dim response As HttpWebResponse = request.GetResponse()

            Using streamReader = New StreamReader(response.GetResponseStream())
                Dim responseText As String = streamReader.ReadToEnd()
                Dim res As TResponse = Newtonsoft.Json.JsonConvert.DeserializeObject(Of TResponse)(responseText)
                Return res
            End Using

        Catch e As WebException
            Dim errorResponse = TryCast(e.Response, HttpWebResponse)
            If errorResponse Is Nothing Then
                Throw New ApplicationException(Constants.Exceptions.ConnectionProblem)
            End If

            Using streamReader = New StreamReader(errorResponse.GetResponseStream())
                Dim responseText = streamReader.ReadToEnd()
                If responseText.Contains(Constants.JsonError.SerializationError) OrElse responseText.Contains(Constants.JsonError.messageCode) Then
                    'json error
                    Throw New WelbeToException(WelbeTo.Infrastructure.WebApi.Utils.GenericApiResponse.GetResponse(responseText).ErrorDescription)
                End If
                Throw New ApplicationException(Constants.Exceptions.ConnectionProblem)
            End Using

        End Try

    End Function

    Public Shared Function WSpostJsonDownloadFile(Of TRequest)(url As String, obj As TRequest, pathAndName As String, Optional timeout As Integer = 300000) As Boolean

        Try
            Dim request As HttpWebRequest = WebRequest.Create(DraftReader.WebRequest.ServiceAddress(url))

            request.Method = Constants.HttpCommunication.HttpMethodPost
            request.ContentType = Constants.HttpCommunication.ContentTypeJson
            request.Headers.Add(Constants.HttpCommunication.AuthorizationParam, Constants.HttpCommunication.AuthorizationType + Convert.ToBase64String(System.Text.Encoding.GetEncoding(Constants.HttpCommunication.Encoding).GetBytes(GetValueFromEnumerable(AppSecret) + Constants.HttpCommunication.DoubleDot + GetValueFromEnumerable(MasterPassphrase))))
            request.Timeout = timeout

            Dim json As String = Newtonsoft.Json.JsonConvert.SerializeObject(New GenericPost() With {.Data = Encryption.EncryptSerializedObject(Of TRequest)(obj, False)})

            Dim response As HttpWebResponse

            Using streamWriter = New StreamWriter(request.GetRequestStream())
                streamWriter.Write(json)
            End Using

            response = request.GetResponse()

            ' GetResponse already throws for error status codes, so this False branch covers only
            ' other non-error statuses, and it closes the response itself.
            If response.StatusCode = HttpStatusCode.OK Then
                Using responseStream As Stream = response.GetResponseStream()
                    ' FileMode.Create overwrites any existing file at pathAndName.
                    Using writeStream = New FileStream(pathAndName, FileMode.Create)
                        Dim len As Long
                        ' Declared with upper bound 256, the array holds 257 bytes. The loop
                        ' copies chunks until Read returns 0, and the final zero-length Write
                        ' changes nothing.
                        Dim buff(256) As Byte
                        Do
                            len = responseStream.Read(buff, 0, buff.Length)
                            writeStream.Write(buff, 0, len)
                        Loop While len > 0
                    End Using
                End Using
                Return True
            Else
                response.Close()
                Return False
            End If


        Catch e As WebException
            Dim errorResponse = TryCast(e.Response, HttpWebResponse)
            If errorResponse Is Nothing Then
                Throw New ApplicationException(Constants.Exceptions.ConnectionProblem)
            End If

            Using streamReader = New StreamReader(errorResponse.GetResponseStream())
                Dim responseText = streamReader.ReadToEnd()
                If responseText.Contains(Constants.JsonError.SerializationError) OrElse responseText.Contains(Constants.JsonError.messageCode) Then
                    'json error
                    Throw New WelbeToException(WelbeTo.Infrastructure.WebApi.Utils.GenericApiResponse.GetResponse(responseText).ErrorDescription)
                End If
                Throw New ApplicationException(Constants.Exceptions.ConnectionProblem)
            End Using
        End Try

    End Function


End Class
