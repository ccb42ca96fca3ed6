''' <summary>
''' Moving a borderless window with the mouse, through the Kit bridge that holds the window calls.
''' </summary>
Public Class Native

    Public Shared Function ReleaseCapture() As Integer
        Return If(KitOperations.ValidationManager?.ReleaseCapture(), 0)
    End Function

    Public Shared Function MoveForm(handle As IntPtr) As IntPtr
        Return If(KitOperations.ValidationManager?.MoveForm(handle), IntPtr.Zero)
    End Function

End Class
