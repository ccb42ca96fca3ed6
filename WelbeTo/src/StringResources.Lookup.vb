Imports System.Runtime.CompilerServices

Partial Class StringResources

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    ''' <summary>
    ''' The text of StringResources.resx named as the property that asks.
    ''' </summary>
    Private Shared Function Nx(<CallerMemberName> Optional name As String = Nothing) As String
        If resourceMan Is Nothing Then
            resourceMan = New Global.System.Resources.ResourceManager("WelbeTo.StringResources", GetType(StringResources).Assembly)
        End If
        Return resourceMan.GetString(name)
    End Function

End Class
