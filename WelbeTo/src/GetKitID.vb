''' <summary>
''' The workstation id that every call to the backend sends: the Kit's id as Solvelix reports it.
''' </summary>
Public Class GetKitID

    Public Shared Function GetKITID() As String
        Return KitWindowManager.SolvelixManager.GetKITIDBySolvelix()
    End Function

End Class
