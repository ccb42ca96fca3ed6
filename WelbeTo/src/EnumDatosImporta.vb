''' <summary>
''' Codes of an importer's tax data (IVA and Ganancias) as the service sends them: not defined yet,
''' or IVA only. Any other code is complete data.
''' </summary>
Public Class EnumDatosImporta
    Public Const SinDefinir As String = "0"
    Public Const SoloIVA As String = "1"
End Class
