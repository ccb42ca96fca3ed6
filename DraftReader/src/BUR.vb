''' <summary>
''' Customs office (aduana): code and name. Unassigned dates read Date.MinValue.
''' </summary>
Public Class BUR

    Public Property CBUR As String
    Public Property LBUR As String
    Public Property DBUREFF As Date
    Public Property DBURFIN As Date

End Class
