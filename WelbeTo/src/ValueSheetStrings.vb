''' <summary>
''' The texts, codes and SQL of the value sheets (ValueSheet, ValueSheetService) under the holders
''' they name: Context.labels/messages/querys, ResourcesConst, MessageCodes, ModMensajes.
''' </summary>
Friend Class Context
    ''' <summary>Message of the declarations picker: {0} is the chosen declaration.</summary>
    Public Const TodosLosDespachantes As String = "Se ha seleccionado la declaración {0}. ¿Desea cargar sus hojas de valor?"

    Friend Class labels
        Public Const PendienteOficializacion As String = "Pendiente de oficialización"
        ' The pickers' "no date" format, as RetrieveValueSheetData reads it.
        Public Const FormatoFechaVacia As String = ch.fds
        Public Const wImportarDocumentoDate As String = "dd/MM/yyyy"
        Public Const ValueSheet_ConsTitleInfo As String = "Declaración {0}, oficializada el {1}, consultada el {2}"
        Public Const ValueSheet_Hoja As String = "Hoja {0}"
        Public Const IDDT_Estado As String = "Estado: {0} {1}"
        Public Const EstadoDO As String = "DO"
        Public Const EstadoPO As String = "PO"
        Public Const EstadoDF As String = "DF"
        Public Const EstadoDL As String = "DL"
        Public Const EstadoDP As String = "DP"
        Public Const EstadoDC As String = "DC"
        Public Const Oficializacion_duplicadaminusculas As String = "oficialización duplicada"
        Public Const Oficializacion_pendientesminusculas As String = "oficialización pendiente"
        Public Const Despacho_forzadominusculas As String = "despacho forzado"
        Public Const Desistido_sin_liquidarminusculas As String = "desistido sin liquidar"
        Public Const Desistido_con_pagominusculas As String = "desistido con pago"
        Public Const Oficializado_cancelado As String = "oficializado cancelado"
        ' Yes and No as RetrieveValueSheetData sends them.
        Public Const DofTerminoSi As String = ci.hac
        Public Const DofTerminoNo As String = ci.gaa
        Public Const CVA As String = "CVA"
        Public Const CFF As String = "F"
        Public Const CVF As String = "V"
        Public Const Property_CFF As String = "Condición F"
        Public Const Property_CVF As String = "Condición V"
    End Class

    Friend Class messages
        Public Const AduanaNoCorresponde As String = "La declaración no corresponde a la aduana seleccionada."
        Public Const DobleFacID As String = "Quedan facturas sin asignar a una hoja."
        Public Const InFacID As String = "Cada hoja debe tener al menos una factura."
        Public Const MasDeUnVendedor As String = "Hay más de una hoja con el mismo vendedor y condición de venta."
        Public Const ValidateVedenor As String = "El vendedor no es el de la declaración. ¿Desea continuar?"
        Public Const ValidateVedenorTitle As String = "Vendedor distinto del de la declaración."
    End Class

    Friend Class querys
        ''' <summary>Sale conditions (INC) in force at {0}, the operation date.</summary>
        Public Const CondicionVenta As String = "SELECT * FROM [INC] WHERE ([DINCEFF] IS NULL OR [DINCEFF]<='{0}') AND ([DINCFIN] IS NULL OR [DINCFIN]>='{0}') ORDER BY [CINC]"
        ''' <summary>The containers (DCN) of the declaration {0}.</summary>
        Public Const ObtenerContenedoresFromIDDT As String = "SELECT * FROM [DCN] WHERE [IDCN]='{0}'"
    End Class
End Class

Friend Module ResourcesConst
    Public Const COD_CONCEPTO_FACTURADO_DE_REC_DET As String = "FRD"
    Public Const COD_CONCEPTO_VALOR_PACTADO_DE_KITS_PROP As String = "VPK"
    Public Const COD_CONCEPTO_VALOR_PACTADO_COMISION_OP_PROP As String = "VPC"
    Public Const COD_CONCEPTO_FACTURADODECARGOS As String = "FDC"
    Public Const COD_CONCEPTO_FACTURADO_SRV_PORTABILIDAD As String = "FSP"
    Public Const COD_CONCEPTO_FACTURADO_DE_SRV_TECNICOS_ As String = "FST"
    Public Const COD_CONCEPTO_VALOR_DE_EQUIPO As String = "VEQ"
    Public Const COD_CONCEPTO_VALOR_DE_LOS_ACCESORIOS As String = "VAC"
    Public Const COD_CONCEPTO_VALOR_FLETE As String = "VFL"
    Public Const COD_CONCEPTO_VALOR_LICENCIA As String = "VLI"
    Public Const COD_CONCEPTO_FACTURADO_RENTING As String = "FRE"
    Public Const COD_CONCEPTO_AJUSTES_DEDUCIDO_OPER As String = "ADO"
    Public Const COD_CONCEPTO_GARANTIAS_O_RECUPEROS_DE_EQUIPOS As String = "GRE"
    Public Const COD_COND_VTA_19b As String = "19b"
    Public Const COD_COND_VTA_19b_13a_13eSIqFlete As String = "19b13a"
    Public Const COD_COND_VTA_19d As String = "19d"
    ' The list's states whose AFIP errors a double click shows: those ShowFDVErrors lists.
    Public Const COD_HDV_FDT As String = My.Resources.FDV_Enviado
    Public Const COD_HDV_FVA As String = My.Resources.FDV_Confirmado
End Module

Friend Module MessageCodes
    Public Const c12 As String = "Las hojas de valor se guardaron correctamente."
    Public Const c22 As String = "¿Desea guardar las hojas de valor?"
    Public Const i20 As String = "La factura ya está en la lista."
End Module

Friend Module ModMensajes
    Public Const AFIPServiceENVFC0000 As String = "No se pudo descargar la hoja de valor."
End Module
