''' <summary>
''' Wraps a single settable CUITDespachante string as its only property.
''' </summary>
Public Class SenasaConsultarTodas
    Public Property CUITDespachante As String


End Class
