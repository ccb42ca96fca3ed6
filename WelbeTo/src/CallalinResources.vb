''' <summary>
''' The messages and headings of the screen of changes pasted from a spreadsheet (UpdateCsv).
''' </summary>
Friend NotInheritable Class CallalinResources

    Public Const MsgDocTextEmpty As String = "Pegue las líneas de la planilla."
    Public Const MsgDocApplyConfirm As String = "¿Aplica los cambios a la declaración?"
    Public Const MsgDocApplyNetWeightsConfirm As String = "¿Aplica los pesos netos a la declaración?"
    Public Const MsgDocApplyOK As String = "Cambios aplicados."
    Public Const MsgDocCannotDeleteCSV As String = "Esta destinación no cancela ítems."
    Public Const MsgDocNoLines As String = "No hay autoliquidaciones para aplicar."
    Public Const MsgDocNoLinesPac As String = "No hay PAC para aplicar."
    Public Const MsgDocNoLinesCancelations As String = "No hay cancelaciones para aplicar."
    Public Const MsgDocNoLinesInvoices As String = "No hay facturas para aplicar."
    Public Const MsgDocNoLinesCPL As String = "No hay datos complementarios para aplicar."
    Public Const MsgDocNoLinesAdjustments As String = "No hay ajustes para aplicar."
    Public Const MsgDocNoLinesNetWeights As String = "No hay pesos netos para aplicar."
    Public Const MsgDocNoLinesDocuments As String = "No hay documentos para aplicar."
    ''' <summary>{0} the stamps the items take.</summary>
    Public Const MsgStampedObtained As String = "Estampillas obtenidas: {0}. Procese las líneas para aplicarlas."
    Public Const LvCodCantidad As String = "Importe a deducir"
    Public Const LvCodOrQty As String = "Importe a incluir"

End Class
