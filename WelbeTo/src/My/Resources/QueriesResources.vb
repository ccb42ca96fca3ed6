Namespace My.Resources

    ''' <summary>
    ''' Messages of the query and report screens (GARConsulta, MSGConsulta, SubAccountMaria, Exportable,
    ''' ExportCrossing).
    ''' </summary>
    <HideModuleName>
    Friend Module QueriesResources
        Public Const MensajeDisplayGarConsultarSinInfo As String = "No se encontraron garantías para el importador."
        Public Const MensajeSubCuentasSinInfo As String = "No se encontraron depósitos ni afectaciones."
    End Module

End Namespace
