Namespace My.Resources

    ''' <summary>
    ''' Messages and queries of the upload screen of shared declarations (ShowUploadResource).
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module UploadResourceStrings
        ''' <summary>The declarations of the broker {0} at the office {1}.</summary>
        Public Const SELECT_DDT_MOVIL As String = "SELECT * FROM DDT WHERE CDDTAGR = '{0}' AND CDDTBUR = '{1}' ORDER BY IDDT"
        ''' <summary>A resource's external id: the machine {0} and the declaration {1}.</summary>
        Public Const NOMBRE_RECURSO_DDT As String = "{0}-{1}"
        Public Const ERROR_IMPORTAR_RECURSO_INVALIDO As String = "Seleccione un tipo de recurso válido."
        Public Const SELECT_AT_LEAST_ONE_DDT As String = "Marque al menos una declaración."
        Public Const CONNECT_DRAFT_READER As String = "El Kit no está abierto: ábralo y conéctese antes de compartir declaraciones."
        Public Const ERROR_GENERAR_RECURSO_DIFERENTE_ADUANA As String = "El Kit está conectado a otra aduana que la de las declaraciones."
        Public Const ERROR_IMPORTAR_RECURSO_DDT_DESCONOCIDO As String = "El Kit no está conectado a ninguna aduana."
        Public Const CONFIRM_RESOURCE_UPLOAD As String = "Se compartirán las declaraciones marcadas. ¿Desea continuar?"
        Public Const RECURSOS_AGREGADOS_OK As String = "Resultado:" & vbNewLine
        ''' <summary>One declaration {0} and its resource id, or the error that stopped it ({1}).</summary>
        Public Const RECURSO_AGREGADO_OK As String = "{0}: {1}"
    End Module

End Namespace
