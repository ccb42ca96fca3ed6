''' <summary>
''' Downloads the result file (zip) of one LNA request.
''' </summary>
Public Class LNADescarga
    Public Const RemoteAddress As String = "https://api.portal.example/WelbeToCoreEncrypt/LNA/Descarga"
    Public Property CUITDespachante As String
    Public Property Iddtext As String
End Class
