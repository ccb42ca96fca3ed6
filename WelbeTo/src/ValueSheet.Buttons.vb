' Handles the button, context-menu and list events of the value-sheet form. Delete, download and
' officialize work on the checked rows of lvHDV. Each narrows those rows filter by filter and
' stops with a message when a filter leaves nothing or finds a row that blocks the request. It
' then asks for confirmation and calls ValueSheetService, and delete and officialize requery
' through BtnConsultar_Click. The sheets being built are kept in lstFDVResponse, indexed by
' CurrentFDV. Every navigation or bulk-load action first validates the form and writes it back
' with Form2Json before moving or handing the list to a dialog.
Imports System.Text
Imports KitWindowManager
Imports DraftReader.Extensions
Imports WelbeTo.com.Services.Rest
Partial Public Class ValueSheet
    Inherits System.Windows.Forms.Form

#Region "EventsLVHDV"

    ''' <summary>
    ''' Deletes the checked sheets. If any checked sheet has a state (column 3), the whole request is
    ''' refused.
    ''' </summary>
    Private Sub BtnBorrarTodoLote_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        ' WelbeToException messages are shown as information and any other exception as an error;
        ' both handlers reset the cursor because the service call can throw while the wait cursor
        ' is on.
        Try
            Dim HojasMarcadas = lvHDV.Items.Cast(Of ListViewItem).ToList.FindAll(Function(p) p.Checked)

            Dim hojasConEstado = HojasMarcadas.FindAll(Function(ByVal item As ListViewItem)
                                                           Return item.SubItems(3).Text <> ""
                                                       End Function)

            If hojasConEstado.Count > 0 Then
                ScreenUtils.ShowMessageError(krv)
                Exit Sub
            End If

            ' Of the checked rows only those with an empty column 4 go on; rows with a value there
            ' are dropped without refusing the request.
            HojasMarcadas = HojasMarcadas.FindAll(Function(ByVal item As ListViewItem)
                                                      Return item.SubItems(4).Text = ""
                                                  End Function)

            ' Also reached when nothing is checked at all, or when every checked row has something
            ' in column 4.
            If HojasMarcadas.Count = 0 Then
                ScreenUtils.ShowMessageError(krw)
                Exit Sub
            End If

            If ScreenUtils.ShowMessageQuestion(krx) = MsgBoxResult.No Then
                Exit Sub
            End If

            ' The service takes every sheet number in one string, the row texts joined with har,
            ' so a single call deletes them all.
            Dim HojasValor = String.Join(har, HojasMarcadas.Select(Function(ByVal item As ListViewItem)
                                                                       Return item.Text
                                                                   End Function).ToList
            )

            Me.Cursor = Cursors.WaitCursor

            Dim valueSheetService = New ValueSheetService

            valueSheetService.BorrarHojaValor(HojasValor)

            Me.Cursor = Cursors.Default

            ' Requery so the deleted sheets leave lvHDV before the success message appears.
            BtnConsultar_Click(Nothing, EventArgs.Empty)

            ScreenUtils.ShowMessageInfo(kry)
        Catch ex As WelbeToException
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageError(ex.Message)
        End Try
    End Sub

#End Region

