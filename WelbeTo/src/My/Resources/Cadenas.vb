Namespace My.Resources

    ''' <summary>
    ''' Strings of the Reflex screens (ReflexForm, StatusDeclarations): captions, messages, the
    ''' values the Reflex server gives for a transferred declaration, and the queries of the combos.
    ''' </summary>
    Public Class Cadenas
        ''' <summary>Question of the declarations picker; {0} is the chosen declaration.</summary>
        Public Const Cadena2 As String = "Se ha seleccionado la declaración {0}. ¿Desea continuar?"
        ''' <summary>"No": a declaration not (yet) transferred; also a regime flag that is off.</summary>
        Public Const Cadena3 As String = "N"
        ''' <summary>"Sí": a transferred declaration; also a regime flag that is on.</summary>
        Public Const Cadena8 As String = "S"
        Public Const Cadena003 As String = "Declaración"
        Public Const Cadena004 As String = ""
        Public Const Cadena005 As String = "Microsoft Sans Serif"
        Public Const Cadena006 As String = "Generar"
        ''' <summary>A declaration number: year and office (5 digits), regime (4), number (6), letter.</summary>
        Public Const Cadena032 As String = "^[0-9]{5}[0-9a-zA-Z]{4}[0-9]{6}[a-zA-Z]{1}$"
        Public Const Cadena060 As String = "Transferida"
        Public Const Cadena061 As String = "Aduana"
        Public Const Cadena084 As String = "El número de declaración no es válido."
        Public Const Cadena086 As String = "Aduana destino"
        Public Const Cadena087 As String = "Destinación final"
        Public Const Cadena102 As String = "Identificador externo"
        Public Const Cadena311 As String = "No se pudo descargar el archivo generado."
        ''' <summary>Folder (ending in its separator) and file name.</summary>
        Public Const Cadena342 As String = "{0}{1}"
        ''' <summary>The generated file comes zipped; the interface file inside has the same name.</summary>
        Public Const Cadena343 As String = ".zip"
        Public Const Cadena344 As String = ".TXT"
        Public Const Cadena350 As String = "La destinación final admite la cancelación automática. ¿Desea que la nueva declaración sea autocancelable?"
        Public Const Cadena361 As String = "La declaración no corresponde a la aduana seleccionada."
        ''' <summary>Regimes and offices in force at the operation date ({0}).</summary>
        Public Const DB7 As String = "SELECT * FROM STA WHERE DSTAEFF <= '{0}' AND DSTAFIN > '{0}' ORDER BY ISTA"
        Public Const DB8 As String = "SELECT * FROM BUR WHERE DBUREFF <= '{0}' AND DBURFIN > '{0}' ORDER BY CBUR"
        Public Const dt_c_Descripcion As String = "Label"
        Public Const dt_c_Codigo As String = "Key"
        ''' <summary>The file where the Reflex declarations in progress are kept: {0} the user's
        ''' application data folder, {1} the file name.</summary>
        Public Const __traer_estado_declaraciones_local As String = "{0}\WelbeTo\{1}"
        Public Const device_environment_folder_application_welbeto As String = "{0}\WelbeTo\"
        Public Const fileReflex As String = "ReflexDeclaraciones.json"
        Public Const devoluciones_loadstatusdeclarations_exception As String = "No se pudieron leer las declaraciones Reflex guardadas."
        Public Const devoluciones_loadstatusdeclarations_exception_guardar As String = "No se pudo guardar el estado de la declaración Reflex."
        Public Const devoluciones_deletestatusdeclarations_exception_borrar As String = "No se pudo borrar el estado de la declaración Reflex."
    End Class

End Namespace
