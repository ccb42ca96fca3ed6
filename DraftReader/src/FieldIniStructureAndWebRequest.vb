Imports DraftReader.Model
Imports System.Net
Imports System.Text
Imports System.IO
Imports Newtonsoft.Json
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Partial Public MustInherit Class SIMFileReader
End Class
''' <summary>
''' Class that is use for obtain data from Ini Files
''' </summary>
''' <remarks></remarks>
Public Class FieldIniStructure
    ''' <summary>
    ''' Name of the field that start with I
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Field() As String

    ''' <summary>
    ''' Table Where the data is storage
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Table() As String
    ''' <summary>
    ''' Types of Indicators (Assigned or ITEM)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Indicator() As IndicatorsEnum
    ''' <summary>
    ''' Number of the line that start with I
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property NumberOfLine() As Long
    ''' <summary>
    ''' Value for save in the table
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Value() As String
    ''' <summary>
    ''' Verify that the field that start with I is nulleable
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property IsNulleable() As Boolean?
    ''' <summary>
    ''' Number of block
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property NumberOfBlock() As Long
    ''' <summary>
    ''' Number of ITX
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ItemNumber() As Long
End Class
''' <summary>
''' Class With the data taken from the rulles Files
''' </summary>
''' <remarks></remarks>
Public Class TablesForIniFile
#Region "Properties"

    ''' <summary>
    ''' Name of the Table
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property TableName() As String

    ''' <summary>
    '''  Table Where the data is storage
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property AssignedTo() As String

    ''' <summary>
    ''' Table Where the data is storage
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Column() As String

    ''' <summary>
    ''' Type of the field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Type() As TypeCode
    ''' <summary>
    ''' Digits of the column
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Digits() As Long?
    ''' <summary>
    ''' Decimals of the column
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Decimals() As Long?
    ''' <summary>
    ''' Verify that the field´s table is nulleable
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property IsNulleable() As Boolean
    ''' <summary>
    ''' Kind of value of the column, from Type: String is text, Decimal and Int32 are numbers,
    ''' and DateTime (every other SQL type, see TraducType) is a date.
    ''' </summary>
    Public ReadOnly Property DataType() As DataType
        Get
            Select Case Type
                Case TypeCode.String
                    Return Model.Types.DataType.String
                Case TypeCode.Decimal, TypeCode.Int32
                    Return Model.Types.DataType.Number
                Case Else
                    Return Model.Types.DataType.Date
            End Select
        End Get
    End Property
