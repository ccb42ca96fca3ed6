''' <summary>
''' Holds one record of five properties; FechaUltimoUso is nullable, and NroCliente defaults to
''' zero.
''' </summary>
Public Class jsonSesionesActivas
    Public Property NroCliente As Decimal
    Public Property CUITDespachante As String
    Public Property IdentPuesto As String
    Public Property TipoSesion As String
    Public Property FechaUltimoUso As Nullable(Of Date)
End Class
