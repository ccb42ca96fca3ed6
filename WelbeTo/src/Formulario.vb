''' <summary>
''' The states (Estado) of an authorship ratification that decide what RatifyAuthorship lets the
''' user do with a row: show its errors, send it again, delete it.
''' </summary>
Friend NotInheritable Class Formulario
    Friend Const CODIGO_ERROR As String = "ERROR"
    Friend Const ARCHIVO_COD As String = "ARCHIVO"
    Friend Const ESTADO_REGISTRO_RECHAZADO As String = "RECHAZADO"
End Class