#End Region
End Class
Public Class WebRequest
    Private Shared serviceUser As Integer() = "YOUR_SERVICE_USER".Select(Function(c) AscW(c)).ToArray()
    Private Shared servicePassword As Integer() = "YOUR_SERVICE_PASSWORD".Select(Function(c) AscW(c)).ToArray()
    Private Shared Function GetData(data As Integer()) As String
        Dim result As String = Nothing
        For Each item In data
            result += ChrW(item)
        Next
        Return result
    End Function
    ''' <summary>
    ''' Web request Post to webSite Destination
    ''' </summary>
    ''' <typeparam name="T">Type of the request</typeparam>
    ''' <param name="url">Url of the service</param>
    ''' <param name="dic">diccionary</param>
    ''' <param name="timeout">Timeout time for return the reponse</param>
    ''' <returns>Return a response</returns>
    Public Shared Function WSpost(Of T)(url As String, dic As Dictionary(Of String, String), Optional timeout As Integer = 300000) As T
        ServicePointManager.ServerCertificateValidationCallback = AddressOf AcceptAllCertifications

        Dim strParams As New StringBuilder
        For Each kvp As KeyValuePair(Of String, String) In dic
            strParams.Append(kvp.Key + kvp.Value)
        Next
        'create request and set parameters
        Dim request As HttpWebRequest = TryCast(HttpWebRequest.Create(ServiceAddress(String.Format("{0}?{1}", url, strParams.ToString))), HttpWebRequest)
        request.Method = "POST"
        request.ContentType = "application/x-www-form-urlencoded"

        request.Headers.Add("Authorization", "Basic " + Convert.ToBase64String(Encoding.GetEncoding("ISO-8859-1").GetBytes(GetData(serviceUser) + ":" + GetData(servicePassword))))


        Dim byteArray As Byte() = Encoding.UTF8.GetBytes(strParams.ToString)
        request.ContentLength = byteArray.Length
        request.Timeout = timeout
        'get request stream and write parameters
        Dim requestStream As Stream = request.GetRequestStream()
        requestStream.Write(byteArray, 0, byteArray.Length)
        If requestStream IsNot Nothing Then requestStream.Close()

        Dim myHttpWebResponse As HttpWebResponse = TryCast(request.GetResponse(), HttpWebResponse)
        Dim json As String = New StreamReader(myHttpWebResponse.GetResponseStream()).ReadToEnd()

        Return JsonConvert.DeserializeObject(Of T)(json)
    End Function
    ''' <summary>
    ''' Web request Post to Service Web 
    ''' </summary>
    ''' <typeparam name="T">Type of the request</typeparam>
    ''' <param name="url">Url of the service</param>
    ''' <param name="json">Request </param>
    ''' <param name="timeout">Timeout time for get the reponse</param>
    ''' <returns>Response</returns>
    Public Shared Function WSpostJson(Of T)(url As String, json As Object, Optional timeout As Integer = 300000) As T
        ServicePointManager.ServerCertificateValidationCallback = AddressOf AcceptAllCertifications
        Dim request As HttpWebRequest = TryCast(HttpWebRequest.Create(ServiceAddress(url)), HttpWebRequest)
        request.Method = "POST"
        request.ContentType = "application/json"
        request.Headers.Add("Authorization", "Basic " + Convert.ToBase64String(Encoding.GetEncoding("ISO-8859-1").GetBytes(GetData(serviceUser) + ":" + GetData(servicePassword))))

        request.Timeout = timeout

        Using streamWriter As New StreamWriter(request.GetRequestStream)
            streamWriter.Write(JsonConvert.SerializeObject(json))
        End Using

        Dim myHttpWebResponse As HttpWebResponse = TryCast(request.GetResponse(), HttpWebResponse)
        Using streamReader As New StreamReader(myHttpWebResponse.GetResponseStream())
            Dim result = streamReader.ReadToEnd()

            Return JsonConvert.DeserializeObject(Of T)(result)
        End Using

    End Function
    ''' <summary>
    ''' Web Request GET for get data form the service
    ''' </summary>
    ''' <typeparam name="T">Types of the request</typeparam>
    ''' <param name="url">Url Client</param>
    ''' <param name="dic">Diccionary</param>
    ''' <param name="timeout">Time out for the reponse</param>
    ''' <returns>Response</returns>
    Public Shared Function WSget(Of T)(url As String, dic As Dictionary(Of String, String), Optional timeout As Integer = 300000) As T
        ServicePointManager.ServerCertificateValidationCallback = AddressOf AcceptAllCertifications
        Dim strParams As New StringBuilder
        For Each kvp As KeyValuePair(Of String, String) In dic
            strParams.Append(kvp.Key + kvp.Value)
        Next
        'create request and set parameters
        Dim request As HttpWebRequest = TryCast(HttpWebRequest.Create(ServiceAddress(String.Format("{0}{1}", url, strParams.ToString))), HttpWebRequest)

        request.Headers.Add("Authorization", "Basic " + Convert.ToBase64String(Encoding.GetEncoding("ISO-8859-1").GetBytes(GetData(serviceUser) + ":" + GetData(servicePassword))))


        request.Timeout = timeout

        Dim myHttpWebResponse As HttpWebResponse = TryCast(request.GetResponse(), HttpWebResponse)
        Dim json As String = New StreamReader(myHttpWebResponse.GetResponseStream()).ReadToEnd()

        Return JsonConvert.DeserializeObject(Of T)(json)
    End Function
    ''' <summary>
    ''' Web request Post to webSite Destination
    ''' </summary>
    ''' <param name="url">Url of the service</param>
    ''' <param name="dic">Request</param>
    ''' <param name="pathAndName">path And Name of the file downloading</param>
    ''' <returns>Return true o false if the file was storage</returns>
    ''' <remarks></remarks>
    Public Shared Function WSpostDownloadFile(url As String, dic As Dictionary(Of String, String), pathAndName As String, Optional authorize As Boolean = True) As Boolean


        Dim strParams As New StringBuilder
        For Each kvp As KeyValuePair(Of String, String) In dic
            strParams.Append(kvp.Key + kvp.Value)
        Next
        'create request and set parameters
        Dim request As HttpWebRequest = TryCast(HttpWebRequest.Create(ServiceAddress(String.Format("{0}?{1}", url, strParams.ToString))), HttpWebRequest)
        request.Method = "POST"
        request.ContentType = "application/x-www-form-urlencoded"
        request.Timeout = 300000
        If authorize Then
            request.Headers.Add("Authorization", "Basic " + Convert.ToBase64String(Encoding.GetEncoding("ISO-8859-1").GetBytes(GetData(serviceUser) + ":" + GetData(servicePassword))))
        End If


        Dim byteArray As Byte() = Encoding.UTF8.GetBytes(strParams.ToString)
        request.ContentLength = byteArray.Length
        'get request stream and write parameters
        Dim requestStream As Stream = request.GetRequestStream()
        requestStream.Write(byteArray, 0, byteArray.Length)
        If requestStream IsNot Nothing Then requestStream.Close()

        Dim httpResponse As HttpWebResponse = TryCast(request.GetResponse(), HttpWebResponse)
        If httpResponse.StatusCode = HttpStatusCode.OK Then
            Dim responseStream As Stream = httpResponse.GetResponseStream
            Dim responseFileStream As New FileStream(pathAndName, FileMode.Create)
            Dim count As Long
            Dim responseBuffer(256) As Byte
            Do
                count = responseStream.Read(responseBuffer, 0, responseBuffer.Length)
                responseFileStream.Write(responseBuffer, 0, CInt(count))
            Loop Until count <= 0
            responseFileStream.Close()
            responseStream.Close()
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    '''  Web Request Json to Service web 
    ''' </summary>
    ''' <param name="url">Url customer</param>
    ''' <param name="json">Request</param>
    ''' <param name="pathAndName">Name And path Of the file downloading</param>
    ''' <param name="timeout">Timeout time for the return</param>
    ''' <returns>Return a bolean whit the File status downloaded</returns>
    Public Shared Function WSpostJsonDownloadFile(url As String, json As Object, pathAndName As String, Optional timeout As Integer = 300000) As Boolean
        ServicePointManager.ServerCertificateValidationCallback = AddressOf AcceptAllCertifications

        Dim request As HttpWebRequest = TryCast(HttpWebRequest.Create(ServiceAddress(url)), HttpWebRequest)
        request.Method = "POST"
        request.ContentType = "application/json"
        request.Headers.Add("Authorization", "Basic " + Convert.ToBase64String(Encoding.GetEncoding("ISO-8859-1").GetBytes(GetData(serviceUser) + ":" + GetData(servicePassword))))
        request.Timeout = timeout
        Using streamWriter As New StreamWriter(request.GetRequestStream)
            streamWriter.Write(JsonConvert.SerializeObject(json))
        End Using

        Dim httpResponse As HttpWebResponse = TryCast(request.GetResponse(), HttpWebResponse)
        If httpResponse.StatusCode = HttpStatusCode.OK Then
            Dim responseStream As Stream = httpResponse.GetResponseStream
            Dim responseFileStream As New FileStream(pathAndName, FileMode.Create)
            Dim count As Long
            Dim responseBuffer(256) As Byte
            Do
                count = responseStream.Read(responseBuffer, 0, responseBuffer.Length)
                responseFileStream.Write(responseBuffer, 0, CInt(count))
            Loop Until count <= 0
            responseFileStream.Close()
            responseStream.Close()
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' The environment variable WELBETO_SERVICE_HOST, when set (a scheme, host and port such as
    ''' http://127.0.0.1:5080), takes the place of the scheme, host and port of a service address.
    ''' </summary>
    Public Shared Function ServiceAddress(url As String) As String
        Dim host As String = Environment.GetEnvironmentVariable("WELBETO_SERVICE_HOST")
        If String.IsNullOrEmpty(host) Then Return url
        Return New Uri(host).GetLeftPart(UriPartial.Authority) & New Uri(url).PathAndQuery
    End Function

    Private Shared Function AcceptAllCertifications(ByVal sender As Object, ByVal certification As X509Certificate, ByVal chain As X509Chain, ByVal sslPolicyErrors As SslPolicyErrors) As Boolean
        Return sslPolicyErrors = SslPolicyErrors.None
    End Function

End Class
