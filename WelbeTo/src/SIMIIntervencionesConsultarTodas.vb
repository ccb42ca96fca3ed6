''' <summary>
''' Pairs a CUITDespachante string with an Iddtext string, and checks neither value.
''' </summary>
Public Class SIMIIntervencionesConsultarTodas
    Public Property CUITDespachante As String
    Public Property Iddtext As String


End Class
