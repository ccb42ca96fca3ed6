''' <summary>
''' Plain data holder carrying an IDDT string like TRC and UserDDTs; its four Decimal? properties
''' stay Nothing, not zero, when unset.
''' </summary>
Public Class TPR

    Public Property IDDT As String
    Public Property LTPRTRANSP As String
    Public Property CTPRIGCO As String
    Public Property CTPRDAPREG As String
    Public Property MTPRAJUINC As Decimal?
    Public Property MTPRAJUDED As Decimal?
    Public Property MTPRCOTIZ As Decimal?
    Public Property NLDSMSRBRT As Decimal?
    Public Property ITIT As String
    Public Property CTPRTLD As String

End Class
