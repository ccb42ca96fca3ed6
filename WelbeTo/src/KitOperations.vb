''' <summary>
''' The program's bridge to the Kit: the KitWindowManager built once the licence is granted, and the
''' checks made before an action that needs the Kit.
''' </summary>
Public Module KitOperations

    Public Enum ActionType
        Upload
    End Enum

    Public ValidationManager As KitWindowManager.ValidationManager

    ''' <summary>
    ''' The Kit as ProcessFile names it: where the selected declaration and the connected office are
    ''' read.
    ''' </summary>
    Public ReadOnly Property DestinationOrigen As KitWindowManager.ValidationManager
        Get
            Return ValidationManager
        End Get
    End Property

    ''' <summary>
    ''' The Kit as Exportable names it: where the selected declaration is read.
    ''' </summary>
    Public ReadOnly Property Retirement As KitWindowManager.ValidationManager
        Get
            Return ValidationManager
        End Get
    End Property

    ''' <summary>
    ''' True when the action can run: the Kit is open and a user is logged in. Otherwise the user is
    ''' told why and the result is False.
    ''' </summary>
    Public Function ExecuteActionOrShowMessage(action As ActionType) As Boolean
        If ValidationManager Is Nothing OrElse Not ValidationManager.IsRunningKIT() Then
            ScreenUtils.ShowMessageInfo("El Kit no está abierto.")
            Return False
        End If
        If Not ValidationManager.IsLoguedUser() Then
            ScreenUtils.ShowMessageInfo("No hay un usuario conectado en el Kit.")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Called by KitWindowManager when the Kit's articles validation window opens (True) or
    ''' closes (False): the profile choice is shown or hidden with it.
    ''' </summary>
    Public Sub ExistsArticlesValidationWindow(exists As Boolean)
        b.KitWindowUtils.SelectProfileAutomaticInThread(exists)
    End Sub

End Module
