''' <summary>
''' Shares one provisional declaration: its DataSet as JSON (ObjetoSerializado), from one workstation
''' to another (or to every workstation of the client when IdentPuestoDestino is Nothing).
''' </summary>
Public Class RecursosRegistrarProvisorio
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/Resources/RegistrarProvisorio"
    Public Property RecursoIDExt As String
    Public Property IdentPuestoOrigen As String
    Public Property ObjetoSerializado As String
    Public Property InfoComplementaria As String
    Public Property IdentPuestoDestino As String
    Public Property CuitImportador As String
End Class
