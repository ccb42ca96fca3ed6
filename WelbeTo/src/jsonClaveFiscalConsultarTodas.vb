''' <summary>
''' One fiscal key kept for the broker: the CUIT it connects as (the key itself is not sent back).
''' </summary>
Public Class jsonClaveFiscalConsultarTodas
    Public Property CUITDespachante As String
    Public Property CuitAConectar As String
End Class
