''' <summary>
''' The suffix cell of an item in IndividualLoad's summary (IndividualLoad.Detail reads them as Resources.*):
''' its sub-items differ, or are the same.
''' </summary>
Partial Friend Class Resources
    Public Const diffs As String = "Distintos"
    Public Const same As String = "Iguales"
End Class
