''' <summary>
''' Wraps a single settable Iddtext string as its only property.
''' </summary>
Public Class SenasaDescargaPDF

    Public Property Iddtext As String

End Class
