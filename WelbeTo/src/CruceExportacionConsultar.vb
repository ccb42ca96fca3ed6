''' <summary>
''' Plain data holder pairing a despachante CUIT with an Iddtext key.
''' </summary>
Public Class CruceExportacionConsultar
    Public Property CUITDespachante As String
    Public Property Iddtext As String
End Class
