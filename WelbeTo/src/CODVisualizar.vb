''' <summary>
''' Plain data holder for a COD view: despachante CUIT, certificate ID and file.
''' </summary>
Public Class CODVisualizar
    Public Property CuitDespachante As String
    Public Property CertificateID As String
    Public Property File As String
End Class
