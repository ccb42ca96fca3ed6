''' <summary>
''' Holds one notification record keyed by a Guid. FechaPublicacion is a plain DateTime, while
''' FechaLeido is nullable and stays Nothing until set.
''' </summary>
Public Class jsonNotificacionesConsultar
    Public Property ID As Guid
    Public Property IdentPuesto As String
    Public Property NroCliente As Decimal
    Public Property Mensaje As String
    Public Property Leido As String
    Public Property FechaLeido As Nullable(Of DateTime)
    Public Property FechaPublicacion As DateTime
End Class
