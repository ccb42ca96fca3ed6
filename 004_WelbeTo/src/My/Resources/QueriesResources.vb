Namespace My.Resources

    ''' <summary>
    ''' Messages of the query and report screens (GARConsulta, MSGConsulta, SubAccountMaria, Exportable,
    ''' ExportCrossing).
    ''' </summary>
    <HideModuleName>
    Friend Module QueriesResources
        Public Const MensajeDisplayGarConsultarSinInfo As String = "No se encontraron garantías para el importador."
    End Module

End Namespace
