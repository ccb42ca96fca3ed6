''' <summary>
''' The endings of the deposit statuses (ISTA) a declaration passes between: two letters after the
''' status' first two, or one after its first three (the Extra ones).
''' </summary>
Public Class StatusNames
    Public Const ArrivalPresented As String = "AP"
    Public Const ArrivalProcessed As String = "AT"
    Public Const UnloadingProcessed As String = "DT"
    Public Const IsFinal As String = "F"
    Public Const ArrivalPresentedExtra As String = "A"
    Public Const UnloadingProcessedExtra As String = "D"
End Class

''' <summary>
''' The STA.CSTACANDSO of a status by the country it serves.
''' </summary>
Public Class ClientCode
    Public Const Uruguay As String = "UY"
End Class
