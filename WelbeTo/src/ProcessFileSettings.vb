Imports DraftReader

''' <summary>
''' Names ProcessFile reads: the interface file extensions (DraftReader's), the file dialog
''' filter, the declaration query and the folder of the last run.
''' </summary>
Public Module ProcessFileSettings

    Public Const ExtensionArchivoASP As String = SIMFileReader.C_EXTENSION
    Public Const ExtensionArchivo As String = SIMFileReader.C_PROCESSFILE
    Public Const LineasGeneraleBasico As String = "Archivos de interfaz (*.TXT)|*.TXT"
    Public Const FILTER_DDT As String = "SELECT * FROM DDT WHERE IDDT = '{0}'"

    ''' <summary>
    ''' Folder of the files read last.
    ''' </summary>
    Public RecorridoArchivo As String

    Public Delegate Sub SetPropertyThreadSafeDelegate()

    ''' <summary>
    ''' The Kit's interface folder, where the files to read are.
    ''' </summary>
    Public Function ObtenerDirectorio() As String
        Return GetDirInterfazMaria()
    End Function

End Module
