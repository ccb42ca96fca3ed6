''' <summary>
''' An active load notice of the broker. Every field is text, shown as received.
''' </summary>
Public Class jsonAVCConsultarTodos
    Public Property Iddtext As String
    Public Property CUITImpoExpo As String
    Public Property FechaOficializacion As String
    Public Property Estado As String
    Public Property Canal As String
    Public Property Aduana As String
    Public Property Deposito As String
    Public Property IdentificadorAVC As String
    Public Property FechaHoraAVC As String
    Public Property Calle As String
    Public Property NroPuerta As String
    Public Property Localidad As String
    Public Property Telefono As String
    Public Property Observaciones As String
End Class