#Region "EventsLVConceptos"

    ''' <summary>
    ''' Removes the selected concept row, or the first row when none is selected; an empty grid is
    ''' left as it is.
    ''' </summary>
    Private Sub btnBorrarAjuste_Click(sender As Object, e As EventArgs) Handles btnBorarAjuste.Click
        If lvConcepto.Items.Count = 0 Then : Exit Sub : End If

        ' Selecting the first item keeps SelectedItems(0) below valid when the button is clicked
        ' with no selection.
        If lvConcepto.SelectedIndices.Count = 0 Then
            lvConcepto.Items(0).Selected = True
        End If

        Dim lvi = lvConcepto.SelectedItems(0)

        lvConcepto.Items.RemoveAt(lvi.Index)
    End Sub

    ''' <summary>
    ''' Adds one concept row from the combo and amount box after both pass validation, refusing a
    ''' concept key already in lvConcepto.
    ''' </summary>
    Private Sub btnInsertarAjuste_Click(sender As Object, e As EventArgs) Handles btnInsertarAjuste.Click
        Dim listAjustes As ListView = lvConcepto
        Dim lvi As ListViewItem
        Dim estado As New Estado

        If Not ControlExtensions.ValidateCombobox(cboAjusteIncDed, RequiredValidator1, True) Then Exit Sub
        If Not ControlExtensions.ValidateTextbox(txtImporteAjuste, TextboxValidator1) Then Exit Sub

        ' SearchByKey looks the combo value up in the grid; a hit means the concept is already
        ' listed, and the insert is refused.
        lvi = ControlExtensions.SearchByKey(listAjustes, CStr(cboAjusteIncDed.SelectedValue))

        If Not IsNothing(lvi) Then
            ScreenUtils.ShowMessageError(kqm)
            Exit Sub
        End If

        ' Clears any earlier validation error attached to the grid, since it is about to get a
        ' row.
        RequiredValidator1.ErrorProvider.SetError(lvConcepto, Nothing)

        ' Both estado lists are filled before the estado predicates are passed to Exists and Find
        ' below.
        estado.ListaDescInc = {kag, kah, kai, kaj, kak, kal, kam, kan, hjz, hkb, kao, kap}

        estado.ListaConceptoIncluyeDtoIncluido = {hkh, hkj, hkl, hkn, hkp, kaq}

        If Not IsNothing(lvi) Then
            listAjustes.Items.Remove(lvi)
        End If

        lvi = New ListViewItem(cboAjusteIncDed.SelectedValue.ToString)
        estado.ConceptoAdd = cboAjusteIncDed.SelectedValue.ToString
        Dim monedaConcepto = gut

        ' Select Case True runs only the first case whose Exists holds:
        ' lstConceptos_EsUnConceptoGenerico is tried before lstConceptos_EsUnConceptoFlete, then
        ' lstConceptos_EsUnConceptoPrincipal. With no match the currency stays gut.
        Select Case True
            Case lstConceptos.Exists(AddressOf estado.lstConceptos_EsUnConceptoGenerico)
                monedaConcepto = lstConceptos.Find(AddressOf estado.lstConceptos_EsUnConceptoGenerico).Moneda
            Case lstConceptos.Exists(AddressOf estado.lstConceptos_EsUnConceptoFlete)
                monedaConcepto = lstConceptos.Find(AddressOf estado.lstConceptos_EsUnConceptoFlete).Moneda
            Case lstConceptos.Exists(AddressOf estado.lstConceptos_EsUnConceptoPrincipal)
                monedaConcepto = lstConceptos.Find(AddressOf estado.lstConceptos_EsUnConceptoPrincipal).Moneda
        End Select

        ' Column 1 gets the currency and column 2 the amount with two decimals;
        ' lvAjustes_DoubleClick reads the amount back from column 2.
        lvi.SubItems.Add(monedaConcepto)
        lvi.SubItems.Add(txtImporteAjuste.Text.FormatStringSRVToNumber(2))

        listAjustes.Items.Add(lvi)

        listAjustes.Items(listAjustes.Items.Count - 1).EnsureVisible() 'Solamente tomo en cuenta el ultimo.

        ' Resets the editors and puts focus back on the combo so the next concept can be entered
        ' at once.
        cboAjusteIncDed.SelectedIndex = -1
        txtImporteAjuste.Clear()

        cboAjusteIncDed.Select()
    End Sub

#End Region

