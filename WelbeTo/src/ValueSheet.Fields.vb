' Lets a user fill in and save a customs value sheet: it loads the invoice list and combo boxes,
' keeps each yes/no radio pair in step with its validators, and turns the form's controls into a
' jsonFDVConsultar for sending. The PopulateX builders return lists of b.g pairs, and
' SetComboBoxData binds those lists to a combo box. Invoice editing moves invoice numbers back and
' forth between lvFacturas and lstFacturas, which is the combo's source, so each number sits on
' one side at a time. Saving stores the current sheet into lstFDVResponse at CurrentFDV, runs
' every validator, asks for confirmation, sends the data through ValueSheetService and then resets
' the form. An error for a yes/no pair is always shown on that pair's "No" button.
Imports DraftReader
Imports WelbeTo.ScreenUtils
Imports WelbeTo.GlobalConstants.sys
Imports WelbeTo.GlobalConstants.FDVCode
Imports WelbeTo.GlobalVariables
Imports WelbeTo.DataRetriever
Imports DraftReader.Prefs
Imports WelbeTo.GlobalConfidence


Partial Public Class ValueSheet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds lvFacturas from the records passed in, clearing it first so repeated calls do not
    ''' duplicate rows; a Nothing list leaves it empty. A row is only added for a record with a date
    ''' later than su.fsc(), and records with no date are skipped.
    ''' </summary>
    Private Sub PopulateFacturas(ByVal facturas As List(Of TableFDVFacturas))
        lvFacturas.Items.Clear()
        If (facturas IsNot Nothing) Then
            For Each f As TableFDVFacturas In facturas
                If (f?.FechaFactura.HasValue AndAlso f?.FechaFactura > su.fsc()) Then
                    Dim item As New ListViewItem(f?.Factura.ToString())
                    ' The date column uses the ck.fet format, the same format the insert and
                    ' double-click handlers write and read.
                    item.SubItems.Add(f?.FechaFactura.DateToString(ck.fet))
                    ' The third column shows ct.chb when Descuentos equals ci.hac and ct.cha
                    ' otherwise.
                    item.SubItems.Add(If(ci.hac.Equals(f?.Descuentos), ct.chb, ct.cha))
                    lvFacturas.Items.Add(item)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Each invoice number becomes both the value and the display text of a b.g pair. The result is
    ''' declared as Object but holds a List(Of Object), which callers pass straight to
    ''' SetComboBoxData.
    ''' </summary>
    Private Function PopulateFacturasComboBox(ByVal facturas As List(Of TableFDVFacturas)) As Object
        Dim l As New List(Of Object)
        l.AddRange(facturas?.Select(Function(f) New b.g(Of String, String)(f.Factura, f.Factura)))
        Return l
    End Function

    ''' <summary>
    ''' Builds the level combo items from lstConceptos and CondicionVTA in three groups. The first
    ''' group of eleven pairs is added when any counted concept matches the first code set; if none
    ''' does but CondicionVTA equals ci.gat or ci.gav, only the cy.chg pair is added. The second
    ''' group of five is added when a concept matches the second set. Three closing pairs are always
    ''' appended. For example, if no concept has an amount above zero and CondicionVTA matches
    ''' neither code, the list holds just the three closing entries.
    ''' </summary>
    Private Function PopulateComboBoxNiveles() As Object
        Dim l As New List(Of Object)

        Dim cboNiv1Codes() As String = {cy.cha, cy.cee, cy.chc, cy.cef, cy.cia, cy.chd, cy.cie, cy.icp, cy.cax, cy.chf, cy.chg, cy.icd}
        Dim cboNiv2Codes() As String = {cci.gag, cci.gai, cci.gak, cci.gam, cci.gao, cci.gaq}

        ' Concepts with a zero or negative Importe are ignored by both group checks below.
        Dim conceptos As List(Of TableFDVConceptos) = lstConceptos.FindAll(Function(e) e.Importe > 0)
        ' cxx.cce counts only when CondicionVTA equals nu.faw; every other code in this set counts
        ' on its own.
        If (conceptos.Exists(Function(f) (f.Concepto.Equals(cxx.hak) OrElse f.Concepto.Equals(cxx.hal) OrElse f.Concepto.Equals(cxx.ham) OrElse f.Concepto.Equals(cxx.han) OrElse f.Concepto.Equals(cxx.hao) OrElse (f.Concepto.Equals(cxx.cce) AndAlso CondicionVTA.Equals(nu.faw)) OrElse f.Concepto.Equals(cxx.fxn) OrElse f.Concepto.Equals(cxx.chf) OrElse (f.Concepto.Equals(cxx.fbf) OrElse f.Concepto.Equals(cxx.chg))))) Then
            l.Add(New b.g(Of String, String)(cy.cha, cy.cek))
            l.Add(New b.g(Of String, String)(cy.cee, cy.cel))
            l.Add(New b.g(Of String, String)(cy.chc, cy.cei))
            l.Add(New b.g(Of String, String)(cy.cef, cy.cem))
            l.Add(New b.g(Of String, String)(cy.cia, cy.chu))
            l.Add(New b.g(Of String, String)(cy.chd, cy.cen))
            l.Add(New b.g(Of String, String)(cy.cie, cy.ceo))
            l.Add(New b.g(Of String, String)(cy.icp, cy.cep))
            l.Add(New b.g(Of String, String)(cy.cax, cy.ceq))
            l.Add(New b.g(Of String, String)(cy.chf, cy.cer))
            l.Add(New b.g(Of String, String)(cy.chg, cy.cez))
        ElseIf (ci.gat.Equals(CondicionVTA) OrElse ci.gav.Equals(CondicionVTA)) Then
            l.Add(New b.g(Of String, String)(cy.chg, cy.cez))
        End If

        ' This check is independent of the first one, so both groups can appear together.
        If (conceptos.Exists(Function(f) (f.Concepto.Equals(cxx.fxo) OrElse f.Concepto.Equals(cxx.fxp) OrElse f.Concepto.Equals(cxx.fxq) OrElse f.Concepto.Equals(cxx.fxr) OrElse f.Concepto.Equals(cxx.fxs)))) Then
            l.Add(New b.g(Of String, String)(cci.gag, cci.gal))
            l.Add(New b.g(Of String, String)(cci.gai, cci.gam))
            l.Add(New b.g(Of String, String)(cci.gak, cci.gan))
            l.Add(New b.g(Of String, String)(cci.gam, cci.gao))
            l.Add(New b.g(Of String, String)(cci.gao, cci.gaj))
        End If

        ' These three pairs are added in every case, so the list this method returns is never
        ' empty.
        l.Add(New b.g(Of String, String)(cy.cef, cy.gpa))
        l.Add(New b.g(Of String, String)(cy.ceg, cy.gpb))
        l.Add(New b.g(Of String, String)(cy.ceh, cy.gpc))
        Return l
    End Function

    'Soluciona bug mostrar primer elemento de Desplegable con Datasource
    Private Sub SetComboBoxData(ByVal cbo As ComboBox, ByVal l As List(Of Object), Optional ByVal index As Integer = -1)
        ' BeginUpdate and EndUpdate stop repainting while the binding changes. DisplayMember and
        ' ValueMember are set before DataSource so the new binding uses those properties.
        cbo.BeginUpdate()
        cbo.DisplayMember = aaa.hop
        cbo.ValueMember = aaa.hoo
        cbo.Enabled = True
        ' An empty list binds Nothing, which removes any items left from an earlier binding
        ' instead of keeping stale entries.
        cbo.DataSource = If(l.Count > 0, l, Nothing)
        ' The default index of -1 leaves nothing selected, and callers pass 0 to select the first
        ' entry. With an empty list the index is forced to -1, so no out-of-range index is ever
        ' set.
        cbo.SelectedIndex = If(l.Count > 0, index, -1)
        cbo.EndUpdate()
    End Sub

    Private Function PopulateIncumplimientoComboBox(ByVal incumplimientos As List(Of INC)) As Object
        Dim l As New List(Of Object)
        ' The value is the code alone, and the display text is the code joined to the literal and
        ' the description.
        l.AddRange(incumplimientos.Select(Function(c) New b.g(Of String, String)(c.CINC, c.CINC + "MSG00135" + c.LINC)))
        Return l
    End Function

    ''' <summary>
    ''' CheckedChanged fires on both buttons when the choice flips. Because the pair's error sits on
    ''' the No button, either handler clears that one error once any answer is given.
    ''' </summary>
    Private Sub rbContratoVtaSi_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbContratoVtaSi.CheckedChanged
        TextboxValidator1.ErrorProvider.SetError(rbContratoVtaNo, Nothing)
    End Sub

    Private Sub rbContratoVtaNo_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbContratoVtaNo.CheckedChanged
        TextboxValidator1.ErrorProvider.SetError(rbContratoVtaNo, Nothing)
    End Sub

    ''' <summary>
    ''' A "yes" makes the resolution text box required and a "no" releases it. The Checked guard
    ''' lets only the newly selected button change the requirement, since the deselected button
    ''' raises the same event.
    ''' </summary>
    Private Sub rbConsultaClasSi_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbConsultaClasSi.CheckedChanged
        If rbConsultaClasSi.Checked Then
            TextboxValidator1.SetRequired(txtConsultaClasResolucion, True)
        End If
        TextboxValidator1.ErrorProvider.SetError(rbConsultaClasNo, Nothing)
    End Sub

    Private Sub rbConsultaClasNo_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbConsultaClasNo.CheckedChanged
        If rbConsultaClasNo.Checked Then
            TextboxValidator1.SetRequired(txtConsultaClasResolucion, False)
        End If
        TextboxValidator1.ErrorProvider.SetError(rbConsultaClasNo, Nothing)
    End Sub

    ''' <summary>
    ''' A "yes" requires both the number and the date. They go to different validators, so the "no"
    ''' handler has to release both.
    ''' </summary>
    Private Sub rbResolucionAduaneraSi_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbResolucionAduaneraSi.CheckedChanged
        If rbResolucionAduaneraSi.Checked Then
            TextboxValidator1.SetRequired(txtResolucionAduaneraNumero, True)
            RequiredValidator1.SetRequired(dtpResolucionAduaneraFecha, True)
        End If
        TextboxValidator1.ErrorProvider.SetError(rbResolucionAduaneraNo, Nothing)
    End Sub

    Private Sub rbResolucionAduaneraNo_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbResolucionAduaneraNo.CheckedChanged
        If rbResolucionAduaneraNo.Checked Then
            TextboxValidator1.SetRequired(txtResolucionAduaneraNumero, False)
            RequiredValidator1.SetRequired(dtpResolucionAduaneraFecha, False)
        End If
        TextboxValidator1.ErrorProvider.SetError(rbResolucionAduaneraNo, Nothing)
    End Sub

    ''' <summary>
    ''' Same pattern for the disposition text box: required only while "yes" is chosen.
    ''' </summary>
    Private Sub rbResolucionAduaneraEscSi_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbResolucionAduaneraEscSi.CheckedChanged
        If rbResolucionAduaneraEscSi.Checked Then
            TextboxValidator1.SetRequired(txtResolucionAduaneraDisp, True)
        End If
        TextboxValidator1.ErrorProvider.SetError(rbResolucionAduaneraEscNo, Nothing)
    End Sub

    Private Sub rbResolucionAduaneraEscNo_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbResolucionAduaneraEscNo.CheckedChanged
        If rbResolucionAduaneraEscNo.Checked Then
            TextboxValidator1.SetRequired(txtResolucionAduaneraDisp, False)
        End If
        TextboxValidator1.ErrorProvider.SetError(rbResolucionAduaneraEscNo, Nothing)
    End Sub

    ''' <summary>
    ''' Answering 8a with "yes" at once marks 8b and 8c as missing if they are still unanswered.
    ''' ValidateMandatoryElements does not check 8b or 8c itself.
    ''' </summary>
    Private Sub rb8aSi_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb8aSi.CheckedChanged
        If rb8aSi.Checked Then
            If rb8bSi.Checked = False AndAlso rb8bNo.Checked = False Then
                TextboxValidator1.ErrorProvider.SetError(rb8bNo, mh.cco)
            End If
            If rb8cSi.Checked = False AndAlso rb8cNo.Checked = False Then
                TextboxValidator1.ErrorProvider.SetError(rb8cNo, mh.cco)
            End If
        End If
        TextboxValidator1.ErrorProvider.SetError(rb8aNo, Nothing)
    End Sub

    ''' <summary>
    ''' Answering 8a with "no" removes the marks that the "yes" handler may have put on 8b and 8c.
    ''' </summary>
    Private Sub rb8aNo_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb8aNo.CheckedChanged
        If rb8aNo.Checked Then
            TextboxValidator1.ErrorProvider.SetError(rb8bNo, Nothing)
            TextboxValidator1.ErrorProvider.SetError(rb8cNo, Nothing)
        End If
        TextboxValidator1.ErrorProvider.SetError(rb8aNo, Nothing)
    End Sub

    ''' <summary>
    ''' Answering 8b either way clears the mark that rb8aSi may have set on rb8bNo.
    ''' </summary>
    Private Sub rb8bSi_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb8bSi.CheckedChanged
        TextboxValidator1.ErrorProvider.SetError(rb8bNo, Nothing)
    End Sub

    Private Sub rb8bNo_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb8bNo.CheckedChanged
        TextboxValidator1.ErrorProvider.SetError(rb8bNo, Nothing)
    End Sub

    ''' <summary>
    ''' The 8 explanation is required only while 8c is answered "yes".
    ''' </summary>
    Private Sub rb8cSi_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb8cSi.CheckedChanged
        If rb8cSi.Checked Then
            TextboxValidator1.SetRequired(txt8Explicaciones, True)
        End If
        TextboxValidator1.ErrorProvider.SetError(rb8cNo, Nothing)
    End Sub

    Private Sub rb8cNo_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb8cNo.CheckedChanged
        If rb8cNo.Checked Then
            TextboxValidator1.SetRequired(txt8Explicaciones, False)
        End If
        TextboxValidator1.ErrorProvider.SetError(rb8cNo, Nothing)
    End Sub

    ''' <summary>
    ''' txt9Explicaciones is shared by 9a and 9b and is required while either of them is "yes".
    ''' </summary>
    Private Sub rb9aSi_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb9aSi.CheckedChanged
        If rb9aSi.Checked Then
            TextboxValidator1.SetRequired(txt9Explicaciones, True)
        End If
        TextboxValidator1.ErrorProvider.SetError(rb9aNo, Nothing)
    End Sub

    ''' <summary>
    ''' The box is only released if 9b is not "yes". For example, with 9a and 9b both "yes",
    ''' switching 9a to "no" keeps the box required because rb9bSi is still checked.
    ''' </summary>
    Private Sub rb9aNo_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb9aNo.CheckedChanged
        If rb9aNo.Checked AndAlso rb9bSi.Checked = False Then
            TextboxValidator1.SetRequired(txt9Explicaciones, False)
        End If
        TextboxValidator1.ErrorProvider.SetError(rb9aNo, Nothing)
    End Sub

    ''' <summary>
    ''' Either "yes" makes the shared box required, whatever the other question says.
    ''' </summary>
    Private Sub rb9bSi_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb9bSi.CheckedChanged
        If rb9bSi.Checked Then
            TextboxValidator1.SetRequired(txt9Explicaciones, True)
        End If
        TextboxValidator1.ErrorProvider.SetError(rb9bNo, Nothing)
    End Sub

    ''' <summary>
    ''' Mirror of rb9aNo: the box is released only while 9a is not "yes".
    ''' </summary>
    Private Sub rb9bNo_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb9bNo.CheckedChanged
        If rb9bNo.Checked AndAlso rb9aSi.Checked = False Then
            TextboxValidator1.SetRequired(txt9Explicaciones, False)
        End If
        TextboxValidator1.ErrorProvider.SetError(rb9bNo, Nothing)
    End Sub

    ''' <summary>
    ''' Question 10 follows the same rules as 9: txt10Explicaciones is required while 10a or 10b is
    ''' "yes".
    ''' </summary>
    Private Sub rb10aSi_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb10aSi.CheckedChanged
        If rb10aSi.Checked Then
            TextboxValidator1.SetRequired(txt10Explicaciones, True)
        End If
        TextboxValidator1.ErrorProvider.SetError(rb10aNo, Nothing)
    End Sub

    ''' <summary>
    ''' The box is released only when 10b is not "yes" as well.
    ''' </summary>
    Private Sub rb10aNo_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb10aNo.CheckedChanged
        If rb10aNo.Checked AndAlso rb10bSi.Checked = False Then
            TextboxValidator1.SetRequired(txt10Explicaciones, False)
        End If
        TextboxValidator1.ErrorProvider.SetError(rb10aNo, Nothing)
    End Sub

    Private Sub rb10bSi_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb10bSi.CheckedChanged
        If rb10bSi.Checked Then
            TextboxValidator1.SetRequired(txt10Explicaciones, True)
        End If
        TextboxValidator1.ErrorProvider.SetError(rb10bNo, Nothing)
    End Sub

    ''' <summary>
    ''' The box is released only when 10a is not "yes" as well.
    ''' </summary>
    Private Sub rb10bNo_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb10bNo.CheckedChanged
        If rb10bNo.Checked AndAlso rb10aSi.Checked = False Then
            TextboxValidator1.SetRequired(txt10Explicaciones, False)
        End If
        TextboxValidator1.ErrorProvider.SetError(rb10bNo, Nothing)
    End Sub

    ''' <summary>
    ''' Checks nine yes/no pairs for an answer: every pair except 8b and 8c. A pair with no answer
    ''' gets mh.cco on its No button, and an answered pair has its mark cleared. Every check runs
    ''' without returning early, so the user sees all missing answers at once.
    ''' </summary>
    Private Function ValidateMandatoryElements() As Boolean
        Dim valid As Boolean = True
        If Not rbContratoVtaSi.Checked AndAlso Not rbContratoVtaNo.Checked Then
            TextboxValidator1.ErrorProvider.SetError(rbContratoVtaNo, mh.cco)
            valid = False
        Else
            TextboxValidator1.ErrorProvider.SetError(rbContratoVtaNo, Nothing)
        End If
        If Not rbConsultaClasSi.Checked AndAlso Not rbConsultaClasNo.Checked Then
            TextboxValidator1.ErrorProvider.SetError(rbConsultaClasNo, mh.cco)
            valid = False
        Else
            TextboxValidator1.ErrorProvider.SetError(rbConsultaClasNo, Nothing)
        End If
        If Not rbResolucionAduaneraSi.Checked AndAlso Not rbResolucionAduaneraNo.Checked Then
            TextboxValidator1.ErrorProvider.SetError(rbResolucionAduaneraNo, mh.cco)
            valid = False
        Else
            TextboxValidator1.ErrorProvider.SetError(rbResolucionAduaneraNo, Nothing)
        End If
        If Not rbResolucionAduaneraEscSi.Checked AndAlso Not rbResolucionAduaneraEscNo.Checked Then
            TextboxValidator1.ErrorProvider.SetError(rbResolucionAduaneraEscNo, mh.cco)
            valid = False
        Else
            TextboxValidator1.ErrorProvider.SetError(rbResolucionAduaneraEscNo, Nothing)
        End If
        If Not rb8aSi.Checked AndAlso Not rb8aNo.Checked Then
            TextboxValidator1.ErrorProvider.SetError(rb8aNo, mh.cco)
            valid = False
        Else
            TextboxValidator1.ErrorProvider.SetError(rb8aNo, Nothing)
        End If
        If Not rb9aSi.Checked AndAlso Not rb9aNo.Checked Then
            TextboxValidator1.ErrorProvider.SetError(rb9aNo, mh.cco)
            valid = False
        Else
            TextboxValidator1.ErrorProvider.SetError(rb9aNo, Nothing)
        End If
        If Not rb9bSi.Checked AndAlso Not rb9bNo.Checked Then
            TextboxValidator1.ErrorProvider.SetError(rb9bNo, mh.cco)
            valid = False
        Else
            TextboxValidator1.ErrorProvider.SetError(rb9bNo, Nothing)
        End If
        If Not rb10aSi.Checked AndAlso Not rb10aNo.Checked Then
            TextboxValidator1.ErrorProvider.SetError(rb10aNo, mh.cco)
            valid = False
        Else
            TextboxValidator1.ErrorProvider.SetError(rb10aNo, Nothing)
        End If
        If Not rb10bSi.Checked AndAlso Not rb10bNo.Checked Then
            TextboxValidator1.ErrorProvider.SetError(rb10bNo, mh.cco)
            valid = False
        Else
            TextboxValidator1.ErrorProvider.SetError(rb10bNo, Nothing)
        End If
        Return valid
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Stores the edits on the sheet on screen into its slot before validating, so the list
            ' that is sent holds them. When no sheets were loaded, the data is built again at send
            ' time instead.
            If lstFDVResponse.Count > 0 Then lstFDVResponse(CurrentFDV) = RetrieveValueSheetData(jsonResponseFDV.fdc)
            ' And, not AndAlso, is used, so every validator runs and marks its own errors even
            ' after an earlier one has failed. The save also requires ValidationManager1 to report
            ' no invalid controls.
            If ValidationManager1.InvalidCount = 0 And ValidateMandatoryElements() And GetBienesValidator() And GetConceptosValidator() And GetFacturasValidator() Then
                ' Declining the confirmation returns before anything is sent and leaves the form
                ' as it is.
                If (ShowMessageQuestion(MessageCodes.c22) = MsgBoxResult.No) Then Return
                Me.Cursor = Cursors.WaitCursor
                Dim service As New ValueSheetService
                ' A form with no loaded sheet list sends the single sheet built from the controls.
                ' Otherwise the whole list is sent, including sheets other than the one on screen.
                If lstFDVResponse.Count = 0 Then
                    service.RegistrarDatosDespachoHojaValor(RetrieveValueSheetData(jsonResponseFDV.fdc))
                Else
                    service.RegistrarDatosDespachoHojaValor(lstFDVResponse)
                End If
                ' The form reset and the hiding of the navigation buttons only happen after the
                ' service call returns. If it throws, control jumps to the handlers below and the
                ' entered data stays.
                Me.Cursor = Cursors.Default
                ClearApplication()
                txtIDDT.Clear()
                btnNext.Visible = False
                btnLast.Visible = False
                lblHoja.Visible = False
                btnNueva.Visible = False
                btnCargaRapidaVendedor.Visible = False
                ShowMessageInfo(MessageCodes.c12)
            End If
        Catch ex As WelbeToException
            ' The cursor is reset on every failure path, and the form is activated so the message
            ' appears over it. A WelbeToException shows its message as information. Any other
            ' exception is shown as a critical error.
            Me.Cursor = Cursors.Default
            Activate()
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Activate()
            ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub dtpContratoVtaFecha_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpContratoVtaFecha.ValueChanged
        ' Switching to ck.fet matters because RetrieveValueSheetData sends this date only while
        ' the picker's format differs from ch.fds.
        dtpContratoVtaFecha.CustomFormat = ck.fet
        TextboxValidator1.ErrorProvider.SetError(dtpContratoVtaFecha, Nothing)
    End Sub

    Private Sub dtpResolucionAduaneraFecha_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpResolucionAduaneraFecha.ValueChanged
        ' Same format switch as the contract date: it decides whether ResolFecha7 is sent or left
        ' as Nothing.
        dtpResolucionAduaneraFecha.CustomFormat = ck.fet
        TextboxValidator1.ErrorProvider.SetError(dtpResolucionAduaneraFecha, Nothing)
    End Sub

    Private Sub dtpFacturasFecha_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFacturasFecha.ValueChanged
        ' Here the format only affects display, and the error from a failed insert check is
        ' cleared.
        dtpFacturasFecha.CustomFormat = ck.fet
        TextboxValidator1.ErrorProvider.SetError(dtpFacturasFecha, Nothing)
    End Sub

    ''' <summary>
    ''' Moves one invoice from the edit controls into lvFacturas. An invoice, a valid date (checked
    ''' with mh.cck) and a discount indicator are all required. A number already listed is rejected
    ''' with i20. Afterwards the invoice is removed from lstFacturas and the combo is rebound at
    ''' index 0; if no invoices remain, it is bound to Nothing with nothing selected.
    ''' </summary>
    Private Sub btnFacturasInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFacturasInsertar.Click
        Dim lv As ListView = lvFacturas
        If cboFacturas.ValidateCombobox(RequiredValidator1, True) AndAlso dtpFacturasFecha.ValidateDatePicker(TextboxValidator1, mh.cck) AndAlso cboFacturasIndDescuento.ValidateCombobox(RequiredValidator1, True) Then
            ' A non-Nothing result means this invoice number is already a row, which is the
            ' duplicate case.
            Dim item As System.Windows.Forms.ListViewItem = lv.SearchByKey(cboFacturas.SelectedValue)
            If Not IsNothing(item) Then
                ShowMessageError(MessageCodes.i20)
                Return
            Else
                ' Clears any error left on the list by another check now that a new row is being
                ' added.
                RequiredValidator1.ErrorProvider.SetError(lvFacturas, Nothing)
                If Not IsNothing(item) Then lv.Items.Remove(item)
            End If

            item = New System.Windows.Forms.ListViewItem(cboFacturas.SelectedValue.ToString)
            item.SubItems.Add(dtpFacturasFecha.Value.DateToString(ck.fet))
            ' The discount column takes the selected item of the indicator combo as its text, and
            ' the double-click handler later matches it by prefix.
            item.SubItems.Add(cboFacturasIndDescuento.SelectedItem)
            lv.Items.Add(item)

            ' Focus at last item
            lv.Items(lv.Items.Count() - 1).EnsureVisible()

            'Actualiza Facturas
            lstFacturas.RemoveAll(Function(ex As TableFDVFacturas) ex.Factura = Me.cboFacturas.SelectedValue.ToString)

            SetComboBoxData(cboFacturas, PopulateFacturasComboBox(lstFacturas), 0)
        End If
    End Sub

    ''' <summary>
    ''' Moves a row back into the combo's source. With nothing selected, the first row is taken.
    ''' Only the number and txtIDDT's text go back into lstFacturas, so the row's date and discount
    ''' are dropped. The combo is rebuilt before the row is removed, while SelectedIndices(0) still
    ''' points at it.
    ''' </summary>
    Private Sub btnFacturasBorrar_Click(sender As Object, e As EventArgs) Handles btnFacturasBorrar.Click
        If lvFacturas.Items.Count <> 0 Then
            If lvFacturas.SelectedIndices.Count = 0 Then lvFacturas.Items(0).Selected = True
            Dim item As System.Windows.Forms.ListViewItem = lvFacturas.Items(lvFacturas.SelectedIndices(0))
            lstFacturas.Add(New TableFDVFacturas With {.Factura = item.Text, .Iddtext = txtIDDT.Text})
            SetComboBoxData(cboFacturas, PopulateFacturasComboBox(lstFacturas), 0)
            lvFacturas.Items.RemoveAt(lvFacturas.SelectedIndices(0))
        End If
    End Sub

    ''' <summary>
    ''' Puts a row back into the edit controls for changing. The invoice returns to lstFacturas, and
    ''' the combo is rebound with no selection and then set by exact text. Date and discount are
    ''' restored from the row's columns. The row is removed so that inserting again does not trip
    ''' the duplicate check.
    ''' </summary>
    Private Sub lvFacturas_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFacturas.DoubleClick
        If lvFacturas.SelectedItems.Count > 0 Then
            Dim item As System.Windows.Forms.ListViewItem = lvFacturas.SelectedItems(0)
            lstFacturas.Add(New TableFDVFacturas With {.Factura = item.SubItems(0).Text, .Iddtext = txtIDDT.Text})
            SetComboBoxData(cboFacturas, PopulateFacturasComboBox(lstFacturas))
            cboFacturas.SelectedIndex = cboFacturas.FindStringExact(item.SubItems(0).Text)
            ' The date text, written in the ck.fet format, is converted with CType, which parses
            ' it under the current culture; text it cannot parse raises InvalidCastException.
            dtpFacturasFecha.Value = CType(item.SubItems(1).Text, Date)
            ' FindString matches by prefix, so the displayed discount text only has to begin the
            ' indicator item's text.
            cboFacturasIndDescuento.SelectedIndex = cboFacturasIndDescuento.FindString(item.SubItems(2).Text)
            lvFacturas.Items.RemoveAt(lvFacturas.SelectedIndices(0))
        End If
    End Sub

    ''' <summary>
    ''' Builds the model sent for one sheet. Each yes/no pair becomes ci.hac when "Si" is checked
    ''' and ci.gaa otherwise, so an unanswered pair is sent the same as "No". Text fields are
    ''' trimmed. Conceptos and facturas come from ValueSheetConceptos and ValueSheetFacturas, the
    ''' caller supplies the status, and HojaNumero is CurrentFDV.
    ''' </summary>
    Private Function RetrieveValueSheetData(ByVal estado As String) As jsonFDVConsultar
        Dim pValueModel As New jsonFDVConsultar With {
            .ImpoNivel1 = cboNivelImpo.SelectedItem,
            .VendNivel2 = cboNivelVendedor.SelectedItem,
            .Vendedor2 = txtVendedor.Text.Trim,
            .VendDomicilio2 = txtDomicilioVendedor.Text.Trim,
            .ContratoVenta4 = txtContratoVtaNumero.Text.Trim,
            .ContLugar4 = txtContratoVtaRealizacion.Text.Trim,
            .ContPrecioRevis4 = If(rbContratoVtaSi.Checked, ci.hac, ci.gaa),
            .CondVenta5 = cboCondicionVta.SelectedValue,
            .ConsClasif6 = If(rbConsultaClasSi.Checked, ci.hac, ci.gaa),
            .ConsClasResol6 = txtConsultaClasResolucion.Text.Trim,
            .ResolAduanera7 = If(rbResolucionAduaneraSi.Checked, ci.hac, ci.gaa),
            .ResolNumero7 = txtResolucionAduaneraNumero.Text.Trim,
            .ResolEmbarqEsc7 = If(rbResolucionAduaneraEscSi.Checked, ci.hac, ci.gaa),
            .ResolDisposic7 = txtResolucionAduaneraDisp.Text.Trim,
            .CompVendVinc8a = If(rb8aSi.Checked, ci.hac, ci.gaa),
            .VinculInfluye8b = If(rb8bSi.Checked, ci.hac, ci.gaa),
            .ValorTransic8c = If(rb8cSi.Checked, ci.hac, ci.gaa),
            .Explicaciones8d = txt8Explicaciones.Text.Trim,
            .RestricCesion9a = If(rb9aSi.Checked, ci.hac, ci.gaa),
            .DependePrecio9b = If(rb9bSi.Checked, ci.hac, ci.gaa),
            .NaturalezaRestric9c = txt9Explicaciones.Text.Trim,
            .Canones10a = If(rb10aSi.Checked, ci.hac, ci.gaa),
            .VentaCondic10b = If(rb10bSi.Checked, ci.hac, ci.gaa),
            .Condiciones10c = txt10Explicaciones.Text.Trim,
            .MarcasModelos11 = txt11Explicaciones.Text.Trim,
            .LugarImport19 = txtLugarImportacion.Text.Trim,
            .conceptos = ValueSheetConceptos(),
            .facturas = ValueSheetFacturas(),
            .NombreImportador1 = lblImpoName.Text.Trim,
            .ImportadorDomicilio = lblDomicilioImpoInfo.Text.Trim,
            .Estado = estado,
            .Iddtext = txtIDDT.Text,
            .IdentPuesto = GetKitID.GetKITID(),
            .NroCliente = b.Client.NroCliente,
            .CUITDespachante = EP,
            .FechaOficializacion = ER,
            .CUITImpoExpo = EQ,
            .HojaNumero = CurrentFDV
        }
        ' A picker whose format is still ch.fds sends no contract date. Only a picker whose value
        ' has changed, and so switched to ck.fet, sends one.
        If dtpContratoVtaFecha.CustomFormat = ch.fds Then
            pValueModel.ContFecha4 = Nothing
        Else
            pValueModel.ContFecha4 = dtpContratoVtaFecha.Value
        End If
        ' The same rule decides whether the resolution date is sent.
        If dtpResolucionAduaneraFecha.CustomFormat = ch.fds Then
            pValueModel.ResolFecha7 = Nothing
        Else
            pValueModel.ResolFecha7 = dtpResolucionAduaneraFecha.Value
        End If
        Return pValueModel
    End Function
End Class
