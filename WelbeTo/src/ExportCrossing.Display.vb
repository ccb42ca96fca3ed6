Imports WelbeTo.Common.Api
Imports WelbeTo.Common.Cache
Imports DraftReader

Partial Public Class ExportCrossing
    Inherits System.Windows.Forms.Form

    Private Sub ShowExportDataDDT(e As jsonCruceExportacionConsulta)
        Dim PTR1 = lstPTR.Find(Function(x) x.CTPT = LCapturePoint.Transmision AndAlso x.CPTRNAT = e.DDT?.cddteta)?.LPTRNAT
        lblEstado.Text = PTR1
        lblEstado.Visible = True
        txtDECimpo.Text = e.DDT?.nddtimmioe
        txtDECimpoDescripcion.Text = e.DDT?.lddtimmioe
        txtDECdestinacion.Text = e.DDT?.Ista
        txtDECdestinacionDescripcion.Text = db.QueryDB(Of STA)(String.Format(GetLocalizedString("SQL.STA.Consulta"), OperationDate.ToIso(), e.DDT?.Ista)).FirstOrDefault()?.LSTA

        'Verifico las posibles cargas de fechas de acuerdo al ramo

        Dim RAMO As Integer = lstPTR.Find(Function(x) x.CTPT = LCapturePoint.Transmision AndAlso x.CPTRNAT = e.DDT?.cddteta)?.APTR

        Dim ETAPostOficializacion = lstPTR.Find(Function(x) x.CTPT = LCapturePoint.Oficializacion AndAlso x.APTR = 1)?.CPTRNAT
        Dim ETAPostEmbarque = lstPTR.Find(Function(x) x.CTPT = LCapturePoint.Oficializacion AndAlso x.APTR = 3)?.CPTRNAT

        If e.DDT?.cddtprd = ETAPostOficializacion Then
            txtDECfechaOficializacion.Text = e.DDT?.dddtoficia
            txtDECfechaPostEmbarque.Text = GetLocalizedString("EstadoPtr.No")
        ElseIf e.DDT?.cddtprd = ETAPostEmbarque Then
            If Trim(e.DDT?.iddtrectif) <> GetLocalizedString("EstadoPtr.No") Then
                txtDECfechaOficializacion.Text = e.DDT?.fpostoficializacion
            End If
            If Trim(e.DDT?.dddtpresen) <> GetLocalizedString("EstadoPtr.No") Then
                txtDECfechaPostEmbarque.Text = e.DDT?.dddtpresen
            End If
        End If

        Dim PTR2 = lstPTR.Find(Function(x) x.CTPT = LCapturePoint.Transmision AndAlso x.APTR = 2)?.CPTRNAT
        If Not (e.DDT?.cddtprd = ETAPostEmbarque And e.DDT?.cddteta = PTR2) Then
            If RAMO = 2 Then
                txtDECramo.Visible = False
                txtDECcircuitoSeleccion.Visible = False

            Else
                txtDECramo.Visible = True
                txtDECcircuitoSeleccion.Visible = True
            End If

            txtDECcircuitoSeleccion.Text = e.DDT?.desccanal
            txtDECramo.Text = e.DDT?.cddtramo & GetLocalizedString("Generico.Guion") & e.DDT?.cddtispaff
            txtDECbultosConformes.Text = GetLocalizedString("Generico.SI")
            If (e.DDT?.cddtcumpli = GetLocalizedString("EstadoPtr.No") Or e.DDT?.cddtcumpli = GetLocalizedString("RName.CruceExportacion.Cumplido.Estado.CumpNo")) And e.DDT?.cddtprecum = GetLocalizedString("RName.CruceExportacion.Cumplido.Estado.CumpNo") Then txtDECbultosConformes.Text = GetLocalizedString("RName.CruceExportacion.Cumplido.Estado.CumpNoReporta")
            If (e.DDT?.cddtprecum = GetLocalizedString("EstadoPtr.No") And e.DDT?.cddtcumpli = GetLocalizedString("RName.CruceExportacion.Cumplido.Estado.CumpNo")) Then txtDECbultosConformes.Text = GetLocalizedString("RName.CruceExportacion.Cumplido.Estado.CumpNoReporta")
            txtDECfechaPresentacion.Text = e.DDT?.dddtpresen
            txtDECcumplidoConforme.Text = lstPTR.Find(Function(x) x.CTPT = LCapturePoint.Cumplido AndAlso x.CPTRNAT = e.DDT?.cddtcumpli)?.LPTRNAT
            txtDECfechaPrecumplido.Text = e.DDT?.dddtprecum
            txtDECcierreCumplido.Text = lstPTR.Find(Function(x) x.CTPT = LCapturePoint.Cumplido AndAlso x.CPTRNAT = e.DDT?.cddtciecum)?.LPTRNAT
            txtDECfechaCumplido.Text = e.DDT?.dddtcumpli
            txtDECprecumplidoConforme.Text = lstPTR.Find(Function(x) x.CTPT = LCapturePoint.Cumplido AndAlso x.CPTRNAT = e.DDT?.cddtprecum)?.LPTRNAT
            txtDECcierrePrecumplido.Text = lstPTR.Find(Function(x) x.CTPT = LCapturePoint.Cumplido AndAlso x.CPTRNAT = e.DDT?.cddtciepcu)?.LPTRNAT
            txtDECfechaCansTrans.Text = e.DDT?.dddtcantra
            txtDECruta.Text = e.DDT?.cddtrutrem
            txtREINdivisa.Text = e.DDT?.cddtdevfob
            txtREINestado.Text = lstPTR.Find(Function(x) x.CTPT = LCapturePoint.Reingenieria AndAlso x.CPTRNAT = e.DDT?.cddtpagore)?.LPTRNAT
            txtREINfechaBloqueo.Text = e.DDT?.dddtbloqop
            txtREINfechaCruce.Text = If(e.DDT?.dddtcruser = GetLocalizedString("EstadoPtr.No"), GetLocalizedString("EstadoPtr.No"), e.DDT?.dddtcruser.StringToDate(SRVDateFmt))
            txtREINunidadesConformes.Text = lstPTR.Find(Function(x) x.CTPT = LCapturePoint.Cumplido AndAlso x.CPTRNAT = e.DDT?.cddteco)?.LPTRNAT
            txtREINbloqueado.Text = lstPTR.Find(Function(x) x.CTPT = LCapturePoint.Cumplido AndAlso x.CPTRNAT = e.DDT?.cddtbloqop)?.LPTRNAT
            txtREINfecha.Text = e.DEO?.ddeocre
            If e.DEO?.ddeocre <> GetLocalizedString("EstadoPtr.No") Then
                Dim dFechaBloqueo As Date
                If e.DDT?.dddtbloqop = GetLocalizedString("EstadoPtr.No") Then
                    dFechaBloqueo = New Date(1990, 1, 1)
                Else
                    dFechaBloqueo = e.DDT?.dddtbloqop.StringToDate(SRVDateFmt)
                End If

                Dim dFechaReingenieria As Date = e.DEO?.ddeocre.StringToDate(SRVDateFmt)

                If dFechaBloqueo > dFechaReingenieria Then
                    txtREINdemora.Text = DateDiff(DateInterval.Day, dFechaReingenieria, dFechaBloqueo)
                ElseIf e.DDT?.dddtpagrem = GetLocalizedString("EstadoPtr.No") Then
                    txtREINdemora.Text = DateDiff(DateInterval.Day, dFechaReingenieria, Now)
                Else
                    Dim dFechaPagoRemanente As Date = e.DDT?.dddtpagrem.StringToDate(SRVDateFmt)
                    txtREINdemora.Text = DateDiff(DateInterval.Day, dFechaReingenieria, dFechaPagoRemanente)
                End If
            End If

            txtREINmonto.Text = e.BNF?.mbnf.FormatStringSRVToNumber(2)

        End If

    End Sub
    Private Sub ShowDocuments(e As List(Of ExportationDVD))
        lvDOCdocumentos.Items.Clear()
        If Not e Is Nothing Then
            Dim docList = db.QueryDB(Of DOC)(String.Format(GetLocalizedString("SQL.CruceExportacion.Consulta.ConsultaDocumentos"), OperationDate.ToIso()))
            For Each itemDVD In e
                Dim docName = docList.Find(Function(x) x.CDOC = itemDVD.cdvddoc)?.LDOCDESC
                Dim lpTRName = lstPTR.Find(Function(x) x.CTPT = LCapturePoint.Cumplido AndAlso x.CPTRNAT = itemDVD.cdvdprspre)?.LPTRNAT
                Dim NewListItem As New ListViewItem(If(String.IsNullOrEmpty(docName), itemDVD.cdvddoc, docName))
                NewListItem.SubItems.Add(If(String.IsNullOrEmpty(lpTRName), itemDVD.cdvdprspre, lpTRName))
                lvDOCdocumentos.Items.Add(NewListItem)
            Next
        End If
    End Sub
    Private Sub ShowBUL(e As ExportationBUL)
        txtBULcantidadCumplida.Text = e?.qbulcancum.FormatStringSRVToNumber(2)
        txtBULpesoCumplido.Text = e?.qbulpescum.FormatStringSRVToNumber(2)
        txtBULcantidadPrecumplida.Text = e?.qbulcanpcu.FormatStringSRVToNumber(2)
        txtBULpesoPrecumplido.Text = e?.qbulpespcu.FormatStringSRVToNumber(2)
    End Sub
    Private Sub ShowItemLitigious(e As List(Of ExportationART))
        lvITEMitemslitigiosos.Items.Clear()
        If Not e Is Nothing Then
            For Each itemART In e
                Dim itemName = itemART?.nartext
                Dim itemQuantity = itemART?.narlreal

                Dim NewListItem As New ListViewItem(itemName)
                NewListItem.SubItems.Add(itemQuantity)
                lvITEMitemslitigiosos.Items.Add(NewListItem)
            Next
        End If
    End Sub
    Private Sub ShowContainer(e As List(Of ExportationCDE))
        lvCONTcontenedores.Items.Clear()
        If Not e Is Nothing Then
            For Each itemCDE In e
                Dim ContainerNumber = itemCDE?.ccdenumcls
                Dim lpTRNacionalization = lstPTR.Find(Function(x) x.CTPT = LCapturePoint.Cumplido AndAlso x.CPTRNAT = itemCDE.tcdeindpab)?.CPTRNAT

                Dim NewListItem As New ListViewItem(ContainerNumber)
                NewListItem.SubItems.Add(lpTRNacionalization)
                NewListItem.SubItems.Add(itemCDE?.qCdecancum.FormatStringSRVToNumber(2))
                NewListItem.SubItems.Add(itemCDE?.qcdepescum.FormatStringSRVToNumber(2))
                NewListItem.SubItems.Add(itemCDE?.lctdnumcls)

                lvCONTcontenedores.Items.Add(NewListItem)
            Next
        End If

    End Sub
    Private Sub ShowReiMotivos(e As List(Of ExportationMNC))
        lvREINmotivos.Items.Clear()
        If Not e Is Nothing Then
            For Each itemMNC In e
                Dim ReasonCod = itemMNC?.cmnccodmot
                Dim ReasonMsg = itemMNC?.lMsg

                Dim NewListItem As New ListViewItem(ReasonCod)
                NewListItem.SubItems.Add(ReasonMsg)
                lvREINmotivos.Items.Add(NewListItem)
            Next
        End If
    End Sub
    Private Sub ShowTitleTransport(e As List(Of ExportationTDE))
        lvTITtituloTransporte.Items.Clear()
        If Not e Is Nothing Then
            For Each itemTDE In e
                Dim TitlePrefix = itemTDE?.ctitpfxtit
                Dim TitleNum = itemTDE?.ctitcrpzn1
                Dim TitleTransportDescription = itemTDE?.ititdecper
                Dim BurningPointSheet = itemTDE?.cdsoeta
                Dim BurningPointDate = itemTDE?.ddsodpodos

                Dim NewListItem As New ListViewItem(TitlePrefix)
                NewListItem.SubItems.Add(TitleNum)
                NewListItem.SubItems.Add(TitleTransportDescription)
                NewListItem.SubItems.Add(BurningPointSheet)
                NewListItem.SubItems.Add(BurningPointDate)
                lvTITtituloTransporte.Items.Add(NewListItem)
            Next
        End If
    End Sub
    Private Sub ShowJCU(e As ExportationJCU)
        txtBAJAfechaUltimoPrecumplido.Text = e?.djcuprecum
        txtBAJAfechaOperacion.Text = e?.djcudate
        txtBAJAcantidadCumplida.Text = e?.njcucancum
        txtBAJApesoCumplido.Text = e?.njcupescum
        txtBAJAcantidadPrecumplida.Text = e?.njcucanpcu
        txtBAJApesoPrecmplido.Text = e?.njcupespcu
        txtBAJAfechaCancTrans.Text = e?.djcucantra
        txtBAJAcumplidoConforme.Text = lstPTR.Find(Function(x) x.CTPT = LCapturePoint.Cumplido AndAlso x.CPTRNAT = e?.cjcucumpli)?.CPTRNAT
        txtBAJAcumplidoCerrado.Text = lstPTR.Find(Function(x) x.CTPT = LCapturePoint.Cumplido AndAlso x.CPTRNAT = e?.cjcuciecum)?.CPTRNAT
        txtBAJAprecumplidoConforme.Text = lstPTR.Find(Function(x) x.CTPT = LCapturePoint.Cumplido AndAlso x.CPTRNAT = e?.cjcuprecum)?.CPTRNAT
        txtBAJAprecumplidoCerrado.Text = lstPTR.Find(Function(x) x.CTPT = LCapturePoint.Cumplido AndAlso x.CPTRNAT = e?.cjcuciepcu)?.CPTRNAT
        txtBAJAfechaUltimoCumplido.Text = e?.djcucumpli
        txtBAJAresolDispos.Text = e?.ljcuresol
        txtBAJArutaRemision.Text = e?.cjcurutrem
    End Sub
    Private Sub ShowJLI(e As List(Of ExportationJLI))
        lvBAJAdatosItems.Items.Clear()
        If Not e Is Nothing Then
            For Each itemJLI In e
                Dim Quantity = itemJLI?.njilext
                Dim Cerification = itemJLI?.njilreal
                Dim NewListItem As New ListViewItem(Quantity)
                NewListItem.SubItems.Add(Cerification)
                lvBAJAdatosItems.Items.Add(NewListItem)
            Next
        End If
    End Sub
    Private Sub ShowJCO(e As List(Of ExportationJCO))
        lvBAJAdatosContenedores.Items.Clear()
        If Not e Is Nothing Then
            For Each itemJCO In e
                Dim ContainerNumber = itemJCO?.cjconumcls
                Dim Certification = itemJCO?.tjcoindpab
                Dim FulfillmentQuantity = itemJCO?.qjcocancum
                Dim FulfillmentWeigth = itemJCO?.qjcopescum

                Dim NewListItem As New ListViewItem(ContainerNumber)
                NewListItem.SubItems.Add(Certification)
                NewListItem.SubItems.Add(FulfillmentQuantity)
                NewListItem.SubItems.Add(FulfillmentWeigth)

                lvBAJAdatosContenedores.Items.Add(NewListItem)
            Next
        End If
    End Sub

    Private Sub btnConsultar_Click(sender As Object, e As EventArgs) Handles btnConsultar.Click

        Try
            'Valido el Combo y el IDDT

            If Not ValidateTextbox(txtIDDT, Me.TextboxValidator1) Then
                Me.ClearFields()
                Me.TabControl1.Visible = False
                Exit Sub
            End If

            'Valido que el IDDT corresponda con la Aduana
            If Not ValidateCombobox(cboAduana, Me.RequiredValidator1, True) Then
                Exit Sub
            End If

            If cboAduana.SelectedValue <> txtIDDT.Text.Substring(2, 3) Then
                ShowMessageInfo(GetLocalizedString("RName.CruceExportacion.Busqueda.No.Validacion"))
                Exit Sub
            End If

            'Verifico que el IDDT es Valido
            Me.Cursor = Cursors.WaitCursor
            Dim objServ As New CruceExportacionService
            Dim result = objServ.ConsultarExportacion(txtIDDT.Text, cuit)
            Me.Cursor = Cursors.Default
            'Si el IDDT y la Aduana existen (corrobora que exista en la PTR)
            ClearFields()
            ShowExportDataDDT(result)
            ShowDocuments(result.DVD)
            ShowBUL(result.BUL)
            ShowItemLitigious(result.ART)
            ShowContainer(result.CDE)
            ShowReiMotivos(result.MNC)
            ShowTitleTransport(result.TDE)
            ShowJCU(result.JCU)
            ShowJLI(result.JLI)
            ShowJCO(result.JCO)
            Me.TabControl1.Visible = True
        Catch ex As WelbeToException
            Me.Cursor = Cursors.Default
            Me.ClearFields()
            Me.TabControl1.Visible = False
            Me.Activate()
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.ClearFields()
            Me.TabControl1.Visible = False
            Me.Cursor = Cursors.Default
            Me.Activate()
            ShowCriticalError(ex)
        End Try

    End Sub

End Class
