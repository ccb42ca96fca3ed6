''' <summary>
''' Removes shared resources: RecursoIDExt holds their external ids joined by StringConstants.STR7810.
''' </summary>
Public Class RecursosBorrar
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/Resources/Borrar"
    Public Property IdentPuestoBaja As String
    Public Property RecursoIDExt As String
End Class
