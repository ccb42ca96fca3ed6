''' <summary>
''' Names, paths and messages of the validation profiles kept for each declaration (Perfil): the
''' program's JSON list in the user's application data, and the profile files and registry keys
''' of Solvelix.
''' </summary>
Public Class LibSIM

    Public Class SistemaArchivos
        ''' <summary>{0}: the user's application data folder.</summary>
        Public Const DirectoryApllicationData As String = "{0}\WelbeTo\"
        ''' <summary>{0}: the user's application data folder; {1}: the file name.</summary>
        Public Const FileApllicationData As String = "{0}\WelbeTo\{1}"
    End Class

    Public Class Constantes
        Public Shared ReadOnly FileSolvelixPerfiles As String = My.Resources.FileSolvelixPerfiles
        Public Shared ReadOnly RegSolvelix As String = My.Resources.RegSolvelix
        ''' <summary>Nothing: stands for a missing registry list and is what a removed text leaves.</summary>
        Public Const NoExist As String = ""
        ''' <summary>A profile file's name is Perfil_DDT_&lt;IDDT&gt;.prf.</summary>
        Public Const DirDDT As String = "DDT"
        Public Const Dot As String = "."
        Public Const Perfil_ As String = "prf"
    End Class

    Public Class Generales
        Public Const ErrorLoadPerfil As String = "No se pudieron cargar los perfiles."
        Public Const ErrorSavePerfil As String = "No se pudieron guardar los perfiles: "
        ''' <summary>Sub-key of Solvelix's registry branch that holds one sub-key per profile.</summary>
        Public Const PerfilPath As String = "\Perfiles"
        Public Const SelectAllDdt As String = "SELECT IDDT FROM DDT"
        ''' <summary>Sub-key of Solvelix's registry branch and value naming its profile files' folder.</summary>
        Public Const PathPerfiles As String = "\Config"
        Public Const TubosFFMP As String = "PathPerfiles"
    End Class

    ''' <summary>How the reports are written as CSV (ExportToCsv): separators, quoting and messages.</summary>
    Public Class Csv
        Public Const OfficeSeparator As String = ";"
        Public Const Comma As String = ","
        Public Const DoubleQuoto As String = """"
        Public Const DoubleDoubleQuoto As String = """"""
        ''' <summary>A value starting with a zero is quoted, so a spreadsheet keeps the zero.</summary>
        Public Const Zero As String = "0"
        Public Const CollectionNoData As String = "No hay datos para exportar."
        Public Const ErrorExportCSV As String = "No se pudo generar el CSV: "
        Public Const ErrorSaveCSV As String = "No se pudo guardar el CSV: "
        ''' <summary>{0} the report, {1} the date.</summary>
        Public Const GenerateTitle As String = "{0};{1}"
    End Class

End Class

''' <summary>
''' Where the profile files of a validation robot are kept, as its registry branch says.
''' </summary>
Public Class PerfilFiles

    Public Enum TipoPerfil
        SolvelixPerfil
    End Enum

    ''' <summary>
    ''' The folder named by the value in the key under the robot's registry branch; Nothing when the
    ''' value is missing or the folder does not exist.
    ''' </summary>
    Public Shared Function GetFilePerfiles(tipo As TipoPerfil, key As String, valueName As String) As String
        Using rk = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(LibSIM.Constantes.RegSolvelix & key, False)
            Dim folder = CStr(rk?.GetValue(valueName))
            Return If(folder IsNot Nothing AndAlso IO.Directory.Exists(folder), folder, Nothing)
        End Using
    End Function

End Class
