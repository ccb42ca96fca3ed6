''' <summary>
''' Cancellation of an earlier declaration's item (IDCNAPU, NDCNARTAPU, NDCNSBTAPU) by item NDCNART.
''' IDCN holds the IDDT of the cancelling declaration. Numbers are nullable, so a missing one stays
''' Nothing.
''' </summary>
Public Class DCN

    Public Property IDCN As String
    Public Property NDCNART As Integer?
    Public Property IDCNAPU As String
    Public Property NDCNARTAPU As Decimal?
    Public Property NDCNSBTAPU As Decimal?
    Public Property QDCNAPU As Decimal?
    Public Property NDCNORDEN As Decimal?
    Public Property CDCNEXPEDT As String
    Public Property CDCNRESOL As String
    Public Property CDCNEXPAPU As String
    Public Property CDCNNCM As String
    Public Property IDCNESPNCE As String

End Class
