''' <summary>
''' String-only record sharing the IDDT property with TPR and UserDDTs.
''' </summary>
Public Class TRC

    Public Property IDDT As String
    Public Property CTRCTIPDOC As String
    Public Property CTRCNUMDOC As String
    Public Property LTRCNOMBRE As String
    Public Property LTRCDOMIC As String

End Class
