''' <summary>
''' Document covering a declaration (IDDT), given on the header (NART "0000"). QDCMUNTEST is
''' nullable, so a missing quantity stays Nothing.
''' </summary>
Public Class DCM

    Public Property IDDT As String
    Public Property NART As String
    Public Property CIDCM As String
    Public Property CDCMNART As String
    Public Property CDCMPAYPAC As String
    Public Property CDCMUNTEST As String
    Public Property QDCMUNTEST As Decimal?

End Class
