Namespace My.Resources

    ''' <summary>
    ''' Captions and checks of the export crossing screen (ExportCrossing): the declaration number is
    ''' required and has the form of a declaration (office and year, regime, number, letter).
    ''' </summary>
    Public Class CSLCMultilanguaje
        Public Const grpDEC As String = "Declaración"
        Public Const aduana As String = "Aduana"
        Public Const LITERAL_CAMPO_VALIDACION As String = ""
        Public Const REGEX_CAMPO_CORTO_OBLIGATORIO As String = Cadenas.Cadena032
        Public Const LITERAL_VALIDACION_DUA_DT As String = "El número de declaración no es válido."
    End Class

End Namespace
