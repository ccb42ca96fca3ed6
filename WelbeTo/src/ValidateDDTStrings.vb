''' <summary>
''' Captions, messages and the query of the validation screen (ValidateDDT).
''' </summary>
Public Module ValidateDDTStrings

    ''' <summary>The profile a listed declaration starts with: none, so it is not validated until one is chosen.</summary>
    Public Const Label20 As String = ""
    ''' <summary>Use registered when validating; {0} is the number of declarations.</summary>
    Public Const Label127 As String = "Validación de {0} declaraciones"
    ''' <summary>
    ''' The broker's ({0}) declarations of the office ({1}) as UserDDTs, as the report lists them.
    ''' </summary>
    Public ReadOnly Property Label308 As String
        Get
            Return My.Resources.GrillaDDT
        End Get
    End Property
    Public Const Label309 As String = "No hay perfiles guardados para las declaraciones."
    Public Const msg_6 As String = "Elija el perfil de al menos una declaración."
    Public Const msg_25 As String = "Se asignaron los perfiles guardados."

End Module
