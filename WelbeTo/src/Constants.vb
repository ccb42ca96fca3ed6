''' <summary>
''' Fixed values shared by the program. Partial, so each part of the program keeps its own values
''' in its own group.
''' </summary>
Partial Public Class Constants

    ''' <summary>
    ''' How the requests to the backend are made: an authorization header of AuthorizationType
    ''' followed by the Base64 of "user:password" in Encoding, and a GET payload as the data
    ''' parameter of the address.
    ''' </summary>
    Public Class HttpCommunication
        Public Const HttpMethodPost As String = "POST"
        Public Const ContentTypeJson As String = "application/json"
        Public Const AuthorizationParam As String = "Authorization"
        Public Const AuthorizationType As String = "Basic "
        Public Const Encoding As String = "ISO-8859-1"
        Public Const DoubleDot As String = ":"
        Public Const UrlWithDataInString As String = "{0}?data={1}"
    End Class

    ''' <summary>
    ''' Markers of an error body that the backend writes itself; any other error body is a
    ''' connection problem.
    ''' </summary>
    Public Class JsonError
        Public Const SerializationError As String = "SerializationError"
        Public Const messageCode As String = "messageCode"
    End Class

    Public Class Exceptions
        Public Const ConnectionProblem As String = "No se pudo conectar con el servidor. Verifique su conexión e intente nuevamente."
    End Class

    ''' <summary>
    ''' Separates the declarations of one request (PresentLNA).
    ''' </summary>
    Public Const C_SCOMMA As String = ";"

    ''' <summary>
    ''' The members of a Generic pair that a combo box shows (Value) and gives (Key).
    ''' </summary>
    Public Const Key As String = "Key"
    Public Const Value As String = "Value"

    ''' <summary>
    ''' A number as the screens show it (comma decimals, as FormaToNum writes it) and as the SQL takes
    ''' it (IndividualLoad): Replace(DecimalSeparatorInvariant, DecimalSeparatorCurrent).
    ''' </summary>
    Public Const DecimalSeparatorInvariant As String = ","
    Public Const DecimalSeparatorCurrent As String = "."

End Class
