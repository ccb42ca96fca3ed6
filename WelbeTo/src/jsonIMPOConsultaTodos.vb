''' <summary>
''' Holds one record with twelve properties and no logic. NroClienteSIF is a Decimal that defaults
''' to 0 when unset. The four date-time fields are nullable and stay Nothing when absent, so code
''' reading them must check HasValue before using Value.
''' </summary>
Public Class jsonIMPOConsultaTodos
    Public Property IdentPuesto As String
    Public Property NroClienteSIF As Decimal
    Public Property CUITDespachante As String
    Public Property CUITImpoExpo As String
    Public Property IVAADREDUCCION As String
    Public Property FechaHoraUltimaActualizacionIVA As Nullable(Of DateTime)
    Public Property GANANEXIMICION As String
    Public Property FechaHoraUltimaActualizacionGAN As Nullable(Of DateTime)
    Public Property FechaHoraRegistroIMPO As Nullable(Of DateTime)
    Public Property MotivoFinActualizacion As String
    Public Property FechaHoraFinActualizacion As Nullable(Of DateTime)
    Public Property RazonSocial As String
End Class
