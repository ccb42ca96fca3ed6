''' <summary>
''' What the options screen reads of the program's state: the SIM database and whether prevalidation
''' can be chosen.
''' </summary>
Public Class Params

    Public Shared ReadOnly Property dataAccess As String
        Get
            Return AppGlobals.ConectionString
        End Get
    End Property

    Public Shared PrevalidacionDisponible As Boolean = True

End Class

''' <summary>
''' The Kit's session: the declaration (map) selected in the Kit's main window.
''' </summary>
Public Class SesionDeUsuario

    Public Enum Dato
        Mapa
        MapaSeleccionado
    End Enum

    ''' <summary>
    ''' With Dato.MapaSeleccionado, whether a declaration is selected; else the selected declaration.
    ''' </summary>
    Public Shared Function CuitDespachante(Optional dato As Dato = Dato.Mapa) As Object
        Dim mapa As String = KitOperations.ValidationManager?.GetSelectedDDT()
        If dato = Dato.MapaSeleccionado Then Return Not String.IsNullOrEmpty(mapa)
        Return mapa
    End Function

End Class

Public Module ParamsQueries
    ''' <summary>The broker (agent) of a declaration.</summary>
    Public Const GET_CUIT_DESPACHANTE_MOA As String = "SELECT CDDTAGR FROM DDT WHERE IDDT = '{0}'"
End Module