#Region "Events Botonera"

    ''' <summary>
    ''' Saves each checked sheet that passes the AFIP-state checks to a file the user picks, with
    ''' one save dialog per sheet.
    ''' </summary>
    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.Click
        Try
            Dim hdvMarcadas As New List(Of ListViewItem)
            Dim lstitems = lvHDV.Items.Cast(Of ListViewItem).ToList

            hdvMarcadas = lstitems.FindAll(Function(ByVal item As ListViewItem)
                                               Return item.Checked
                                           End Function)

            If hdvMarcadas.Count = 0 Then
                ScreenUtils.ShowMessageError(krz)
                Exit Sub
            End If

            ' A single checked row for which lvHDV_EsEnviadaOficializacion holds blocks the whole
            ' download, not just that row.
            If hdvMarcadas.FindAll(AddressOf lvHDV_EsEnviadaOficializacion).Count > 0 Then
                ScreenUtils.ShowMessageError(ksa)
                Exit Sub
            End If

            ' Only sheets whose AFIP state is null or error go on; the same ksa message is shown
            ' when none remain.
            hdvMarcadas = hdvMarcadas.FindAll(AddressOf lvHDV_AfipTipoEstadoIsNullOrError)

            If hdvMarcadas.Count = 0 Then
                ScreenUtils.ShowMessageError(ksa)
                Exit Sub
            End If

            If ScreenUtils.ShowMessageQuestion(ksb) = MsgBoxResult.No Then
                Exit Sub
            End If

            Dim ExitsOnePrint As Boolean = False

            ' Each sheet gets its own dialog, with its number from column 0 in the title and in
            ' the default file name.
            For i As Integer = 0 To hdvMarcadas.Count - 1
                Dim FileDialog As New SaveFileDialog With {
                    .Filter = iou,
                    .Title = String.Format(kdb, hdvMarcadas(i).SubItems(0).Text),
                    .FileName = String.Format(ksc, hdvMarcadas(i).SubItems(0).Text)
                }

                Dim Result = FileDialog.ShowDialog()

                ' Cancelling any dialog ends the whole loop; files saved before stay saved, but
                ' the ksd message is not shown.
                If Result <> DialogResult.OK Then Exit Sub

                Me.Cursor = Cursors.WaitCursor

                Dim valueSheetService = New ValueSheetService()
                valueSheetService.DescargarHojaValor(hdvMarcadas(i).SubItems(0).Text, FileDialog.FileName)

                Me.Cursor = Cursors.Default

                ExitsOnePrint = True
            Next

            ' ExitsOnePrint becomes True only after at least one file has been written.
            If ExitsOnePrint Then
                ScreenUtils.ShowMessageInfo(ksd)
            End If
        Catch ex As WelbeToException
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the checked sheets that lvHDV_EsOficializable accepts to AFIP in one service call,
    ''' after an AFIP login dialog.
    ''' </summary>
    Private Sub BtnOficializarAFIP_Click(sender As Object, e As EventArgs) Handles btnOficialiceToAfip.Click
        Try
            Dim checkedHdv As New List(Of ListViewItem)
            Dim hdvMarcadas = lvHDV.Items.Cast(Of ListViewItem).ToList

            checkedHdv = hdvMarcadas.FindAll(Function(ByVal item As ListViewItem)
                                                 Return item.Checked
                                             End Function)

            If checkedHdv.Count = 0 Then
                ScreenUtils.ShowMessageError(kse)
                Exit Sub
            End If

            ' One checked sheet with a null AFIP state refuses the whole request.
            If checkedHdv.FindAll(AddressOf lvHDV_AfipTipoEstadoIsNull).Count > 0 Then
                ScreenUtils.ShowMessageError(ksf)
                Exit Sub
            End If

            ' Pdvs holds the sheets that are actually sent; the other checked rows are dropped
            ' without a message.
            Dim Pdvs = checkedHdv.FindAll(AddressOf lvHDV_EsOficializable)

            If Pdvs.Count = 0 Then
                ScreenUtils.ShowMessageError(ksf)
                Exit Sub
            End If

            If ScreenUtils.ShowMessageQuestion(ksg) = MsgBoxResult.No Then
                Exit Sub
            End If

            Dim valueSheetService = New ValueSheetService

            Me.Cursor = Cursors.WaitCursor
            ' Active sessions are fetched before login so the dialog gets them; the result also
            ' decides below whether a token is needed.
            Dim OficPDV = valueSheetService.GetSessionActivesOFICForKitID

            Me.Cursor = Cursors.Default

            Dim LoginAFIP = New AFIPLogin
            LoginAFIP.ShowDialog(OficPDV, True)

            ' User and role are always required, while a token is required only when OficPDV is
            ' empty. With one active session and an empty token, the request goes on.
            If String.IsNullOrEmpty(LoginAFIP.User) OrElse
                       String.IsNullOrEmpty(LoginAFIP.Rol) OrElse
                       (OficPDV.Length = 0 AndAlso String.IsNullOrEmpty(LoginAFIP.Token)) Then

                ScreenUtils.ShowMessageInfo(ksh)
                Exit Sub
            End If

            Dim hojasValor = String.Join(har, Pdvs.Select(Function(ByVal item As ListViewItem)
                                                              Return item.Text
                                                          End Function).ToList
            )

            Me.Cursor = Cursors.WaitCursor

            ' The login fields and the joined sheet numbers go out in one call; the list is
            ' requeried before the success message.
            valueSheetService.OficializarAFIPHojaValor(LoginAFIP.User, LoginAFIP.Clave, LoginAFIP.Token, LoginAFIP.Rol, hojasValor)

            BtnConsultar_Click(Nothing, EventArgs.Empty)

            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo(ksi)
        Catch ex As WelbeToException
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Appends as many copies of the current sheet as the user types, then moves to the last one.
    ''' </summary>
    Private Sub BtnNueva_Click(sender As Object, e As EventArgs) Handles btnNueva.Click
        Try
            ' Or does not short-circuit in VB, so ValidarFormulario runs even when the validation
            ' manager already reports invalid fields.
            If (ValidationManager1.InvalidCount > 0 Or Not ValidarFormulario()) Then Exit Sub

            Dim InputMultiFDV = New InputBoxForm
            InputMultiFDV.ShowDialog(ksj, koy, ksk, ksl, True, DataTypeConstants.Decimal, Nothing)

            If String.IsNullOrEmpty(InputMultiFDV.Result) Then Exit Sub

            ' Writing the form into the current sheet first makes the copies carry the latest
            ' edits.
            lstFDVResponse(CurrentFDV) = Form2Json(kqi)

            Me.Cursor = Cursors.WaitCursor
            Dim currentFilCount = lstFDVResponse.Count
            ' The typed number is parsed as Decimal and truncated, so a value of 3.7 adds 3 sheets
            ' and 0 adds none. Text that does not parse throws and ends in the general handler.
            For i As Integer = 0 To CInt(Math.Truncate(Decimal.Parse(InputMultiFDV.Result))) - 1
                ' The deep clone keeps the copies from sharing objects with the source; concepts
                ' and invoices are emptied, so each new sheet starts without them.
                Dim itemJson = lstFDVResponse(CurrentFDV).DeepClone
                itemJson.conceptos.Clear()
                itemJson.facturas.Clear()
                ' Numbering continues from the count before the loop: with 2 sheets and input 3,
                ' HojaNumero becomes 2, 3 and 4, and the list grows to 5.
                itemJson.HojaNumero = currentFilCount + i

                lstFDVResponse.Add(itemJson)
            Next
            Me.Cursor = Cursors.Default

            FDV2Form()
            ' Continuing the example, CurrentFDV becomes 4 and lblHoja shows 5, since the label is
            ' one-based.
            CurrentFDV = lstFDVResponse.Count - 1

            LoadFromCurrentFDV(CStr(CurrentFDV), False)

            btnLast.Enabled = True
            btnLast.Visible = True
            PanelForm.Visible = True
            ' The last sheet has no next one, so only the back button stays enabled.
            btnNext.Enabled = False

            lblHoja.Text = String.Format(kqz, CurrentFDV + 1)

            lblTitulo.Select()
        Catch ex As WelbeToException
            Me.Cursor = Cursors.Default
            ' Activate brings the form to the front again after the input dialog, before the
            ' message is shown.
            Me.Activate()

            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Me.Activate()

            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Moves to the previous sheet after writing the form back into the current one.
    ''' </summary>
    Private Sub BtnLast_Click(sender As Object, e As EventArgs) Handles btnLast.Click
        If (ValidationManager1.InvalidCount > 0 Or Not ValidarFormulario()) Then Exit Sub

        lstFDVResponse(CurrentFDV) = Form2Json(kqi)

        FDV2Form()

        btnNext.Enabled = True
        btnNext.Visible = True

        ' The back button is disabled on reaching index 0, so further clicks cannot take
        ' CurrentFDV below zero.
        CurrentFDV -= 1

        If CurrentFDV = 0 Then
            btnLast.Enabled = False
        End If

        LoadFromCurrentFDV(CStr(CurrentFDV), True)

        PanelForm.Visible = True

        lblHoja.Text = String.Format(kqz, CurrentFDV + 1)
    End Sub

    ''' <summary>
    ''' Moves to the next sheet after writing the form back into the current one.
    ''' </summary>
    Private Sub BtnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If (ValidationManager1.InvalidCount > 0 Or Not ValidarFormulario()) Then Exit Sub

        lstFDVResponse(CurrentFDV) = Form2Json(kqi)

        FDV2Form()

        CurrentFDV += 1

        btnLast.Enabled = True
        btnLast.Visible = True

        ' Disabling the next button at Count - 1 keeps CurrentFDV inside lstFDVResponse.
        If CurrentFDV = lstFDVResponse.Count - 1 Then
            btnNext.Enabled = False
        End If

        LoadFromCurrentFDV(CStr(CurrentFDV), True)

        PanelForm.Visible = True

        lblHoja.Text = String.Format(kqz, CurrentFDV + 1)
    End Sub

#End Region

    ''' <summary>
    ''' Sets the DateTimePicker that the context menu was opened on to the gxf custom format.
    ''' </summary>
    Private Sub BorrarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BorrarToolStripMenuItem.Click
        Try
            Dim item = TryCast(sender, ToolStripItem)

            If Not item Is Nothing Then
                Dim tsddOwner = TryCast(item.Owner, ContextMenuStrip)

                If Not tsddOwner Is Nothing Then
                    ' SourceControl is the control the menu was opened on; TryCast yields Nothing
                    ' when it is another kind of control.
                    Dim datetimepickerValue = TryCast(tsddOwner.SourceControl, DateTimePicker)

                    datetimepickerValue.CustomFormat = gxf
                End If
            End If
        Catch ex As Exception
            ScreenUtils.ShowMessageError(String.Format(ksm, ex.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Unchecks the RadioButton that the context menu was opened on.
    ''' </summary>
    Private Sub DesmarcarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DesmarcarToolStripMenuItem.Click
        Try
            Dim item = TryCast(sender, ToolStripItem)

            If Not item Is Nothing Then
                Dim tsddOwner = TryCast(item.Owner, ContextMenuStrip)

                If Not tsddOwner Is Nothing Then
                    Dim radioButtonValue = TryCast(tsddOwner.SourceControl, RadioButton)

                    radioButtonValue.Checked = False
                End If
            End If
        Catch ex As Exception
            ScreenUtils.ShowMessageError(String.Format(ksn, ex.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Moves the double-clicked concept back into the editors and removes its row, so it can be
    ''' changed and inserted again without hitting the duplicate-key check.
    ''' </summary>
    Private Sub lvAjustes_DoubleClick(sender As Object, e As EventArgs) Handles lvConcepto.DoubleClick
        If lvConcepto.SelectedItems.Count > 0 Then
            Dim lvi = lvConcepto.SelectedItems(0)

            ' FindString matches the column 0 key as a prefix and returns -1 when nothing matches,
            ' which leaves the combo with no selection.
            cboAjusteIncDed.SelectedIndex = cboAjusteIncDed.FindString(lvi.SubItems(0).Text)
            txtImporteAjuste.Text = CStr(lvi.SubItems(2).Text.StringToNum(2))

            lvConcepto.Items.RemoveAt(lvConcepto.SelectedIndices(0))

            txtImporteAjuste.Select()
        End If
    End Sub

#Region "Refresh Buttons"

    ''' <summary>
    ''' Lets the user change concepts across all sheets at once in ShowInputFastFDV, and takes over
    ''' the edited list on OK.
    ''' </summary>
    Private Sub btnCargaRapidaConceptos_Click(sender As Object, e As EventArgs) Handles btnCargaRapidaConceptos.Click
        Try
            If (ValidationManager1.InvalidCount > 0 Or Not ValidarFormulario()) Then Exit Sub

            ' Writing the form first makes the dialog see the current sheet's edits as part of
            ' lstFDVResponse.
            lstFDVResponse(CurrentFDV) = Form2Json(kqi)

            Dim InputBoxConceptosOFFast = New ShowInputFastFDV

            InputBoxConceptosOFFast.ShowDialog(ShowInputFastFDV.Changes.CONCEPTOS, kiu, BuildTextMessageFDVForm(),
                                               lstFDVResponse, Nothing, lstConceptos, Nothing)

            ' On OK the dialog's list replaces lstFDVResponse as a whole and the current sheet is
            ' reloaded; any other result changes nothing.
            If InputBoxConceptosOFFast.DialogResult = DialogResult.OK Then
                lstFDVResponse = InputBoxConceptosOFFast.result

                LoadFromCurrentFDV(CStr(CurrentFDV), True)
            End If
        Catch ex As WelbeToException
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the invoice-dialog prompt: the kso line, two gut lines, then ksp, each ending in a
    ''' newline.
    ''' </summary>
    Private Function BuildTextMessageFDVFormPdv() As String
        Dim TextMessage = New StringBuilder
        TextMessage.AppendLine(kso)
        TextMessage.AppendLine(gut)
        TextMessage.AppendLine(gut)
        TextMessage.AppendLine(ksp)

        BuildTextMessageFDVFormPdv = TextMessage.ToString
    End Function

    ''' <summary>
    ''' Builds the concept-dialog prompt in the same four-line layout, headed by ksq.
    ''' </summary>
    Private Function BuildTextMessageFDVForm() As String
        Dim TextMessage = New StringBuilder
        TextMessage.AppendLine(ksq)
        TextMessage.AppendLine(gut)
        TextMessage.AppendLine(gut)
        TextMessage.AppendLine(ksp)

        BuildTextMessageFDVForm = TextMessage.ToString
    End Function

    ''' <summary>
    ''' Builds the vendor-dialog prompt in the same four-line layout, headed by ksr.
    ''' </summary>
    Private Function BuildTextMessageFDVFormVendedor() As String
        Dim TextMessage = New StringBuilder
        TextMessage.AppendLine(ksr)
        TextMessage.AppendLine(gut)
        TextMessage.AppendLine(gut)
        TextMessage.AppendLine(ksp)

        BuildTextMessageFDVFormVendedor = TextMessage.ToString
    End Function

    ''' <summary>
    ''' Bulk-assigns invoices through ShowInputFastFDV and keeps the pool lstFacturas in step with
    ''' what ends up assigned.
    ''' </summary>
    Private Sub btnCargaRapidaFacturas_Click(sender As Object, e As EventArgs) Handles btnCargaRapidaFacturas.Click
        Try
            If (ValidationManager1.InvalidCount > 0 Or Not ValidarFormulario()) Then Exit Sub
            lstFDVResponse(CurrentFDV) = Form2Json(kqi)

            Dim InputBoxFacturasOFFast = New ShowInputFastFDV

            InputBoxFacturasOFFast.ShowDialog(ShowInputFastFDV.Changes.FACTURAS, kga, BuildTextMessageFDVFormPdv(), lstFDVResponse, lstFacturas, Nothing, Nothing)

            If InputBoxFacturasOFFast.DialogResult = DialogResult.OK Then
                ' Every invoice that was on a sheet before the dialog goes back into the pool. An
                ' invoice is identified by its number, so nothing is
                ' added twice.
                For Each item In (From itemlist In lstFDVResponse
                                 Select itemlist.facturas)
                    If Not item Is Nothing Then
                        For Each itemF In item
                            If Not lstFacturas.Exists(Function(p) p.Factura = itemF.Factura AndAlso
                                                          p.Factura = itemF.Factura AndAlso
                                                          p.Factura = itemF.Factura) Then
                                lstFacturas.Add(itemF)
                            End If
                        Next
                    End If
                Next

                ' Every invoice assigned in the dialog's result leaves the pool. If a sheet held A
                ' and the pool held B, and the dialog gives B to a sheet, the first loop makes the
                ' pool B and A, and this loop leaves A.
                For Each item In (From itemlistres In InputBoxFacturasOFFast.result
                                 Select itemlistres.facturas)
                    If Not item Is Nothing Then
                        For Each itemF In item
                            If lstFacturas.Exists(Function(p) p.Factura = itemF.Factura AndAlso
                                          p.Factura = itemF.Factura AndAlso
                                          p.Factura = itemF.Factura) Then
                                'Removemos una factura en la lista auxiliar porque esa factura ya fue seleccionada
                                lstFacturas.RemoveAll(Function(p) p.Factura = itemF.Factura AndAlso
                                                          p.Factura = itemF.Factura AndAlso
                                                          p.Factura = itemF.Factura)
                            End If
                        Next
                    End If
                Next

                ' The list is replaced only after the pool has been rebuilt, because the first
                ' loop reads the old assignments from lstFDVResponse.
                lstFDVResponse = InputBoxFacturasOFFast.result
                LoadFromCurrentFDV(CStr(CurrentFDV), True)
            End If
        Catch ex As WelbeToException
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Bulk-sets the vendor across sheets through ShowInputFastFDV, passing CondicionVTA, and takes
    ''' over the edited list on OK.
    ''' </summary>
    Private Sub btnCargaRapidaVendedor_Click(sender As Object, e As EventArgs) Handles btnCargaRapidaVendedor.Click
        Try
            If (ValidationManager1.InvalidCount > 0 Or Not ValidarFormulario()) Then Exit Sub

            lstFDVResponse(CurrentFDV) = Form2Json(kqi)

            Dim InputBoxVendedorOFFast = New ShowInputFastFDV

            InputBoxVendedorOFFast.ShowDialog(ShowInputFastFDV.Changes.VENDEDOR, kss, BuildTextMessageFDVFormVendedor(),
                                               lstFDVResponse, Nothing, Nothing, CondicionVTA)

            If InputBoxVendedorOFFast.DialogResult = DialogResult.OK Then
                lstFDVResponse = InputBoxVendedorOFFast.result

                LoadFromCurrentFDV(CStr(CurrentFDV), True)
            End If
        Catch ex As WelbeToException
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reruns the query exactly as BtnConsultar_Click would, with no sender.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Call BtnConsultar_Click(Nothing, EventArgs.Empty)
    End Sub

#End Region

End Class
