''' <summary>
''' Registers one LNA request: the declaration, its annex and an optional additional file, both as
''' Base64.
''' </summary>
Public Class LNAGuardar
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/LNA/Registrar"
    Public Property Iddtext As String
    Public Property IdentPuesto As String
    Public Property CUITDespachante As String
    Public Property NroCliente As String
    Public Property FechaOficializacion As Date?
    Public Property Observaciones As String
    Public Property FileAnexo As String
    Public Property FileAdicional As String
End Class
