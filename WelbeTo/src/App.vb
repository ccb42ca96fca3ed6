''' <summary>
''' The kinds of resource the upload screen (ShowUploadResource) offers.
''' </summary>
Public Class App
    ''' <summary>Adding provisional declarations: the only option of the resource combo.</summary>
    Public Const PROVISORIO_NOMBRE_RECURSO_AGREGAR As String = "PROVISORIO"
End Class
