Imports System.Data.SqlClient

''' <summary>
''' The check made before declarations go to the Kit's validation, for the users whose type
''' (registry key Seleccionar_tipo_usuario) is ModasActiva while ModActivo is on: the items that the
''' SIM database holds as invalid, one message each.
''' </summary>
Public Module PreValidation

    Public Const Seleccionar_tipo_usuario As String = "TipoUsuario"
    Public Const ModasActiva As String = "MODAS"
    Private Const Key_ModActivo As String = "ModActivo"
    Private Const SelectInvalidItems As String = "SELECT NARTEXT FROM ART WHERE IDDT = @iddt AND CARTETA = 'I' AND CARTSTUDEV = 'I' ORDER BY NARTEXT"
    Private Const InvalidItem As String = "El ítem {0} no es válido."

    ''' <summary>
    ''' True when the registry's general section holds "S" under ModActivo.
    ''' </summary>
    Public ReadOnly Property ModActivo As Boolean
        Get
            Return Settings.Si_DB.Equals(RegistryConfig.GetValue(RegistryConfig.RegistrySection.General, Key_ModActivo, Nothing))
        End Get
    End Property

    ''' <summary>
    ''' The messages of the declaration's invalid items; empty when it has none.
    ''' </summary>
    Public Function DDT_WithErrors(iddt As String) As List(Of String)
        Using connection As New SqlConnection(AppGlobals.ConectionString), command As New SqlCommand(SelectInvalidItems, connection)
            command.Parameters.AddWithValue("@iddt", iddt)
            connection.Open()
            Using reader = command.ExecuteReader()
                Return reader.MapToList(Of String)().Select(Function(item) String.Format(InvalidItem, item)).ToList()
            End Using
        End Using
    End Function

End Module
