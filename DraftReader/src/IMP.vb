''' <summary>
''' Plain data record with no behaviour: two Integer properties, which default to 0, and two String
''' properties.
''' </summary>
Public Class IMP
    Public Property NRO_HOJA As Integer
    Public Property TIPO As Integer
    Public Property NRO_CAMPO As String
    Public Property VALOR As String

End Class
