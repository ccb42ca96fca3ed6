Namespace My.Resources

    ''' <summary>
    ''' Captions and CUIT checks of the guarantees screen (GARConsulta): a CUIT is eleven digits.
    ''' </summary>
    Public Class ConstantesIdioma
        Public Const Font As String = "Microsoft Sans Serif"
        Public Const Mensajeria_IMPORTER As String = "CUIT Importador"
        Public Const Mensajeria_MIN_VALUE_CUIT As String = "20000000000"
        Public Const Mensajeria_MAX_VALUE_CUIT As String = "99999999999"
        Public Const Mensajeria_EXP_REG_CUIT As String = "^[0-9]{11}$"
        Public Const Mensajeria_ERROR_EXP_REG_CUIT As String = "El CUIT debe tener 11 dígitos."
    End Class

End Namespace
