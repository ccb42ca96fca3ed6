''' <summary>
''' Plain data holder with two strings and two Date properties defaulting to Date.MinValue.
''' </summary>
Public Class TAX

    Public Property CTAX As String
    Public Property LTAXABR As String
    Public Property DTAXEFF As Date
    Public Property DTAXFIN As Date

End Class
