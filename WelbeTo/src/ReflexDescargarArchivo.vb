''' <summary>
''' The download of a generated file: its address and the two form fields (the folder and the name
''' the server gave), written as "key" & value one after the other.
''' </summary>
Public Class ReflexDescargarArchivo
    Public Const RemoteAddress As String = "http://api.portal.example/Reflex/Site/Operaciones/Descarga.asp"
    Public Const key1 As String = "path="
    Public Const key2 As String = "&file="
End Class
