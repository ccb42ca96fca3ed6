Namespace UserSettings

    ''' <summary>
    ''' What the licence lets this user do.
    ''' </summary>
    Public Module UserSystemSettings

        Public Enum AccessTypeEnum
            CARGA_PREMIUM
        End Enum

        ''' <summary>
        ''' Premium loading needs a premium licence.
        ''' </summary>
        Public Function UserAccess(access As AccessTypeEnum) As Boolean
            Select Case access
                Case AccessTypeEnum.CARGA_PREMIUM
                    Return AppGlobals.IsPremium
                Case Else
                    Return False
            End Select
        End Function

    End Module

End Namespace
