''' <summary>
''' Holds one record with no logic, mixing typed and text fields. NroCliente is a Decimal defaulting
''' to 0. FechaOficializacion, FechaEstado and FechaPresentacionLNA are nullable dates that stay
''' Nothing when unset, while Estado, Resultado and the two file fields are plain strings.
''' </summary>
Public Class jsonLNAConsultarTodas
    Public Property Iddtext As String
    Public Property IdentPuesto As String
    Public Property NroCliente As Decimal
    Public Property CUITDespachante As String
    Public Property CUITImpoExpo As String
    Public Property RazonSocialImpoExpo As String
    Public Property FechaOficializacion As Nullable(Of DateTime)
    Public Property Observaciones As String
    Public Property Estado As String
    Public Property FechaEstado As Nullable(Of DateTime)
    Public Property Resultado As String
    Public Property FechaPresentacionLNA As Nullable(Of DateTime)
    Public Property FileAnexo As String
    Public Property FileAdicional As String
End Class
