''' <summary>
''' Lists the resources shared to one client's workstation.
''' </summary>
Public Class RecursosConsultarTodos
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/Resources/ConsultarTodos"
    Public Property Cliente As Integer
    Public Property IdentPuestoDestino As String
End Class
