''' <summary>
''' Packages of a declaration (IDDT). Quantities and weight are nullable, so a missing one stays
''' Nothing.
''' </summary>
Public Class BUL

    Public Property IDDT As String
    Public Property CBULEXT As String
    Public Property NBULLIG As String
    Public Property CBULNATEMB As String
    Public Property LBULNUMCLS As String
    Public Property QBULUMMBRT As Decimal?
    Public Property QBULDECLAR As Integer?
    Public Property QBULDSP As Integer?
    Public Property QBULDSO As Integer?
    Public Property CBULUNTMSR As String

End Class
