''' <summary>
''' The declaration as the Kit holds it: a declaration selected in the Kit is locked there while it is
''' changed, and selected again after (DDTInnerList, the Kit bridge).
''' </summary>
Public Module DDTUtils

    ''' <summary>
    ''' The Kit bridge that selects a declaration.
    ''' </summary>
    Public ReadOnly Property DDTInnerList As KitWindowManager.ValidationManager
        Get
            Return KitOperations.ValidationManager
        End Get
    End Property

    ''' <summary>
    ''' True when the Kit is open with the declaration selected; False when the Kit is absent.
    ''' </summary>
    Public Function IsDDTLocked(iddt As String, notPressAccept As Boolean) As Boolean
        Return DDTInnerList IsNot Nothing AndAlso DDTInnerList.IsRunningKIT() AndAlso iddt.Equals(DDTInnerList.GetSelectedDDT())
    End Function

End Module
