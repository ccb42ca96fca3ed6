Imports System.Runtime.InteropServices

''' <summary>
''' Lets a borderless form be dragged by its title panel: the mouse capture is released and the
''' window is told that its caption was pressed.
''' </summary>
Public Module WinAPI

    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTCAPTION As Integer = 2

    <DllImport("user32.dll")>
    Public Function ReleaseCapture() As Boolean
    End Function

    <DllImport("user32.dll")>
    Private Function SendMessage(hWnd As IntPtr, msg As Integer, wParam As Integer, lParam As Integer) As Integer
    End Function

    Public Sub MoveForm(handle As IntPtr)
        SendMessage(handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

End Module
