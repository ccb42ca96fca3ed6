''' <summary>
''' Texts of the authorship ratification screen (RatifyAuthorship): the results AFIP gives a
''' ratification, its messages, its help on the colours, the date format shown and the pattern of
''' a declaration's identification.
''' </summary>
Friend NotInheritable Class Diccionario

    ' Results, upper case: ParseState compares them with the upper-cased Resultado.
    Friend Const POSITIVO As String = "POSITIVO"
    Friend Const VARIANTE_DE_VALOR As String = "VARIANTE DE VALOR"
    Friend Const LISTA_PARA_RETIRO As String = "LISTA PARA RETIRO"
    Friend Const FINALIZADO As String = "FINALIZADO"

    Friend Const LARGE_FORMAT_DATE_STRING As String = "dd/MM/yyyy"
    ''' <summary>A declaration's identification: 5 digits, 4 letters or digits, 6 digits and a letter.</summary>
    Friend Const REGEX_DT As String = "^[0-9]{5}[0-9a-zA-Z]{4}[0-9]{6}[a-zA-Z]{1}$"
    Friend Const BoldFontName As String = "Microsoft Sans Serif"

    Friend Const CODIGOS_DE_ERROR_SINTETICOS As String = "Códigos de error de la identificación"
    Friend Const CODIGOS_DE_ERROR_DETALLES As String = "Detalle de errores de la identificación"
    Friend Const AFIP_USER_INFO As String = "En breve, una vez que tenga un usuario en la AFIP, podra utilizar esta funcionalidad!"
    Friend Const ERROR_ESTADOS_INVALIDOS_PARA_RATIFICAR As String = "Solo se pueden enviar a ratificar identificaciones rechazadas o con error."
    Friend Const NO_HAY_DECLARACIONES_A_RATIFICAR As String = "No hay identificaciones seleccionadas para enviar a ratificar."
    Friend Const SURE_TO_SEND_IDENTIFICATIONS_TO_AFIP As String = "Desea enviar las identificaciones seleccionadas a ratificar a la AFIP?"
    Friend Const ERROR_ESTADOS_INVALIDOS_PARA_BORRAR As String = "Solo se pueden borrar identificaciones con error."
    Friend Const NO_HAY_DECLARACIONES_A_BORRAR As String = "No hay identificaciones seleccionadas para borrar."
    Friend Const SURE_TO_DELETE_IDENTIFICATIONS As String = "Desea borrar las identificaciones seleccionadas?"
    Friend Const DELETED_IDENTIFICATIONS_SUCCESSFULLY As String = "Identificaciones borradas."
    Friend Const YA_CARGASTE_ESTA_DECLARACION As String = "Esta declaración ya está en la lista."

    Friend Const REFERENCIAS As String = "Referencias"
    Friend Const COLORES_REFERENCIAS As String = "Colores del resultado:"
    Friend Const NEGRO_SIGNIFICA As String = "Negro: finalizado o lista para retiro."
    Friend Const VIRULETA_SIGNIFICA As String = "Naranja en negrita: variante de valor."
    Friend Const ROJO_SIGNIFICA As String = "Rojo: con error."
    Friend Const ROJO_NEGRITA_SIGNIFICA As String = "Rojo en negrita: positivo."

End Class
