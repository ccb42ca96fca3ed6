''' <summary>
''' String fields plus a DVENEFF/DVENFIN Date pair, each defaulting to Date.MinValue when unset.
''' </summary>
Public Class VEN

    Public Property CVEN As String
    Public Property LVEN As String
    Public Property LVENLBL As String
    Public Property CVENINT As String
    Public Property DVENEFF As Date
    Public Property DVENFIN As Date

End Class
