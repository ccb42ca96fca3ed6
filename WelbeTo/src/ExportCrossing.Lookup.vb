' Form for querying the export crossing of a customs declaration. The constructor stores the
' taxpayer id and customs office and opens the database. On load it reads the operation date and
' the PTR list, then fills the customs combo with the given office preselected. Choosing a
' declaration through the dialog fills the id box and runs the query at once. The response handler
' then spreads each section of the result over its own controls.
Imports FontAwesome.Sharp
Imports WelbeTo.Logging
Imports DraftReader
Partial Public Class ExportCrossing
    Inherits System.Windows.Forms.Form

    Private Property cuit As String
    Private Property aduana As String
    Private Property OperationDate As Date
    Private Property lstPTR As List(Of PTR)
    ''' <summary>
    ''' Created in the constructor, so it is ready when the Load handler first uses it.
    ''' </summary>
    Private Property db As Database


    Public Sub New(pCuit As String, pAduana As String)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.cuit = pCuit
        ' Kept so Load can preselect this office in cboAduana.
        aduana = pAduana

        db = New Database(AppGlobals.ConectionString, LogUtils.Logger(GetType(FastCharge)))

    End Sub


#Region "Methods"
    Private Sub FrmSimpllificado_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Both reads happen before the combo is filled, so if either one throws, the combo is
            ' never filled and the form closes.
            OperationDate = db.GetOperationDate()
            lstPTR = db.QueryDB(Of PTR)(My.Resources.SQLQueryPTR)

            Dim _AduanasService = New AduanasService()
            ' The offices from GetAduanas are formatted by FormatADU and then bound, with the
            ' stored aduana as the initial selection.
            _AduanasService.setcombo(cboAduana, _AduanasService.FormatADU(_AduanasService.GetAduanas()), aduana)
        Catch ex As Exception
            ScreenUtils.ShowMessageError(ex.Message)
            ' Closing here keeps the form from staying open without its data.
            Close()
        End Try
    End Sub

    Private Sub btnIDDT_Click(sender As Object, e As EventArgs) Handles btnIDDT.Click
        ' The dialog opens only when a customs office is selected, because its SelectedValue is
        ' passed on as text.
        If cboAduana.ValidateCombobox(RequiredValidator1, True) Then
            Dim f As New ConsDeclarations
            f.ShowDialog(CStr(cboAduana.SelectedValue), Me.cuit, Cadena2, False)
            ' Only the first declaration returned is used; an empty result leaves the form
            ' unchanged and runs no query.
            If f.Declaration.Count > 0 Then
                txtIDDT.Text = f.Declaration(0).Declaracion
                btnConsultar_Click(Nothing, EventArgs.Empty)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets every result control and hides the status label; a new result control must be added
    ''' here so that old data is not left on screen.
    ''' </summary>
    Private Sub ClearFields()
        lblEstado.Visible = False
        txtDECbultosConformes.Clear()
        txtDECcierreCumplido.Clear()
        txtDECcierrePrecumplido.Clear()
        txtDECcircuitoSeleccion.Clear()
        txtDECcumplidoConforme.Clear()
        txtDECdestinacion.Clear()
        txtDECdestinacionDescripcion.Clear()
        txtDECfechaCansTrans.Clear()
        txtDECfechaCumplido.Clear()
        txtDECfechaOficializacion.Clear()
        txtDECfechaPostEmbarque.Clear()
        txtDECfechaPrecumplido.Clear()
        txtDECfechaPresentacion.Clear()
        txtDECimpo.Clear()
        txtDECimpoDescripcion.Clear()
        txtDECprecumplidoConforme.Clear()
        txtDECramo.Clear()
        txtDECruta.Clear()
        txtREINbloqueado.Clear()
        txtREINdemora.Clear()
        txtREINdivisa.Clear()
        txtREINestado.Clear()
        txtREINfecha.Clear()
        txtREINfechaBloqueo.Clear()
        txtREINfechaCruce.Clear()
        txtREINmonto.Clear()
        txtREINunidadesConformes.Clear()
        lvREINmotivos.Items.Clear()
        txtBULcantidadCumplida.Clear()
        txtBULcantidadPrecumplida.Clear()
        txtBULpesoCumplido.Clear()
        txtBULpesoPrecumplido.Clear()
        lvDOCdocumentos.Items.Clear()
        lvITEMitemslitigiosos.Items.Clear()
        lvTITtituloTransporte.Items.Clear()
        lvCONTcontenedores.Items.Clear()
        txtBAJAcantidadCumplida.Clear()
        txtBAJAcantidadPrecumplida.Clear()
        txtBAJAcumplidoCerrado.Clear()
        txtBAJAcumplidoConforme.Clear()
        txtBAJAfechaCancTrans.Clear()
        txtBAJAfechaOperacion.Clear()
        txtBAJAfechaUltimoCumplido.Clear()
        txtBAJAfechaUltimoPrecumplido.Clear()
        txtBAJApesoCumplido.Clear()
        txtBAJApesoPrecmplido.Clear()
        txtBAJAprecumplidoCerrado.Clear()
        txtBAJAprecumplidoConforme.Clear()
        txtBAJAresolDispos.Clear()
        txtBAJArutaRemision.Clear()
        lvBAJAdatosContenedores.Items.Clear()
        lvBAJAdatosItems.Items.Clear()
    End Sub

    ''' <summary>
    ''' Carga la respuesta de Cruce en exportación en los controles correspondientes.
    ''' </summary>
    Private Sub btnConsultar_Click(ByVal resp As jsonCruceExportacionConsulta)
        ' The first tab is shown before filling, and each Show call gets one section of the
        ' response.
        TabControl1.SelectedIndex = 0
        ShowExportDataDDT(resp)
        ShowDocuments(resp.DVD)
        ShowBUL(resp.BUL)
        ShowItemLitigious(resp.ART)
        ShowContainer(resp.CDE)
        ShowReiMotivos(resp.MNC)
        ShowTitleTransport(resp.TDE)
        ShowJCU(resp.JCU)
        ShowJLI(resp.JLI)
        ShowJCO(resp.JCO)
    End Sub


#End Region

End Class
