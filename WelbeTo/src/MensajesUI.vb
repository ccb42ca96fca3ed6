''' <summary>
''' Messages and fixed values of the AFIP login and token screens.
''' </summary>
Public Class MensajesUI
    Public Const ErrorFantasiaInvalida As String = "El CUIT/CUIL ""{0}"" no es válido: debe tener 11 dígitos."
    Public Const ErrorTokenEmpty As String = "Ingrese el token."
    Public Const ErrorRolEmpty As String = "Seleccione el rol."
    Public Const ErrorCuitEmpty As String = "Seleccione el CUIT/CUIL."
    Public Const ErrorArchivoToken As String = "Seleccione el archivo del token virtual."
    Public Const ErrorSinTokensFisicos As String = "No quedan tokens físicos registrados para el CUIT {0}."
    Public Const TokenVirtualRegistrado As String = "Token virtual registrado ({0} bytes)."
    Public Const TokenVirtualNoRegistrado As String = "No hay un token virtual registrado."
    Public Const TokensFisicosCantidad As String = "Tokens físicos disponibles: {0}"
End Class

Public Module AFIPLoginValues

    Public Const token_validador_duplicado As String = "El token ""{0}"" está repetido."

    Public Function PATTERN_CUIT() As String
        Return "^[0-9]{11}$"
    End Function

    ''' <summary>The value of the combo entry that asks for another CUIT/CUIL.</summary>
    Public Function USE_NEW_CUIT() As String
        Return "NUEVO"
    End Function

    ''' <summary>The text shown for that entry.</summary>
    Public Function USE_NEW_CUIT_VALUE() As String
        Return "<Otro CUIT/CUIL>"
    End Function

End Module

Public Class ClaveFiscal
    Public Class Manager
        Public Const grupoText As String = "Claves fiscales del despachante {0}"
    End Class
End Class

Public Class MsgClaveFiscal
    Public Const QuestionConfirmacionGuardarClave As String = "¿Guarda la clave fiscal?"
    Public Const QuestionConfirmacionBorrarClave As String = "¿Borra la clave fiscal del CUIT {0}?"
End Class
