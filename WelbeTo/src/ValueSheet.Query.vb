' Looks up the value sheets of a customs declaration through ValueSheetService and shows them in
' the form, one sheet at a time. It also lists every sheet for the current cuit and turns the
' invoice and concept list views back into records for saving. Choosing a declaration in
' btnIDDT_Click or typing one in txtIDDT both end in txtIDDT_Validated. That handler resets the
' form with LimpiaFDV, then calls ConsultarHojaValor, which caches the service response in
' lstFDVResponse and gathers concepts and invoices from every sheet. Later calls with an index
' only read that cache, so a fresh load must come first. IsValidateFacturaAndConcepto and
' ValidateVendedor check the form against the same cached sheets.
Imports DraftReader
Imports DraftReader.Extensions

Partial Public Class ValueSheet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CUITDesp, CUITImpo and Fechaoficializacion are copied from the displayed sheet in
    ''' ConsultarHojaValor each time a sheet is shown, including when paging.
    ''' </summary>
    Private CUITDesp As String
    Private CUITImpo As String
    Private Fechaoficializacion As DateTime
    ''' <summary>
    ''' Used in ConsultarHojaValor to load the sale-condition options and in GridHV to find the
    ''' declaration and count its containers.
    ''' </summary>
    Private db As Database

    ''' <summary>
    ''' Returns the form to its empty state and hides the panel, the state label and the sheet
    ''' label. It does not touch lstFDVResponse or the paging buttons; txtIDDT_Validated resets
    ''' those itself.
    ''' </summary>
    Private Sub LimpiaFDV()
        PanelForm.Visible = False
        lblEstado.Visible = False
        lblHoja.Visible = False
        lblEstado.Text = Context.labels.PendienteOficializacion

        ' An index of -1 leaves a combo with no selection, which is how ConsultarHojaValor also
        ' shows a level or condition that is missing.
        cboNivelImpo.SelectedIndex = -1
        cboNivelVendedor.SelectedIndex = -1
        txtVendedor.Clear()
        txtDomicilioVendedor.Clear()
        txtContratoVtaNumero.Clear()
        ' A DateTimePicker always holds a date, so it is blanked by switching to the empty-date
        ' format. ConsultarHojaValor switches the format back only when the sheet has a date.
        dtpContratoVtaFecha.CustomFormat = Context.labels.FormatoFechaVacia
        txtContratoVtaRealizacion.Clear()
        rbContratoVtaSi.Checked = False
        rbContratoVtaNo.Checked = False
        cboCondicionVta.SelectedIndex = -1
        ' Stays disabled until ConsultarHojaValor applies its rule for how many different sale
        ' conditions the sheets hold.
        cboCondicionVta.Enabled = False
        rbConsultaClasSi.Checked = False
        rbConsultaClasNo.Checked = False
        txtConsultaClasResolucion.Clear()
        rbResolucionAduaneraSi.Checked = False
        rbResolucionAduaneraNo.Checked = False
        txtResolucionAduaneraNumero.Clear()
        dtpResolucionAduaneraFecha.CustomFormat = Context.labels.FormatoFechaVacia
        rbResolucionAduaneraEscSi.Checked = False
        rbResolucionAduaneraEscNo.Checked = False
        txtResolucionAduaneraDisp.Clear()
        rb8aSi.Checked = False
        rb8aNo.Checked = False
        rb8bSi.Checked = False
        rb8bNo.Checked = False
        rb8cSi.Checked = False
        rb8cNo.Checked = False
        txt8Explicaciones.Clear()
        rb9aSi.Checked = False
        rb9aNo.Checked = False
        rb9bSi.Checked = False
        rb9bNo.Checked = False
        txt9Explicaciones.Clear()
        rb10aSi.Checked = False
        rb10aNo.Checked = False
        rb10bSi.Checked = False
        rb10bNo.Checked = False
        txt10Explicaciones.Clear()
        txt11Explicaciones.Clear()
        txtLugarImportacion.Clear()
        lblImpoName.Text = Context.labels.PendienteOficializacion
        lblDomicilioImpoInfo.Text = Context.labels.PendienteOficializacion
        lvFacturas.Items.Clear()
        lvConcepto.Items.Clear()
        txtImporteAjuste.Clear()


        ' Some controls get errors from both RequiredValidator1 and TextboxValidator1, so both
        ' providers are cleared for them. Otherwise an old marker from either one would stay on
        ' screen.
        RequiredValidator1.ErrorProvider.SetError(cboNivelImpo, Nothing)
        RequiredValidator1.ErrorProvider.SetError(txtVendedor, Nothing)
        TextboxValidator1.ErrorProvider.SetError(txtVendedor, Nothing)
        RequiredValidator1.ErrorProvider.SetError(cboNivelVendedor, Nothing)
        RequiredValidator1.ErrorProvider.SetError(txtDomicilioVendedor, Nothing)
        TextboxValidator1.ErrorProvider.SetError(txtDomicilioVendedor, Nothing)
        TextboxValidator1.ErrorProvider.SetError(txtContratoVtaNumero, Nothing)
        TextboxValidator1.ErrorProvider.SetError(cboCondicionVta, Nothing)
        RequiredValidator1.ErrorProvider.SetError(cboCondicionVta, Nothing)
        TextboxValidator1.ErrorProvider.SetError(dtpContratoVtaFecha, Nothing)
        TextboxValidator1.ErrorProvider.SetError(txtContratoVtaRealizacion, Nothing)
        TextboxValidator1.ErrorProvider.SetError(rbContratoVtaNo, Nothing)
        TextboxValidator1.ErrorProvider.SetError(rbConsultaClasNo, Nothing)
        TextboxValidator1.ErrorProvider.SetError(txtConsultaClasResolucion, Nothing)
        TextboxValidator1.ErrorProvider.SetError(rbResolucionAduaneraNo, Nothing)
        TextboxValidator1.ErrorProvider.SetError(txtResolucionAduaneraNumero, Nothing)
        TextboxValidator1.ErrorProvider.SetError(dtpResolucionAduaneraFecha, Nothing)
        TextboxValidator1.ErrorProvider.SetError(rbResolucionAduaneraEscNo, Nothing)
        TextboxValidator1.ErrorProvider.SetError(txtResolucionAduaneraDisp, Nothing)
        TextboxValidator1.ErrorProvider.SetError(rb8aNo, Nothing)
        TextboxValidator1.ErrorProvider.SetError(rb8bNo, Nothing)
        TextboxValidator1.ErrorProvider.SetError(rb8cNo, Nothing)
        TextboxValidator1.ErrorProvider.SetError(txt8Explicaciones, Nothing)
        TextboxValidator1.ErrorProvider.SetError(rb9aNo, Nothing)
        TextboxValidator1.ErrorProvider.SetError(rb9bNo, Nothing)
        TextboxValidator1.ErrorProvider.SetError(txt9Explicaciones, Nothing)
        TextboxValidator1.ErrorProvider.SetError(rb10aNo, Nothing)
        TextboxValidator1.ErrorProvider.SetError(rb10bNo, Nothing)
        TextboxValidator1.ErrorProvider.SetError(txt10Explicaciones, Nothing)
        TextboxValidator1.ErrorProvider.SetError(txt11Explicaciones, Nothing)
        TextboxValidator1.ErrorProvider.SetError(txtLugarImportacion, Nothing)


        ' These are the invoice and concept entry controls that IsValidateFacturaAndConcepto and
        ' the validators mark.
        RequiredValidator1.ErrorProvider.SetError(lvConcepto, Nothing)
        RequiredValidator1.ErrorProvider.SetError(cboFacturas, Nothing)
        TextboxValidator1.ErrorProvider.SetError(dtpFacturasFecha, Nothing)
        RequiredValidator1.ErrorProvider.SetError(cboFacturasIndDescuento, Nothing)
        RequiredValidator1.ErrorProvider.SetError(lvFacturas, Nothing)
    End Sub

    ''' <summary>
    ''' Needs a customs office (cboAduana) to be selected. The dialog lists declarations for that
    ''' office and cuit, and only the first declaration chosen is used. It goes through the same
    ''' validation and load path as typing it in.
    ''' </summary>
    Private Sub btnIDDT_Click(sender As Object, e As EventArgs) Handles btnIDDT.Click
        Try
            If cboAduana.ValidateCombobox(RequiredValidator1, True) Then
                Dim frmConsDeclarations = New ConsDeclarations
                frmConsDeclarations.ShowDialog(cboAduana.SelectedValue, Me.cuit, Context.TodosLosDespachantes, False)
                If frmConsDeclarations.Declaration.Count > 0 Then
                    txtIDDT.Text = frmConsDeclarations.Declaration(0).Declaracion
                    ' The Validated handler is called directly because setting Text in code does
                    ' not raise Validated.
                    txtIDDT_Validated(Nothing, EventArgs.Empty)
                Else
                    txtIDDT.Clear()
                    ' When nothing is chosen, the declaration box and form are cleared, but the
                    ' cached sheets are left as they are.
                    LimpiaFDV()
                End If
            End If
        Catch ex As WelbeToException
            ' The cursor is reset here because ConsultarHojaValor sets the wait cursor before its
            ' service call and does not restore it if the call throws.
            Me.Cursor = Cursors.Default
            Me.Activate()
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Me.Activate()
            ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Turns a state code into its lower-case description. For example, a code equal to EstadoPO
    ''' gives Oficializacion_pendientesminusculas, and an unknown code gives Nothing. The six label
    ''' codes must be different, or building the dictionary throws on a duplicate key.
    ''' </summary>
    Private Function GetEstado(operacionCUIT As String) As String
        Dim estados = New Dictionary(Of String, String) From {
            {Context.labels.EstadoDO, Context.labels.Oficializacion_duplicadaminusculas},
            {Context.labels.EstadoPO, Context.labels.Oficializacion_pendientesminusculas},
            {Context.labels.EstadoDF, Context.labels.Despacho_forzadominusculas},
            {Context.labels.EstadoDL, Context.labels.Desistido_sin_liquidarminusculas},
            {Context.labels.EstadoDP, Context.labels.Desistido_con_pagominusculas},
            {Context.labels.EstadoDC, Context.labels.Oficializado_cancelado}
        }
        Return If(estados.ContainsKey(operacionCUIT), estados(operacionCUIT), Nothing)
    End Function

    ''' <summary>
    ''' With iter Nothing, it calls the service, caches every sheet in lstFDVResponse and shows the
    ''' first one. With an index string, it shows that cached sheet without a new call; for example,
    ''' iter "1" shows the second sheet. An empty response makes index 0 throw, and the caller
    ''' catches that.
    ''' </summary>
    Private Sub ConsultarHojaValor(Optional iter As String = Nothing, Optional loadGrid As Boolean = True)
        Cursor = Cursors.WaitCursor
        Dim itemFDV As jsonFDVConsultar
        If iter Is Nothing Then
            Dim service = New ValueSheetService
            lstFDVResponse = service.ConsultarDatosDespachoHojaValor(txtIDDT.Text, cuit)
            itemFDV = lstFDVResponse(0)

            ' The Next button is only switched on here. txtIDDT_Validated hides it before each
            ' fresh load.
            If lstFDVResponse.Count > 1 Then
                btnNext.Visible = True
                btnNext.Enabled = True
            End If
        Else
            itemFDV = lstFDVResponse(CInt(iter))
        End If
        Cursor = Cursors.Default

        ' The title shows the declaration, the sheet's official date and today's date, all in the
        ' same date format.
        lblTituloInfo.Text = String.Format(Context.labels.ValueSheet_ConsTitleInfo, txtIDDT.Text, itemFDV.FechaOficializacion.DateToString(Context.labels.wImportarDocumentoDate), Now.DateToString(Context.labels.wImportarDocumentoDate))
        If Not String.IsNullOrEmpty(itemFDV?.Estado) Then
            lblEstado.Visible = True
            lblEstado.Text = String.Format(Context.labels.IDDT_Estado, itemFDV.Estado, GetEstado(itemFDV.Estado))
        End If
        Fechaoficializacion = itemFDV.FechaOficializacion
        CUITImpo = itemFDV.CUITImpoExpo
        CUITDesp = itemFDV.CUITDespachante
        lblImpoName.Text = itemFDV.NombreImportador1
        lblDomicilioImpoInfo.Text = itemFDV.ImportadorDomicilio
        ' FindString returns the first item that starts with the text, ignoring case, or -1 when
        ' nothing matches. So an unknown level also leaves the combo empty.
        cboNivelImpo.SelectedIndex = If(String.IsNullOrEmpty(itemFDV.ImpoNivel1), -1, cboNivelImpo.FindString(itemFDV.ImpoNivel1))
        cboNivelVendedor.SelectedIndex = If(String.IsNullOrEmpty(itemFDV.VendNivel2), -1, cboNivelVendedor.FindString(itemFDV.VendNivel2))
        txtVendedor.Text = itemFDV.Vendedor2
        txtDomicilioVendedor.Text = itemFDV.VendDomicilio2
        txtContratoVtaNumero.Text = itemFDV.ContratoVenta4
        ' When the sheet has no contract date, the picker keeps the empty format set by LimpiaFDV.
        If itemFDV.ContFecha4.HasValue Then
            dtpContratoVtaFecha.CustomFormat = Context.labels.wImportarDocumentoDate
            dtpContratoVtaFecha.Value = itemFDV.ContFecha4.Value
        End If
        txtContratoVtaRealizacion.Text = itemFDV.ContLugar4
        ' Each Yes/No pair is filled the same way. A value equal to DofTerminoSi or DofTerminoNo
        ' checks the matching radio button; any other value, or Nothing, leaves both unchecked.
        ' The pairs below follow this rule too.
        If itemFDV.ContPrecioRevis4 IsNot Nothing Then
            If Context.labels.DofTerminoSi.Equals(itemFDV.ContPrecioRevis4) Then
                rbContratoVtaSi.Checked = True
            ElseIf Context.labels.DofTerminoNo.Equals(itemFDV.ContPrecioRevis4) Then
                rbContratoVtaNo.Checked = True
            End If
        End If
        ' The sale-condition options are queried for the operation date in ISO form. They are
        ' reloaded on every call, including when paging.
        Dim lstINC As List(Of INC) = db.QueryDB(Of INC)(String.Format(Context.querys.CondicionVenta, db.GetOperationDate().ToIso))
        FillCombo(cboCondicionVta, CType(ListaCondicionVenta(lstINC), List(Of Object)), -1)
        ' The combo is editable when this sheet's condition or CondicionVTA equals CVA. Otherwise
        ' it is editable only when the cached sheets hold more than one different non-Nothing
        ' condition. For example, A, A, B gives 2 and enables it, while A, A, Nothing gives 1 and
        ' disables it.
        If Not Context.labels.CVA.Equals(itemFDV.CondVenta5) AndAlso Not Context.labels.CVA.Equals(CondicionVTA) Then
            If lstFDVResponse.FindAll(Function(fdv) fdv.CondVenta5 IsNot Nothing).Select(Function(fdv) fdv.CondVenta5).Distinct().Count > 1 Then
                cboCondicionVta.Enabled = True
            Else
                cboCondicionVta.Enabled = False
            End If
        Else
            cboCondicionVta.Enabled = True
        End If

        ' This must come after FillCombo above, because FindString searches the freshly loaded
        ' items.
        cboCondicionVta.SelectedIndex = If(String.IsNullOrEmpty(itemFDV.CondVenta5), -1, cboCondicionVta.FindString(itemFDV.CondVenta5))
        If itemFDV.ConsClasif6 IsNot Nothing Then
            If Context.labels.DofTerminoSi.Equals(itemFDV.ConsClasif6) Then
                rbConsultaClasSi.Checked = True
            ElseIf Context.labels.DofTerminoNo.Equals(itemFDV.ConsClasif6) Then
                rbConsultaClasNo.Checked = True
            End If
        End If
        txtConsultaClasResolucion.Text = itemFDV.ConsClasResol6
        If itemFDV.ResolAduanera7 IsNot Nothing Then
            If Context.labels.DofTerminoSi.Equals(itemFDV.ResolAduanera7) Then
                rbResolucionAduaneraSi.Checked = True
            ElseIf Context.labels.DofTerminoNo.Equals(itemFDV.ResolAduanera7) Then
                rbResolucionAduaneraNo.Checked = True
            End If
        End If
        txtResolucionAduaneraNumero.Text = itemFDV.ResolNumero7
        If itemFDV.ResolFecha7.HasValue Then
            dtpResolucionAduaneraFecha.CustomFormat = Context.labels.wImportarDocumentoDate
            dtpResolucionAduaneraFecha.Value = itemFDV.ResolFecha7.Value
        End If
        If itemFDV.ResolEmbarqEsc7 IsNot Nothing Then
            If Context.labels.DofTerminoSi.Equals(itemFDV.ResolEmbarqEsc7) Then
                rbResolucionAduaneraEscSi.Checked = True
            ElseIf Context.labels.DofTerminoNo.Equals(itemFDV.ResolEmbarqEsc7) Then
                rbResolucionAduaneraEscNo.Checked = True
            End If
        End If
        txtResolucionAduaneraDisp.Text = itemFDV.ResolDisposic7
        If itemFDV.CompVendVinc8a IsNot Nothing Then
            If Context.labels.DofTerminoSi.Equals(itemFDV.CompVendVinc8a) Then
                rb8aSi.Checked = True
            ElseIf Context.labels.DofTerminoNo.Equals(itemFDV.CompVendVinc8a) Then
                rb8aNo.Checked = True
            End If
        End If
        If itemFDV.VinculInfluye8b IsNot Nothing Then
            If Context.labels.DofTerminoSi.Equals(itemFDV.VinculInfluye8b) Then
                rb8bSi.Checked = True
            ElseIf Context.labels.DofTerminoNo.Equals(itemFDV.VinculInfluye8b) Then
                rb8bNo.Checked = True
            End If
        End If
        If itemFDV.ValorTransic8c IsNot Nothing Then
            If Context.labels.DofTerminoSi.Equals(itemFDV.ValorTransic8c) Then
                rb8cSi.Checked = True
            ElseIf Context.labels.DofTerminoNo.Equals(itemFDV.ValorTransic8c) Then
                rb8cNo.Checked = True
            End If
        End If
        txt8Explicaciones.Text = itemFDV.Explicaciones8d
        If itemFDV.RestricCesion9a IsNot Nothing Then
            If Context.labels.DofTerminoSi.Equals(itemFDV.RestricCesion9a) Then
                rb9aSi.Checked = True
            ElseIf Context.labels.DofTerminoNo.Equals(itemFDV.RestricCesion9a) Then
                rb9aNo.Checked = True
            End If
        End If
        If itemFDV.DependePrecio9b IsNot Nothing Then
            If Context.labels.DofTerminoSi.Equals(itemFDV.DependePrecio9b) Then
                rb9bSi.Checked = True
            ElseIf Context.labels.DofTerminoNo.Equals(itemFDV.DependePrecio9b) Then
                rb9bNo.Checked = True
            End If
        End If
        txt9Explicaciones.Text = itemFDV.NaturalezaRestric9c
        If itemFDV.Canones10a IsNot Nothing Then
            If Context.labels.DofTerminoSi.Equals(itemFDV.Canones10a) Then
                rb10aSi.Checked = True
            ElseIf Context.labels.DofTerminoNo.Equals(itemFDV.Canones10a) Then
                rb10aNo.Checked = True
            End If
        End If
        If itemFDV.VentaCondic10b IsNot Nothing Then
            If Context.labels.DofTerminoSi.Equals(itemFDV.VentaCondic10b) Then
                rb10bSi.Checked = True
            ElseIf Context.labels.DofTerminoNo.Equals(itemFDV.VentaCondic10b) Then
                rb10bNo.Checked = True
            End If
        End If
        txt10Explicaciones.Text = itemFDV.Condiciones10c
        txt11Explicaciones.Text = itemFDV.MarcasModelos11
        txtLugarImportacion.Text = itemFDV.LugarImport19
        ' Only a fresh load gathers concepts and invoices from all sheets, not just the shown one.
        ' Sheets whose concepts are Nothing are skipped. The first sheet's seller and condition
        ' are kept for ValidateVendedor.
        If iter Is Nothing Then
            lstConceptos.Clear()
            Dim lstConc = New List(Of TableFDVConceptos)
            lstFDVResponse.ForEach(Sub(jsonResponse)
                                       If jsonResponse.Conceptos IsNot Nothing Then lstConc.AddRange(jsonResponse.Conceptos)
                                   End Sub)
            lstConceptos.AddRange(lstConc)

            lstFacturas.Clear()
            Dim lstFact = New List(Of TableFDVFacturas)
            lstFDVResponse.ForEach(Sub(jsonResponse) lstFact.AddRange(jsonResponse.Facturas))
            lstFacturas.AddRange(lstFact)
            Vendedor = itemFDV.Vendedor2
            CondicionVTA = itemFDV.CondVenta5
        End If

        ' When loadGrid is False, the list views keep their current rows while the other fields
        ' switch to the chosen sheet.
        If loadGrid Then
            Me.GridConceptos(itemFDV?.Conceptos)
            Me.GridFacturas(itemFDV?.Facturas)
        End If
        ConcatenaNivel()
        FillCombo(cboAjusteIncDed, CType(ListaTipoAjuste(), List(Of Object)), -1)
        ' The invoice combo is filled from the invoices of all sheets.
        ' IsValidateFacturaAndConcepto fails while any item is left in it.
        FillCombo(cboFacturas, CType(ConcatenaFactura(lstFacturas), List(Of Object)), 0)
        ' Invoice dates cannot be later than this sheet's official date.
        dtpFacturasFecha.MaxDate = itemFDV.FechaOficializacion
        lblHoja.Visible = True

        ' The quick-load buttons are shown only when the declaration has more than one sheet.
        btnCargaRapidaConceptos.Visible = lstFDVResponse.Count > 1
        btnCargaRapidaFacturas.Visible = lstFDVResponse.Count > 1
        btnCargaRapidaVendedor.Visible = lstFDVResponse.Count > 1
    End Sub

    ''' <summary>
    ''' Reads the invoice list view in its column order: number, date, discount. Only the first
    ''' character of the discount column is stored, so that column must not be empty. The date text
    ''' is parsed with CDate under the current culture.
    ''' </summary>
    Private Function LstFacturaAGuardar() As List(Of TableFDVFacturas)
        Dim lstFacturas As List(Of TableFDVFacturas) = New List(Of TableFDVFacturas)
        For Each l As ListViewItem In lvFacturas.Items
            lstFacturas.Add(New TableFDVFacturas With {
            .Iddtext = txtIDDT.Text,
            .Factura = l.SubItems(0).Text,
            .FechaFactura = CDate(l.SubItems(1).Text),
            .Descuentos = l.SubItems(2).Text?.Substring(0, 1)
        })

        Next
        Return lstFacturas
    End Function

    ''' <summary>
    ''' Reloads the sheet list each time the consult tab is selected. GridHV is an Async Sub, so
    ''' this call returns at its first Await. This Try only catches what GridHV throws before that
    ''' point.
    ''' </summary>
    Private Sub TabControl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl.SelectedIndexChanged
        Try
            If TabControl.SelectedTab.Equals(tpConsultarHojaValor) Then
                Cursor = Cursors.WaitCursor
                Dim service = New ValueSheetService
                Dim lstHV = service.ConsultarTodasLasHojaValor(cuit)
                Cursor = Cursors.Default

                GridHV(lstHV)
            End If
        Catch ex As WelbeToException
            Me.Cursor = Cursors.Default
            Me.Activate()
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Me.Activate()
            ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one row for each sheet whose declaration is found by GetIDDTFromISS and has more than
    ''' one container. A sheet with zero or one container gets no row. Each sheet is awaited in
    ''' turn, so rows keep the order of lstHV.
    ''' </summary>
    Private Async Sub GridHV(lstHV As List(Of jsonFDVConsultarTodas))
        lvConsultaHV.Items.Clear()
        For Each HV In lstHV
            Dim iddt = HV.Declaracion
            Dim NroHoja = HV.NumeroHoja

            Dim IconKey As String
            ' The property name is built as Concepto_NroHoja1 and read by reflection. If the type
            ' has no such property, GetProperty returns Nothing and GetValue throws.
            Dim propertyInfo = HV.GetType().GetProperty(String.Concat("Concepto_NroHoja", 1))

            ' The value is typed as Object, so Iddtext on the next line is resolved late, when the
            ' code runs.
            Dim concept = propertyInfo.GetValue(HV, Nothing)
            ' A closed lock is shown when that first concept carries a declaration; otherwise an
            ' open lock is shown.
            If concept IsNot Nothing AndAlso concept.Iddtext IsNot Nothing Then
                IconKey = "candado.ico"
            Else
                IconKey = "candadoAbierto.ico"
            End If


            ' The declaration text is rewritten with ReplaceDeclarationInSubItems before the
            ' lookup.
            Dim dt = Await db.GetIDDTFromISS(New ImportDocumentService().ReplaceDeclarationInSubItems(iddt))
            If dt IsNot Nothing AndAlso dt.Count > 0 Then
                Dim lstCntr = db.QueryDB(Of Containers)(String.Format(Context.querys.ObtenerContenedoresFromIDDT, dt.First.ID))
                If lstCntr IsNot Nothing AndAlso lstCntr.Count > 1 Then
                    ' The image list is attached once, the first time a row is added, so the
                    ' ImageKey icons can be found.
                    If Me.lvConsultaHV.SmallImageList Is Nothing Then
                        Me.lvConsultaHV.SmallImageList = Me.SmallImageList
                    End If

                    Dim lsvi As New ListViewItem()
                    With lsvi
                        .Text = iddt.ReplaceDeclarationInSubItems()
                        ' The list's columns: sheet, registered, state (read by the buttons), AFIP's errors, state date, condition.
                        .SubItems.Add(NroHoja)
                        .SubItems.Add(HV.FechaRegistroFDV.DateToString(Context.labels.wImportarDocumentoDate))
                        .SubItems.Add(HV.Estado)
                        .SubItems.Add(HV.ErroresAFIP)
                        .SubItems.Add(HV.FechaEstado.DateToString(Context.labels.wImportarDocumentoDate))
                        ' The first character of the condition picks the display label, and any
                        ' other value is shown as it is. An empty or Nothing condition is shown blank.
                        .SubItems.Add(If(String.IsNullOrEmpty(HV.CondVenta5), String.Empty, If(HV.CondVenta5.Substring(0, 1).Equals(Context.labels.CFF), Context.labels.Property_CFF, If(HV.CondVenta5.Substring(0, 1).Equals(Context.labels.CVF), Context.labels.Property_CVF, HV.CondVenta5))))
                        .ImageKey = IconKey
                        ' The declaration's sheets are kept in Tag for their AFIP errors (ShowFDVErrors).
                        .Tag = lstHV.FindAll(Function(h) h.Iddtext = HV.Iddtext)
                    End With

                    Me.lvConsultaHV.Items.Add(lsvi)

                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Resets paging to sheet 1 and clears the cached sheets before anything else, so a failed load
    ''' leaves no old sheet behind. An empty declaration ends here with the form cleared.
    ''' </summary>
    Private Sub txtIDDT_Validated(sender As Object, e As EventArgs) Handles txtIDDT.Validated
        Try
            If cboAduana.ValidateCombobox(RequiredValidator1, True) Then
                LimpiaFDV()
                btnNueva.Visible = False
                btnNext.Visible = False
                btnLast.Visible = False
                CurrentFDV = 0
                lstFDVResponse.Clear()
                lblHoja.Text = String.Format(Context.labels.ValueSheet_Hoja, CurrentFDV + 1)
                If Not String.IsNullOrEmpty(txtIDDT.Text) AndAlso txtIDDT.ValidateTextbox(TextboxValidator1) Then
                    ' The three characters starting at index 2 must equal the selected office. For
                    ' example, in "AB123XYZ" they are "123". If they differ, the user is told and
                    ' nothing is loaded.
                    If cboAduana.SelectedValue <> txtIDDT.Text.Substring(2, 3) Then
                        ShowMessageInfo(Context.messages.AduanaNoCorresponde)
                        Return
                    End If
                    ConsultarHojaValor(Nothing, True)
                    ' The panel and the New button are shown only after ConsultarHojaValor returns
                    ' without error.
                    PanelForm.Visible = True
                    btnNueva.Visible = True
                End If
            End If
        Catch ex As WelbeToException
            ' On failure the form is cleared again, so a half-filled sheet is not left on screen.
            LimpiaFDV()
            Me.Cursor = Cursors.Default
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            LimpiaFDV()
            Me.Cursor = Cursors.Default
            ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the concept list view in its column order: concept, currency, amount. The amount text
    ''' is converted with StringToNum(2).
    ''' </summary>
    Private Function LstConcepoAGuardar() As List(Of TableFDVConceptos)
        Dim lstConceptos As List(Of TableFDVConceptos) = New List(Of TableFDVConceptos)
        For Each lvCnt As ListViewItem In lvConcepto.Items
            lstConceptos.Add(New TableFDVConceptos With {
            .Iddtext = txtIDDT.Text,
            .Concepto = lvCnt.SubItems(0).Text,
            .Moneda = lvCnt.SubItems(1).Text,
            .Importe = lvCnt.SubItems(2).Text.StringToNum(2)
            })
        Next

        Return lstConceptos
    End Function

    ''' <summary>
    ''' Fails when items are left in cboFacturas, or when any cached sheet has no invoices. Both
    ''' errors are placed on lvFacturas, and the second check runs only if the first passes. The
    ''' error marker is cleared only on success.
    ''' </summary>
    Private Function IsValidateFacturaAndConcepto() As Boolean
        Dim res = True
        If cboFacturas.Items.Count > 0 Then
            RequiredValidator1.ErrorProvider.SetError(lvFacturas, Context.messages.DobleFacID)
            res = False
        End If

        If res Then
            If lstFDVResponse.Exists(Function(e) e.facturas Is Nothing OrElse e.facturas.Count = 0) Then
                RequiredValidator1.ErrorProvider.SetError(lvFacturas, Context.messages.InFacID)
                res = False
            End If
        End If

        If res Then
            RequiredValidator1.ErrorProvider.SetError(lvFacturas, Nothing)
        End If
        Return res
    End Function

    ''' <summary>
    ''' Checks the seller text first. With exactly one cached sheet, if no sheet's seller equals the
    ''' stored Vendedor, the user is asked to confirm. Any answer other than Yes marks txtVendedor
    ''' and returns False.
    ''' </summary>
    Private Function ValidateVendedor() As Boolean
        If txtVendedor.ValidateTextbox(TextboxValidator1) Then
            If lstFDVResponse.Count = 1 AndAlso lstFDVResponse.Exists(Function(e) e.Vendedor2 = Vendedor) = False Then
                If ShowMessageQuestion(Context.messages.ValidateVedenor) <> MsgBoxResult.Yes Then
                    TextboxValidator1.ErrorProvider.SetError(txtVendedor, Context.messages.ValidateVedenorTitle)
                    Return False
                End If
            End If
            ' Seller names are compared ignoring case. Two or more sheets with the same seller and
            ' the selected condition raise an error for the caller to show. A sheet whose seller
            ' is Nothing is compared as an empty name.
            If lstFDVResponse.FindAll(Function(e) e.Vendedor2?.ToUpper() = txtVendedor?.Text.ToUpper() AndAlso e.CondVenta5 = Me.cboCondicionVta.SelectedValue).Count > 1 Then
                Throw New WelbeToException(Context.messages.MasDeUnVendedor)
            End If
            ' The error is cleared only after all seller checks pass.
            TextboxValidator1.ErrorProvider.SetError(txtVendedor, Nothing)
            Return True
        End If
        Return False
    End Function
End Class
