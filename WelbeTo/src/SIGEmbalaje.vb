' Runs a form for linking customs declarations to SENASA sworn statements and managing those
' links. One tab builds a local list of declarations: an id is looked up through the service,
' cached in a field, paired with a DDJJ number and added as a row. The save button then stores
' each row and can send the saved ids to AFIP after a login dialog. The query tab loads every
' linkable declaration for the CUIT filter into a filterable list. Checked rows there can be sent
' to AFIP, deleted or downloaded, each allowed only for certain values of the state column.
Imports System.Text
Imports DraftReader

Public Class SIGEmbalaje
    ''' <summary>
    ''' Holds one column sorter per list view, created in the constructor after the controls exist,
    ''' and kept for the life of the form.
    ''' </summary>
    Private ReadOnly sorters As List(Of ListViewColumnSorter) = New List(Of ListViewColumnSorter)
    ''' <summary>
    ''' Snapshot of every row last loaded into lvSenasaVincular; the text filter rebuilds the
    ''' visible list from this snapshot rather than from the service.
    ''' </summary>
    Private Property lvItemsSaved As List(Of ListViewItem) = New List(Of ListViewItem)
    ''' <summary>
    ''' Declaration data fetched for the id now in txtIDDT; it is set by the Validated handler,
    ''' required by the insert button, and reset to Nothing after an insert or error so the next id
    ''' forces a new lookup.
    ''' </summary>
    Private Property itemWithDeclarationData As jsonSenasaConsulta


    ''' <summary>
    ''' CUIT used for every service query on this form.
    ''' </summary>
    Private cuitFiltro As String
    ''' <summary>
    ''' Customs office preselected in the combo when the form loads.
    ''' </summary>
    Private aduFiltro As String
    Public Sub New(pCuit As String, pAduana As String)
        InitializeComponent()
        ' InitializeComponent must run first, since the sorters are built on the list view
        ' controls it creates.
        sorters.Add(New ListViewColumnSorter(lvSenasaVincular))
        sorters.Add(New ListViewColumnSorter(lvDeclarationToVincular))
        cuitFiltro = pCuit
        aduFiltro = pAduana
    End Sub

    ''' <summary>
    ''' Stores each pending row's declaration, then can send the stored ids to AFIP; each step waits
    ''' on a confirmation and stops early on No.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' With no pending rows the click does nothing.
            If lvDeclarationToVincular.Items.Count > 0 Then
                If ShowMessageQuestion(MessageResources.ContinueOnlyIfCurrentCUITHasVinculacion) = MsgBoxResult.No Then
                    Return
                End If
                Me.Cursor = Cursors.WaitCursor
                Dim lSigEmbalajeService = New SIGEmbalajeService
                Dim lItemsSavedIdDt As List(Of String) = New List(Of String)
                ' Loops over a copied list because each row is removed from the live collection
                ' inside the loop; if a save throws, the rows already saved are gone from the list
                ' and the rest stay.
                For Each Item As ListViewItem In lvDeclarationToVincular.Items.Cast(Of ListViewItem).ToList()
                    ' The Tag holds the full declaration object put there by the insert button,
                    ' with its DDJJ number already set.
                    lSigEmbalajeService.GuardaVinculacionDeDeclaracion(CType(Item.Tag, jsonSenasaConsulta))
                    lvDeclarationToVincular.Items.Remove(Item)
                    ' Column 0 is the declaration id, collected for the AFIP message that follows.
                    lItemsSavedIdDt.Add(Item.SubItems(0).Text)
                Next
                Me.Cursor = Cursors.Default
                ' By now the loop has removed every row; the Clear leaves the list empty even so.
                lvDeclarationToVincular.Items.Clear()
                ShowMessageInfo(MessageResources.DataSaved)
                If ShowMessageQuestion(MessageResources.ContinueOnlySendAfipMessage) = MsgBoxResult.No Then
                    Return
                End If
                Me.Cursor = Cursors.WaitCursor
                ' Any active session ids are passed to the login dialog, which can then offer them
                ' instead of a new login.
                Dim lSessionsActivesForKitId() As String = lSigEmbalajeService.GetSessionActivesForKitID
                Me.Cursor = Cursors.Default
                Dim lVentanaFrmLogin = New AFIPLogin
                lVentanaFrmLogin.ShowDialog(lSessionsActivesForKitId, False)

                ' A user name is always required; a token is required only when there were no
                ' active sessions. The data is already saved at this point, so leaving here only
                ' skips the AFIP send.
                If String.IsNullOrEmpty(lVentanaFrmLogin.User) OrElse (lSessionsActivesForKitId.Length = 0 AndAlso String.IsNullOrEmpty(lVentanaFrmLogin.Token)) Then
                    ShowMessageInfo(MessageResources.NotLoggedIntoAFIPVinculationPending)
                    Return
                End If

                ' For example ids A1 and B2 become one string joined by the semicolon constant,
                ' which the service receives in a single call.
                Dim lItemsVincularAEnviar As String = String.Join(ConstantResource.Semicolumn, lItemsSavedIdDt)
                Me.Cursor = Cursors.WaitCursor
                lSigEmbalajeService.EnviarAFIPVinculacion(lVentanaFrmLogin.User, lVentanaFrmLogin.Clave, lVentanaFrmLogin.Token, lItemsVincularAEnviar)
                Me.Cursor = Cursors.Default
                ShowMessageInfo(MessageResources.VinculationsSuccessfully)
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
    ''' Reloads the query list only when the query tab is the selected one, so the other handlers
    ''' that call this directly refresh nothing while another tab is showing.
    ''' </summary>
    Private Sub TabControl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl.SelectedIndexChanged
        Try
            If TabControl.SelectedTab.Equals(tpConsultarSIG) Then
                Me.Cursor = Cursors.WaitCursor
                ' Asks the service for every declaration linkable for the form's CUIT.
                Dim lListadoTodasLasDeclaraciones = New SIGEmbalajeService().ConsultarTodasLasDeclaracionesAVincular(cuitFiltro)
                Me.Cursor = Cursors.Default
                Llenalv(lListadoTodasLasDeclaraciones)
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
    ''' Fills lvSenasaVincular through the fast populate helper and keeps the rows it returns as the
    ''' snapshot used by the text filter.
    ''' </summary>
    Private Async Sub LLenalv(Item As List(Of jsonSenasaConsultarTodas))

        ' The lambda turns one record into a row of seven columns: id, official date, importer
        ' CUIT, importer name, DDJJ number, state and state date; columns 5 and 6 are the ones the
        ' state checks and the filter read.
        lvItemsSaved = Await ListViewFastPpPopulate.PopulateListView(lvSenasaVincular, Function(e As jsonSenasaConsultarTodas)
                                                                                           Dim lListviewItem As ListViewItem = New ListViewItem
                                                                                           If e IsNot Nothing Then
                                                                                               ' The null-conditional calls let a missing field
                                                                                               ' become an empty cell instead of throwing.
                                                                                               lListviewItem = New ListViewItem(e.Iddtext?.ToString)
                                                                                               lListviewItem.SubItems.Add(e.FechaOficializacion.ToString.DateToString(ScreenResources.DateFormat))
                                                                                               lListviewItem.SubItems.Add(e.CUITImportador?.ToString)
                                                                                               lListviewItem.SubItems.Add(e.RazonSocialImportador?.ToString)
                                                                                               lListviewItem.SubItems.Add(e.DDJJSENASA?.ToString)
                                                                                               lListviewItem.SubItems.Add(e.Estado?.ToString)
                                                                                               ' A record with no state date gets an empty cell
                                                                                               ' rather than a formatted date.
                                                                                               lListviewItem.SubItems.Add(If(Not e.FechaEstado.HasValue, "", e.FechaEstado.ToString.DateToString(ScreenResources.DateTimeFormat)))
                                                                                               ' The Tag holds the result text shown later by the
                                                                                               ' double-click viewer.
                                                                                               lListviewItem.Tag = e.Resultado?.ToString
                                                                                               lListviewItem.UseItemStyleForSubItems = False
                                                                                               Return lListviewItem
                                                                                           End If

                                                                                           ' A null record produces no row.
                                                                                           Return Nothing
                                                                                       End Function, Item.OrderByDescending(Function(lDeclaracion) lDeclaracion.FechaEstado).ToList)

    End Sub

    ''' <summary>
    ''' Opens the result viewer for the first selected row, only when its state column holds
    ''' Approved or RecIniciada.
    ''' </summary>
    Private Sub lvSenasaVincular_DoubleClick(sender As Object, e As EventArgs) Handles lvSenasaVincular.DoubleClick
        If lvSenasaVincular.SelectedItems.Count <= 0 Then
            Return
        End If

        ' Column 5 is the state column; any state other than Approved or RecIniciada ends here.
        If Not ConstantResource.SenasaState.Approved.Equals(CType(lvSenasaVincular.SelectedItems(0), ListViewItem).SubItems(5).Text) Then
            If Not ConstantResource.SenasaState.RecIniciada.Equals(CType(lvSenasaVincular.SelectedItems(0), ListViewItem).SubItems(5).Text) Then
                Return
            End If
        End If

        Dim f As ShowCODErrors = New ShowCODErrors()
        Dim pOrigen As String = MessageResources.OriginSenasaDeclarationAnswer
        ' The origin label depends on the state: RecIniciada shows the scheduling origin, Approved
        ' the declaration-answer origin.
        If ConstantResource.SenasaState.RecIniciada.Equals(CType(lvSenasaVincular.SelectedItems(0), ListViewItem).SubItems(5).Text) Then
            pOrigen = MessageResources.OriginSenasaScheduling
        End If
        ' Passes the row's id and the result text kept in its Tag.
        f.ShowDialog(CType(lvSenasaVincular.SelectedItems(0), ListViewItem).SubItems(0).Text, CStr(lvSenasaVincular.SelectedItems(0).Tag), pOrigen)
    End Sub

    ''' <summary>
    ''' Sends the links for checked rows to AFIP; every checked row must be Pending or Approved,
    ''' otherwise nothing is sent.
    ''' </summary>
    Private Sub btnSendAfip_Click(sender As Object, e As EventArgs) Handles btnSendAfip.Click
        Try
            Dim cods As List(Of ListViewItem) = lvSenasaVincular.Items.Cast(Of ListViewItem).ToList()
            Dim lSelectedItems As List(Of ListViewItem) = cods.FindAll(Function(and_codChecked) and_codChecked.Checked)
            ' Collects checked rows in any other state; one such row rejects the whole request.
            Dim lAnyItemWrongState As List(Of ListViewItem) = lSelectedItems.FindAll(Function(and_codSiDescargada) Not ConstantResource.SenasaState.Pending.Equals(and_codSiDescargada.SubItems(5).Text) AndAlso Not ConstantResource.SenasaState.Approved.Equals(and_codSiDescargada.SubItems(5).Text))
            If lAnyItemWrongState.Count > 0 Then
                ShowMessageError(MessageResources.ItemsWithRecIniciadaCanNotDownload)
                Return
            End If

            lSelectedItems = lSelectedItems.FindAll(Function(and_codSiDescargada) ConstantResource.SenasaState.Pending.Equals(and_codSiDescargada.SubItems(5).Text) OrElse ConstantResource.SenasaState.Approved.Equals(and_codSiDescargada.SubItems(5).Text))
            ' Any checked row in another state was already rejected above, so an empty list here
            ' means nothing was checked.
            If lSelectedItems.Count = 0 Then
                ShowMessageError(MessageResources.SelectOneItemToLink)
                Return
            End If

            If ShowMessageQuestion(MessageResources.ContinueOnlyDownloadDDJJSenasa) = MsgBoxResult.No Then
                Return
            End If
            Dim lSigService As SIGEmbalajeService = New SIGEmbalajeService()

            Me.Cursor = Cursors.WaitCursor
            Dim lSessionsActivesForKitId() As String = lSigService.GetSessionActivesForKitID
            Me.Cursor = Cursors.Default
            Dim lVentanaFrmLogin = New AFIPLogin
            lVentanaFrmLogin.ShowDialog(lSessionsActivesForKitId, False)

            ' Same login rule as in the save button: a user name always, and a token only when no
            ' session is active.
            If String.IsNullOrEmpty(lVentanaFrmLogin.User) OrElse (lSessionsActivesForKitId.Length = 0 AndAlso String.IsNullOrEmpty(lVentanaFrmLogin.Token)) Then
                ShowMessageInfo(MessageResources.NotLoggedIntoAFIP)
                Return
            End If

            ' Row text is the id in column 0; the ids are joined by the semicolon constant and
            ' sent in one call.
            Dim lItemsVincularAEnviar As String = String.Join(ConstantResource.Semicolumn, lSelectedItems.Select(Function(inItem) inItem.Text).ToList)
            Me.Cursor = Cursors.WaitCursor
            lSigService.EnviarAFIPVinculacion(lVentanaFrmLogin.User, lVentanaFrmLogin.Clave, lVentanaFrmLogin.Token, lItemsVincularAEnviar)
            ' Reloads the list so the new states show; this works only while the query tab is
            ' selected.
            TabControl_SelectedIndexChanged(Nothing, EventArgs.Empty)
            Me.Cursor = Cursors.Default
            ShowMessageInfo(MessageResources.VinculationsSuccessfully)

        Catch ex As WelbeToException
            Me.Cursor = Cursors.Default
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the link for checked rows; only rows in the Pending state may be deleted, and one
    ''' row in any other state blocks the request.
    ''' </summary>
    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        Try
            Dim cods As List(Of ListViewItem) = lvSenasaVincular.Items.Cast(Of ListViewItem).ToList()
            Dim lSelectedItems As List(Of ListViewItem) = cods.FindAll(Function(and_codChecked) and_codChecked.Checked)
            Dim lAnyItemWrongState As List(Of ListViewItem) = lSelectedItems.FindAll(Function(and_codSiDescargada) Not ConstantResource.SenasaState.Pending.Equals(and_codSiDescargada.SubItems(5).Text))
            If lAnyItemWrongState.Count > 0 Then
                ShowMessageError(MessageResources.ItemsWithRecIniciadaCanNotDelete)
                Return
            End If

            ' After the state check, an empty list means nothing was checked.
            lSelectedItems = lSelectedItems.FindAll(Function(and_codSiDescargada) ConstantResource.SenasaState.Pending.Equals(and_codSiDescargada.SubItems(5).Text))
            If lSelectedItems.Count = 0 Then
                ShowMessageError(MessageResources.SelectOneItemToDelete)
                Return
            End If

            If ShowMessageQuestion(MessageResources.ContinueOnlyDeleteVinculation) = MsgBoxResult.No Then
                Return
            End If
            ' The ids go to the service as one semicolon-joined string, as in the AFIP sends.
            Dim lItemsBorrarVinculacion = String.Join(ConstantResource.Semicolumn, lSelectedItems.Select(Function(Aditem) Aditem.Text).ToList)
            Me.Cursor = Cursors.WaitCursor
            Dim lService = New SIGEmbalajeService
            lService.BorrarVinculacion(lItemsBorrarVinculacion)
            Me.Cursor = Cursors.Default
            ' Reloads the query list so the deleted links disappear.
            TabControl_SelectedIndexChanged(Nothing, EventArgs.Empty)
            ShowMessageInfo(MessageResources.DataDeleted)
        Catch ex As WelbeToException
            Me.Cursor = Cursors.Default
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ShowMessageError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows a help dialog describing the states, built by the function below.
    ''' </summary>
    Private Sub btnShowStatus_Click(sender As Object, e As EventArgs) Handles btnShowStatus.Click
        Dim lFrmStates As ShowInfo = New ShowInfo
        lFrmStates.ShowDialog(MessageResources.StatesHelp, ArmarTextAyudaEstados)
    End Sub

    ''' <summary>
    ''' Joins the help heading and the Pending, RecIniciada and Approved explanations, one per line,
    ''' in that order.
    ''' </summary>
    Private Function ArmarTextAyudaEstados() As String
        Dim lBuilderTexto As New StringBuilder
        lBuilderTexto.AppendLine(ConstantResource.StatesHelpText)
        lBuilderTexto.AppendLine(MessageResources.StatesHelpPendientesText)
        lBuilderTexto.AppendLine(MessageResources.StatesHelpRecIniciadaText)
        lBuilderTexto.AppendLine(MessageResources.StatesHelpApprovedText)
        Return lBuilderTexto.ToString
    End Function

    ''' <summary>
    ''' Opens the declaration search for the chosen customs office and CUIT, then runs each picked
    ''' declaration not already listed through the same lookup as typing an id.
    ''' </summary>
    Private Sub btnIDDT_Click(sender As Object, e As EventArgs) Handles btnIDDT.Click
        Try
            ' The search opens only when a customs office is selected; the validator flags the
            ' combo otherwise.
            If ControlExtensions.ValidateCombobox(cboAduana, RequiredValidator1, True) Then

                Dim lformBusqueda = New ConsDeclarations
                lformBusqueda.ShowDialog(CStr(cboAduana.SelectedValue), cuitFiltro, "", False)

                If lformBusqueda.Declaration.Count > 0 Then
                    For Each lmanifiesto As jsonDeclarationsResponse In lformBusqueda.Declaration
                        ' Declarations already in the pending list are skipped.
                        If Not IsNothing(lvDeclarationToVincular.SearchByKey(lmanifiesto.Declaracion)) Then
                            Continue For
                        End If
                        txtIDDT.Text = lmanifiesto.Declaracion
                        ' Clearing the cache forces the Validated handler to query the service for
                        ' this id.
                        itemWithDeclarationData = Nothing
                        ' Only the lookup runs here, with no row inserted; when several are
                        ' picked, the text box and cache end up with the last one not skipped.
                        btnIDDT_Validated(Nothing, EventArgs.Empty)
                    Next
                End If
            End If
        Catch ex As Exception
            ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the declaration typed in txtIDDT and caches it for the insert button; a cached
    ''' entry for the same id skips a second query.
    ''' </summary>
    Private Sub btnIDDT_Validated(sender As Object, e As EventArgs) Handles txtIDDT.Validated
        Try
            ' A cached lookup for a different id than the one in the box no longer applies.
            If Not IsNothing(itemWithDeclarationData) AndAlso Not String.Equals(itemWithDeclarationData.Iddtext, txtIDDT.Text) Then
                itemWithDeclarationData = Nothing
            End If
            ' Stops when the text box fails validation, or when data for this id is already
            ' cached.
            If Not ControlExtensions.ValidateTextbox(txtIDDT, TextboxValidator1) OrElse Not IsNothing(itemWithDeclarationData) Then
                Return
            End If

            ' An id already in the pending list is refused and the box cleared.
            If Not IsNothing(lvDeclarationToVincular.SearchByKey(txtIDDT.Text)) Then
                txtIDDT.Clear()
                ShowMessageInfo(MessageResources.DelaredItemsYetInserted)
                Return
            End If

            Me.Cursor = Cursors.WaitCursor
            Dim lService As SIGEmbalajeService = New SIGEmbalajeService
            itemWithDeclarationData = lService.ConsultarDeclaracionAVincular(cuitFiltro, txtIDDT.Text)
            Me.Cursor = Cursors.Default
            ' The box is set to the id the service returned, so it matches the cached data that
            ' the cache check compares against.
            txtIDDT.Text = itemWithDeclarationData.Iddtext
        Catch ex As WelbeToException
            ' On any failure the cache and the box are cleared, so a failed id cannot be inserted.
            itemWithDeclarationData = Nothing
            txtIDDT.Clear()
            Me.Cursor = Cursors.Default
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            itemWithDeclarationData = Nothing
            txtIDDT.Clear()
            Me.Cursor = Cursors.Default
            ShowCriticalError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Adds a row pairing the cached declaration with the DDJJ number typed; it needs both boxes
    ''' valid and a cached lookup, else the click does nothing.
    ''' </summary>
    Private Sub btnSIGInsertar_Click(sender As Object, e As EventArgs) Handles btnSIGInsertar.Click
        Try

            If ControlExtensions.ValidateTextbox(txtIDDT, TextboxValidator1) AndAlso
                ControlExtensions.ValidateTextbox(txtDDJJSenasa, TextboxValidator1) AndAlso
                 Not IsNothing(itemWithDeclarationData) Then

                ' Searched again because a row may have been added since the lookup.
                Dim lExistsIDDT = lvDeclarationToVincular.SearchByKey(txtIDDT.Text)
                'validar que no este insertada la misma declaracion.
                If Not IsNothing(lExistsIDDT) Then
                    txtIDDT.Clear()
                    ShowMessageInfo(MessageResources.DelaredItemsYetInserted)
                    Return
                End If

                ' The DDJJ number is written into the cached object, which becomes the row's Tag
                ' and is what the save button stores.
                itemWithDeclarationData.DDJJSENASA = txtDDJJSenasa.Text
                ' Column 0 is the id, the key used by the duplicate searches; the other columns
                ' are DDJJ, CUIT, name, official date, manifest and guide.
                lExistsIDDT = New ListViewItem(itemWithDeclarationData.Iddtext)
                lExistsIDDT.SubItems.Add(txtDDJJSenasa.Text)
                lExistsIDDT.SubItems.Add(itemWithDeclarationData?.CUITImportador)
                lExistsIDDT.SubItems.Add(itemWithDeclarationData?.RazonSocialImportador)
                lExistsIDDT.SubItems.Add(itemWithDeclarationData?.FechaOficializacion.DateToString(ScreenResources.DateFormat))
                lExistsIDDT.SubItems.Add(itemWithDeclarationData?.Manifiesto)
                ' The guide column joins the port or airline title and the guide number through a
                ' format resource.
                lExistsIDDT.SubItems.Add(String.Format(MessageResources.TipoGuiaConnTipoNroGUIA, itemWithDeclarationData?.TituloPuertoCompAerea, itemWithDeclarationData?.TituloNroGuia))
                lExistsIDDT.Tag = itemWithDeclarationData
                lvDeclarationToVincular.Items.Add(lExistsIDDT)
                txtIDDT.Clear()
                txtDDJJSenasa.Clear()
                ' Dropping the cache after the insert means the next row needs a new lookup.
                itemWithDeclarationData = Nothing
            End If
        Catch ex As WelbeToException
            txtIDDT.Clear()
            txtDDJJSenasa.Clear()
            itemWithDeclarationData = Nothing
            Me.Cursor = Cursors.Default
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            txtIDDT.Clear()
            txtDDJJSenasa.Clear()
            itemWithDeclarationData = Nothing
            Me.Cursor = Cursors.Default
            ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the first selected pending row, or the first row when none is selected; an empty
    ''' list is left alone.
    ''' </summary>
    Private Sub btnDeleteDeclaration_Click(sender As Object, e As EventArgs) Handles btnDeleteDeclaration.Click
        If lvDeclarationToVincular.Items.Count <= 0 Then Return
        If lvDeclarationToVincular.SelectedItems.Count = 0 Then
            lvDeclarationToVincular.Items(0).Selected = True
        End If
        lvDeclarationToVincular.Items.Remove(lvDeclarationToVincular.SelectedItems(0))
    End Sub

    ''' <summary>
    ''' Reloads the query list, only while the query tab is selected.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        TabControl_SelectedIndexChanged(Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Rebuilds the visible list from the saved snapshot: an empty filter restores all rows,
    ''' otherwise rows whose id or any of the six other columns contains the filter text.
    ''' </summary>
    Private Sub txtFilter_TextChanged(sender As Object, e As EventArgs) Handles txtFilter.TextChanged
        Try
            lvSenasaVincular.BeginUpdate()
            lvSenasaVincular.Items.Clear()
            ' Selection is cleared along with the rows so no hidden row stays selected.
            lvSenasaVincular.SelectedItems.Clear()
            If String.IsNullOrEmpty(txtFilter.Text) Then
                lvSenasaVincular.Items.AddRange(lvItemsSaved.ToArray)
            Else
                ' Each column is upper-cased before the Contains check, while the filter text is
                ' compared as typed.
                For Each lItem As ListViewItem In lvItemsSaved.FindAll(Function(and_DDJJSenasa) and_DDJJSenasa.Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                                                             and_DDJJSenasa.SubItems(1).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                                                             and_DDJJSenasa.SubItems(2).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                                                             and_DDJJSenasa.SubItems(3).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                                                             and_DDJJSenasa.SubItems(4).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                                                             and_DDJJSenasa.SubItems(5).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                                                             and_DDJJSenasa.SubItems(6).Text.ToUpper.Contains(txtFilter.Text))
                    lvSenasaVincular.Items.Add(lItem)
                Next
            End If
            ' BeginUpdate and EndUpdate wrap the rebuild so the list redraws once.
            lvSenasaVincular.EndUpdate()
        Catch ex As Exception
            ShowMessageError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the customs combo from the service, preselecting the office given to the constructor;
    ''' a failure shows the error and closes the form.
    ''' </summary>
    Private Sub SIGEmbalaje_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Activate()
            Dim lAduanasService = New AduanasService
            lAduanasService.setcombo(cboAduana, lAduanasService.FormatADU(lAduanasService.GetAduanas), aduFiltro)
        Catch ex As Exception
            ShowMessageError(ex.Message)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Saves the DDJJ file of each checked RecIniciada row to a path the user picks, one save
    ''' dialog per row.
    ''' </summary>
    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.Click
        Try
            Dim lItemsToDownload As New List(Of ListViewItem)
            Dim lItems As List(Of ListViewItem) = lvSenasaVincular.Items.Cast(Of ListViewItem).ToList()
            lItemsToDownload = lItems.FindAll(Function(cod) cod.Checked)
            If lItemsToDownload.Count = 0 Then
                ShowMessageError(MessageResources.SelectOneItem)
                Return
            End If

            ' Any checked row not in RecIniciada blocks the whole download.
            Dim lNotCanBeInsertedState = lItemsToDownload.FindAll(Function(and_canNotInserted) Not ConstantResource.SenasaState.RecIniciada.Equals(and_canNotInserted.SubItems(5).Text))
            If lNotCanBeInsertedState.Count > 0 Then
                ShowMessageError(MessageResources.ItemsWithStatusPendientesCanNotDownload)
                Return
            End If

            lItemsToDownload = lItemsToDownload.FindAll(Function(and_canBeInserted) ConstantResource.SenasaState.RecIniciada.Equals(and_canBeInserted.SubItems(5).Text))
            If lItemsToDownload.Count = 0 Then
                ShowMessageError(MessageResources.SelectOneItemWithStateApproved)
                Return
            End If

            If ShowMessageQuestion(MessageResources.ContinueOnlyExportCsv) = MsgBoxResult.No Then
                Return
            End If

            Dim lDescargadas As StringBuilder = New StringBuilder
            For i As Integer = 0 To lItemsToDownload.Count - 1
                Dim lSaveDialog As SaveFileDialog = New SaveFileDialog
                lSaveDialog.Filter = ScreenResources.FileFilters
                lSaveDialog.Title = String.Format(MessageResources.SelectPathDownload, lItemsToDownload(i).SubItems(0).Text)
                lSaveDialog.FileName = String.Format(MessageResources.FileNameConnIDDT, lItemsToDownload(i).SubItems(0).Text)

                ' Cancelling a dialog leaves the click at once: later rows are not asked for, and
                ' no summary is shown even if some files were already saved.
                Dim lResult As DialogResult = lSaveDialog.ShowDialog()

                If Not DialogResult.OK.Equals(lResult) Then
                    Return
                End If

                Me.Cursor = Cursors.WaitCursor
                Dim lservice As SIGEmbalajeService = New SIGEmbalajeService
                ' Errors for one file are reported and the loop goes on to the next row.
                Try
                    lservice.DescargarDDJJSenasa(lItemsToDownload(i).SubItems(0).Text, lSaveDialog.FileName)
                    ' Builds the summary list: the first id as is, each later one through the
                    ' separator format, e.g. A1 then A1 plus the formatted B2.
                    If lDescargadas.Length = 0 Then
                        lDescargadas.Append(lItemsToDownload(i).SubItems(0).Text)
                    Else
                        lDescargadas.Append(String.Format(MessageResources.SeparatorCountDescargadosConnIDDT, lItemsToDownload(i).SubItems(0).Text))
                    End If

                Catch ex As Exception
                    ShowMessageInfo(String.Format(MessageResources.ErrorWhileDownloadFileForIDDTx0WithMessageError1, lItemsToDownload(i).SubItems(0).Text, ex.Message))
                End Try
                Me.Cursor = Cursors.Default
            Next

            ' The summary is shown only when at least one file was saved.
            If lDescargadas.Length > 0 Then
                ShowMessageInfo(String.Format(MessageResources.FilesSuccessfullyDownloaded, lDescargadas))
            End If
        Catch ex As WelbeToException
            Me.Cursor = Cursors.Default
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ShowMessageError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the query list to CSV through the list view extension, using the file name from the
    ''' resources.
    ''' </summary>
    Private Sub btnExportCSV_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        lvSenasaVincular.ExportToCsv(MessageResources.fileExportDSahttp, Nothing)
    End Sub

End Class
