''' <summary>
''' Wraps a single Iddtext string, with no other state or behavior.
''' </summary>
Public Class SenasaDetener
    Public Property Iddtext As String

End Class
