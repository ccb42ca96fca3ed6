''' <summary>
''' Groups an Iddtext with client, CUIT, station, Token and Clave strings, all of them settable.
''' </summary>
Public Class SenasaEnviar
    Public Property Iddtext As String
    Public Property Cliente As String
    Public Property CUITDespachante As String
    Public Property IdentPuesto As String
    Public Property Token As String
    Public Property Clave As String
End Class
