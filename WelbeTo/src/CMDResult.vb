''' <summary>
''' Holds the outcome of a command: a Resultado value of OK or ERR plus a message text, both set and
''' read through plain properties that do no checking.
''' </summary>
Public Class CMDResult
    Public Enum Resultado
        OK
        ERR
    End Enum
    Private _result As Resultado
    Public Property Result() As Resultado
        Get
            Return _result
        End Get
        Set(ByVal value As Resultado)
            _result = value
        End Set
    End Property
    Private _mesage As String
    Public Property Mesage() As String
        Get
            Return _mesage
        End Get
        Set(ByVal value As String)
            _mesage = value
        End Set
    End Property

End Class
