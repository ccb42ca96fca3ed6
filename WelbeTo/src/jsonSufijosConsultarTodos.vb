''' <summary>
''' Holds one record of eight string fields, and every field, CSUFREGEX included, is kept as raw
''' text with no parsing or validation.
''' </summary>
Public Class jsonSufijosConsultarTodos

    Public Property CSUF As String

    Public Property ISUFPIG As String

    Public Property LSUFDESC As String

    Public Property CSUFOPCION As String

    Public Property CSUFTYP As String

    Public Property CSUFREGEX As String

    Public Property CSUFREGEXERROR As String

    Public Property CSUFESTADO As String

End Class
