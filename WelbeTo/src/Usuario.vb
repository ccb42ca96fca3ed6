''' <summary>
''' The user working in the program: the company the broker operates as (sent with the sub-account
''' queries). Nothing in the program sets it yet, so it goes as Nothing.
''' </summary>
Public Class Usuario
    Public Shared Property RAZON_SOCIAL_OP_AS As String
End Class
