''' <summary>
''' Carries an Iddtext string and a CUITDespachante string, with no validation here.
''' </summary>
Public Class SenasaConsultar
    Public Property Iddtext As String
    Public Property CUITDespachante As String


End Class
