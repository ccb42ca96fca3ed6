''' <summary>
''' Certificate of a declaration (IDDT) or of its item NART: CCCM is a PTR code, MCCM its detail.
''' </summary>
Public Class CCM

    Public Property IDDT As String
    Public Property NART As String
    Public Property CCCM As String
    Public Property MCCM As String
    Public Property CCCMNART As String

End Class
