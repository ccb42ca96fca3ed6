''' <summary>
''' Asks for one shared provisional declaration with its serialized DataSet.
''' </summary>
Public Class RecursosDescargarProvisorio
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/Resources/DescargarProvisorio"
    Public Property RecursoIDExt As String
End Class
