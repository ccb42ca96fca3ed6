''' <summary>
''' Replaces the note (InfoComplementaria) of one shared provisional declaration.
''' </summary>
Public Class RecursosActualizarInformacionProvisorio
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/Resources/ActualizarInformacionProvisorio"
    Public Property RecursoIDExt As String
    Public Property InfoComplementaria As String
End Class
