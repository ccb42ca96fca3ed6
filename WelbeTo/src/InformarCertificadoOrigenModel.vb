''' <summary>
''' Groups a Provisorio string with a list of CertificadosPacOrigen entries, each holding Item,
''' Codigo, Valor and ItemDCEXP strings.
''' </summary>
Public Class InformarCertificadoOrigenModel
    Public Property Provisorio As String
    Public Property ListaCertificados As List(Of CertificadosPacOrigen)
End Class

Public Class CertificadosPacOrigen
    Public Property Item As String
    Public Property Codigo As String
    Public Property Valor As String
    Public Property ItemDCEXP As String
End Class
