' Runs a customs form for authorship ratification of declaration identifications, keyed by the
' CUIT and customs office passed to the constructor. On one tab, identifications are gathered into
' lvDeclarationToRegister, either typed into txtIDDT or picked through the ConsDeclarations
' search. btnSave registers them with RatifyAuthorshipService and can then send them to AFIP after
' an AFIPLogin dialog. On the query tab, TabControl_SelectedIndexChanged loads every declaration
' for the CUIT, CreateItem turns each one into a row, and lvItemsSaved keeps the full set so
' txtFilter can rebuild the view. Sending and deleting from that tab act on checked rows and then
' reload them through the same tab handler.
Imports System.Text
Imports DraftReader

Public Class RatifyAuthorship
    Private cuit As String
    Private aduana As String
    ''' <summary>
    ''' Holds one ListViewColumnSorter for each of the two list views, each built from its list
    ''' view, so both sorters live as long as the form.
    ''' </summary>
    Private ReadOnly _listViewBtnNames As List(Of ListViewColumnSorter) = New List(Of ListViewColumnSorter)

    ''' <summary>
    ''' Full, unfiltered set of rows from the last query load; txtFilter_TextChanged rebuilds
    ''' lvAutoria from it, so it must be replaced whenever the query reloads.
    ''' </summary>
    Private Property lvItemsSaved As List(Of ListViewItem) = New List(Of ListViewItem)

    Public Sub New(pCuit As String, pAduana As String)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Both list views already exist here because InitializeComponent has run, so each sorter
        ' receives a live control.
        _listViewBtnNames.Add(New ListViewColumnSorter(Me.lvAutoria))
        _listViewBtnNames.Add(New ListViewColumnSorter(Me.lvDeclarationToRegister))

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        cuit = pCuit
        aduana = pAduana
    End Sub      'New

    ''' <summary>
    ''' Registers each listed identification in two stages: first with the service, then optionally
    ''' sent to AFIP under the user's login.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        Try

            '********************************************************
            '* Alta de una declaracion a registrar
            '********************************************************
            If lvDeclarationToRegister.Items.Count > 0 Then

                ' Answering No leaves the list untouched and nothing registered.
                If ShowMessageQuestion("Desea dar de alta las identificaciones?") = MsgBoxResult.No Then
                    Return
                End If

                'LLAMADO AL SERVICIO
                Me.Cursor = Cursors.WaitCursor
                Dim oService As RatifyAuthorshipService = New RatifyAuthorshipService()
                Dim lstDeclarationsSaved As List(Of String) = New List(Of String)

                ' Loops over a copy of the items because each one is removed from the list view
                ' inside the loop. If a registration call throws partway, the identifications
                ' already done are gone from the list and the rest stay for a retry.
                For Each lvitem As ListViewItem In lvDeclarationToRegister.Items.Cast(Of ListViewItem).ToList()
                    oService.RegistrarDeclaracionesParaAutoria(lvitem.SubItems(0).Text) 'Identificacion
                    lvDeclarationToRegister.Items.Remove(lvitem)
                    ' Only identifications that registered without an exception are collected, so
                    ' the AFIP send below covers exactly those.
                    lstDeclarationsSaved.Add(lvitem.SubItems(0).Text) 'Identificacion
                Next lvitem

                Me.Cursor = Cursors.Default
                lvDeclarationToRegister.Items.Clear()
                ShowMessageInfo("!Alta exitosa!")
                '---------------------------------------------------
                '- Registrar en la AFIP
                '---------------------------------------------------

                If ShowMessageQuestion("Desea enviar las Identificaciones a ratificar a la AFIP? ") = MsgBoxResult.No Then
                    Return
                End If

                Me.Cursor = Cursors.WaitCursor
                ' Existing sessions are handed to the login dialog and also decide below whether a
                ' token is required.
                Dim lstSessionActivas As String() = oService.GetSessionActivesForKitID()

                Me.Cursor = Cursors.Default
                Dim frmAfipLogin As New AFIPLogin()

                frmAfipLogin.ShowDialog(lstSessionActivas, False)
                ' Continues only with a user name and either an existing session or a token. For
                ' example, no active sessions and an empty Token stops here even when User is
                ' filled in.
                If String.IsNullOrEmpty(frmAfipLogin.User) OrElse (lstSessionActivas.Length = 0 AndAlso String.IsNullOrEmpty(frmAfipLogin.Token)) Then
                    ShowMessageInfo("En breve, una vez que tenga un usuario en la AFIP, podra utilizar esta funcionalidad!")
                    Return
                End If
                ' The surviving identifications become one separator-joined string, sent in a
                ' single call.
                Dim identifications As String = String.Join(Constantes.COMMA_STRING, lstDeclarationsSaved)


                Me.Cursor = Cursors.WaitCursor
                oService.EnviarAFIPRatificarAutoria(frmAfipLogin.User, frmAfipLogin.Clave, frmAfipLogin.Token, identifications)
                Me.Cursor = Cursors.Default
                ShowMessageInfo("! Identificaciones enviadas a ratificar a la AFIP !")

            End If

        Catch excp As WelbeToException
            Me.Cursor = Cursors.Default
            Me.Activate()
            ShowMessageInfo(excp.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Me.Activate()
            ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reduces a free-text result to one of four labels by upper-casing it and testing the labels
    ''' in a fixed order, so the first match wins. Text containing both POSITIVO and
    ''' VARIANTE_DE_VALOR yields POSITIVO. Null input makes each `?.` test Nothing, which is not
    ''' True, so it falls through to FINALIZADO, as does any text with no match.
    ''' </summary>
    Private Function ParseState(pEstado As String) As String
        Dim returnValue As String

        If (pEstado?.ToUpper.Contains(Diccionario.POSITIVO) = True) Then
            returnValue = Diccionario.POSITIVO
        ElseIf (pEstado?.ToUpper.Contains(Diccionario.VARIANTE_DE_VALOR) = True) Then
            returnValue = Diccionario.VARIANTE_DE_VALOR
        ElseIf (pEstado?.ToUpper.Contains(Diccionario.LISTA_PARA_RETIRO) = True) Then
            returnValue = Diccionario.LISTA_PARA_RETIRO
        Else
            returnValue = Diccionario.FINALIZADO
        End If

        Return returnValue
    End Function

    ''' <summary>
    ''' Gives the two flagged results their colour and bold font: red for POSITIVO, orange for
    ''' VARIANTE_DE_VALOR. This shows only because CreateItem turns off UseItemStyleForSubItems.
    ''' </summary>
    Private Sub ParseResult(ByRef sbi As ListViewItem.ListViewSubItem)
        Select Case sbi.Text
            Case Diccionario.POSITIVO
                sbi.ForeColor = Color.Red
                sbi.Text = Diccionario.POSITIVO
                sbi.Font = New Font(sbi.Font, FontStyle.Bold)
            Case Diccionario.VARIANTE_DE_VALOR
                sbi.ForeColor = Color.Orange
                sbi.Text = Diccionario.VARIANTE_DE_VALOR
                sbi.Font = New Font(sbi.Font, FontStyle.Bold)
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Also called directly for reloads. It loads data only while tpConsultarAutoria is the
    ''' selected tab, so a call from the other tab does nothing.
    ''' </summary>
    Private Sub TabControl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl.SelectedIndexChanged
        Try
            If TabControl.SelectedTab.Equals(tpConsultarAutoria) Then
                Me.Cursor = Cursors.WaitCursor
                Dim oService As New RatifyAuthorshipService

                ' Every declaration for the CUIT given to the constructor is fetched on each visit
                ' to the tab, not cached between visits.
                Dim lstAutorias As List(Of jsonRatificarAutoriaConsultarTodas) = oService.ConsultarTodasLasDeclaracionesARatificar(cuit)

                Me.Cursor = Cursors.Default
                FillListView(lstAutorias)
            End If

        Catch excp As WelbeToException
            Me.Cursor = Cursors.Default
            Me.Activate()
            ShowMessageInfo(excp.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Me.Activate()
            ShowCriticalError(ex)

        End Try
    End Sub

    Private Async Sub FillListView(lstAutorias As List(Of jsonRatificarAutoriaConsultarTodas))
        ' Rows are ordered by FechaEstado, newest first. Because FechaEstado is nullable, rows
        ' without it sort last. The rows returned become the cache the filter rebuilds from.
        lvItemsSaved = Await lvAutoria.PopulateListView(Of jsonRatificarAutoriaConsultarTodas)(AddressOf CreateItem, lstAutorias.OrderByDescending(Function(x) x.FechaEstado).ToList())
    End Sub

    Private Sub lvAutoria_DoubleClick(sender As Object, e As EventArgs) Handles lvAutoria.DoubleClick
        If lvAutoria.SelectedItems.Count > 0 Then
            ' Column 5 holds Estado as built by CreateItem. Only the error-code and COD-file
            ' states open the error dialog, each with its own detail level.
            If Formulario.CODIGO_ERROR.Equals(lvAutoria.SelectedItems(0).SubItems(5).Text) OrElse Formulario.ARCHIVO_COD.Equals(lvAutoria.SelectedItems(0).SubItems(5).Text) Then
                Dim codErrors As ShowCODErrors = New ShowCODErrors
                Dim tpAvisoDet As String = Diccionario.CODIGOS_DE_ERROR_SINTETICOS
                If Formulario.ARCHIVO_COD.Equals(lvAutoria.SelectedItems(0).SubItems(5).Text) Then
                    tpAvisoDet = Diccionario.CODIGOS_DE_ERROR_DETALLES
                End If

                ' Passes the identification from column 0 and the raw Resultado that CreateItem
                ' stored in Tag.
                codErrors.ShowDialog(lvAutoria.SelectedItems(0).SubItems(0).Text, (lvAutoria.SelectedItems(0).Tag), tpAvisoDet)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends checked query rows to AFIP again, but only when every checked row is rejected or has
    ''' an error code.
    ''' </summary>
    Private Sub btnSendAfip_Click(sender As Object, e As EventArgs) Handles btnSendAfip.Click

        Try
            '===================================================================================================================================================================================
            Dim itemChecked As List(Of ListViewItem) = lvAutoria.Items.Cast(Of ListViewItem).ToList().FindAll(Function(item) item.Checked)

            ' A single checked row in any other state cancels the whole send, rather than being
            ' skipped.
            If itemChecked.FindAll(Function(substate) substate.SubItems(5).Text <> Formulario.ESTADO_REGISTRO_RECHAZADO AndAlso substate.SubItems(5).Text <> Formulario.CODIGO_ERROR).Count > 0 Then
                ShowMessageError(Diccionario.ERROR_ESTADOS_INVALIDOS_PARA_RATIFICAR)
                Return
            End If

            ' After the check above this equals all checked rows, so a zero count means nothing
            ' was checked.
            Dim stateValidToRatifyAfip As List(Of ListViewItem) = itemChecked.FindAll(Function(state) state.SubItems(5).Text = Formulario.ESTADO_REGISTRO_RECHAZADO OrElse state.SubItems(5).Text = Formulario.CODIGO_ERROR)

            If stateValidToRatifyAfip.Count = 0 Then
                ShowMessageError(Diccionario.NO_HAY_DECLARACIONES_A_RATIFICAR)
                Return
            End If

            If ShowMessageQuestion(Diccionario.SURE_TO_SEND_IDENTIFICATIONS_TO_AFIP) = MsgBoxResult.No Then
                Return
            End If

            'LLAMADO AL SERVICIO
            Dim oService As RatifyAuthorshipService = New RatifyAuthorshipService()

            Me.Cursor = Cursors.WaitCursor
            Dim lstSessionActivas As String() = oService.GetSessionActivesForKitID()

            Me.Cursor = Cursors.Default
            Dim frmAfipLogin As New AFIPLogin()

            frmAfipLogin.ShowDialog(lstSessionActivas, False)
            If String.IsNullOrEmpty(frmAfipLogin.User) OrElse (lstSessionActivas.Length = 0 AndAlso String.IsNullOrEmpty(frmAfipLogin.Token)) Then
                ShowMessageInfo(Diccionario.AFIP_USER_INFO)
                Return
            End If

            ' Each row's Text is its column-0 identification, joined into one string for the
            ' service.
            Dim identifications As String = String.Join(Constantes.COMMA_STRING, stateValidToRatifyAfip.Select(Function(ss) ss.Text).ToList)

            Me.Cursor = Cursors.WaitCursor
            'Decreto Aduana de Ezeiza dudas sobre el envio al certificar autoria
            InfoService.RegistrarUso(Uso_Functions.RATIFICAR_AUTORIA, $"Usuario: {frmAfipLogin.User} - Identificaciones: {identifications}")
            oService.EnviarAFIPRatificarAutoria(frmAfipLogin.User, frmAfipLogin.Clave, frmAfipLogin.Token, identifications)

            'Vuelvo a consultar
            TabControl_SelectedIndexChanged(Nothing, EventArgs.Empty)
            Me.Cursor = Cursors.Default
            ShowMessageInfo("! Identificaciones enviadas a ratificar a la AFIP !")

        Catch excp As WelbeToException
            Me.Cursor = Cursors.Default
            ShowMessageInfo(excp.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes checked query rows, allowed only when every checked row carries the error-code
    ''' state; the flow mirrors btnSendAfip_Click.
    ''' </summary>
    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click

        Try

            Dim itemChecked As List(Of ListViewItem) = lvAutoria.Items.Cast(Of ListViewItem).ToList().FindAll(Function(item) item.Checked)

            ' Any checked row in another state blocks the whole delete.
            If itemChecked.FindAll(Function(substate) substate.SubItems(5).Text <> Formulario.CODIGO_ERROR).Count > 0 Then
                ShowMessageError(Diccionario.ERROR_ESTADOS_INVALIDOS_PARA_BORRAR)
                Return
            End If

            Dim stateValidToRatifyAfip As List(Of ListViewItem) = itemChecked.FindAll(Function(state) state.SubItems(5).Text = Formulario.CODIGO_ERROR)

            If stateValidToRatifyAfip.Count = 0 Then
                ShowMessageError(Diccionario.NO_HAY_DECLARACIONES_A_BORRAR)
                Return
            End If

            If ShowMessageQuestion(Diccionario.SURE_TO_DELETE_IDENTIFICATIONS) = MsgBoxResult.No Then
                Return
            End If

            ' Identifications come from column 0 and go to the service as one joined string.
            Dim identifications = String.Join(Constantes.COMMA_STRING, stateValidToRatifyAfip.Select(Function(ss) ss.Text).ToList)

            'LLAMADO AL SERVICIO
            Me.Cursor = Cursors.WaitCursor
            Dim oService As RatifyAuthorshipService = New RatifyAuthorshipService()
            oService.BorrarDeclaracion(identifications)
            Me.Cursor = Cursors.Default


            'Vuelvo a consultar
            TabControl_SelectedIndexChanged(Nothing, EventArgs.Empty)
            ShowMessageInfo(Diccionario.DELETED_IDENTIFICATIONS_SUCCESSFULLY)

        Catch excp As WelbeToException
            Me.Cursor = Cursors.Default
            ShowMessageInfo(excp.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' Unlike the other handlers, unexpected errors show only their message here, not the
            ' critical-error display.
            ShowMessageError(ex.Message)
        End Try
    End Sub

    Private Sub btnShowStatus_Click(sender As Object, e As EventArgs) Handles btnShowStatus.Click
        Dim frmShowInfo As New ShowInfo
        ' Opens the legend built by ShowReferences, which explains the row colours.
        frmShowInfo.ShowDialog(Diccionario.REFERENCIAS, ShowReferences())
    End Sub

    ''' <summary>
    ''' Builds the legend text one line per entry, heading first.
    ''' </summary>
    Private Function ShowReferences() As String
        Dim sbMsg As StringBuilder = New StringBuilder

        sbMsg.AppendLine(Diccionario.COLORES_REFERENCIAS)
        sbMsg.AppendLine(Diccionario.NEGRO_SIGNIFICA)
        sbMsg.AppendLine(Diccionario.VIRULETA_SIGNIFICA)
        sbMsg.AppendLine(Diccionario.ROJO_SIGNIFICA)
        sbMsg.AppendLine(Diccionario.ROJO_NEGRITA_SIGNIFICA)

        Return sbMsg.ToString
    End Function

    ''' <summary>
    ''' Adds declarations picked in the ConsDeclarations search for the chosen customs office,
    ''' skipping any already in the list.
    ''' </summary>
    Private Sub btnIDDT_Click(sender As Object, e As EventArgs) Handles btnIDDT.Click
        Dim consultar As ConsDeclarations

        Try
            If ControlExtensions.ValidateCombobox(cboAduana, RequiredValidator1, True) Then
                consultar = New ConsDeclarations()
                ' The search is limited to the office selected in cboAduana and the form's CUIT.
                consultar.ShowDialog(CStr(cboAduana.SelectedValue), cuit, "", True)

                If consultar.Declaration.Count > 0 Then
                    For Each dto As jsonDeclarationsResponse In consultar.Declaration
                        ' A declaration already in the list is looked up by its identification, so
                        ' picking it twice adds nothing.
                        Dim li As ListViewItem = ControlExtensions.SearchByKey(lvDeclarationToRegister, dto.Declaracion)

                        If (IsNothing(li)) Then
                            ' Columns are identification, importer, formatted official date and
                            ' state, matching what txtIDDT_Validated adds.
                            li = New ListViewItem(dto.Declaracion)
                            li.SubItems.Add(dto?.Importador)
                            li.SubItems.Add(dto?.FechaOficializacion.DateToString(Diccionario.LARGE_FORMAT_DATE_STRING))
                            li.SubItems.Add(dto?.Estado)

                            lvDeclarationToRegister.Items.Add(li)
                        End If

                    Next
                End If
            End If

        Catch ex As Exception
            ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one typed identification once the box passes validation; an empty box is ignored
    ''' without validating.
    ''' </summary>
    Private Sub txtIDDT_Validated(sender As Object, e As EventArgs) Handles txtIDDT.Validated
        Dim li As ListViewItem

        Try
            If Not String.IsNullOrEmpty(txtIDDT.Text) Then
                If ControlExtensions.ValidateTextbox(txtIDDT, TextboxValidator1) Then
                    li = ControlExtensions.SearchByKey(lvDeclarationToRegister, txtIDDT.Text)

                    ' A duplicate only clears the box and informs the user; no service call is
                    ' made.
                    If (Not IsNothing(li)) Then
                        txtIDDT.Clear()
                        ShowMessageInfo(Diccionario.YA_CARGASTE_ESTA_DECLARACION)
                        Return
                    End If

                    Me.Cursor = Cursors.WaitCursor
                    Dim ser As New RatifyAuthorshipService()
                    Dim lst As List(Of jsonDeclarationsResponse) = ser.ConsultarDeclaracionARatificar(cuit, txtIDDT.Text)
                    Me.Cursor = Cursors.Default

                    'Creo la lista
                    li = New ListViewItem(lst.Item(0).Declaracion)
                    li.SubItems.Add(lst.Item(0)?.Importador)
                    li.SubItems.Add(lst.Item(0)?.FechaOficializacion.DateToString(Diccionario.LARGE_FORMAT_DATE_STRING))
                    li.SubItems.Add(lst.Item(0)?.Estado)

                    lvDeclarationToRegister.Items.Add(li)
                    ' Clearing the box makes it ready for the next identification.
                    txtIDDT.Clear()
                End If
            End If

        Catch excp As WelbeToException
            txtIDDT.Clear()
            Me.Cursor = Cursors.Default
            ShowMessageInfo(excp.Message)

        Catch ex As Exception
            txtIDDT.Clear()
            Me.Cursor = Cursors.Default
            ShowCriticalError(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Removes the selected declaration, or the first one when nothing is selected; an empty list
    ''' is left alone.
    ''' </summary>
    Private Sub btnDeleteDeclaration_Click(sender As Object, e As EventArgs) Handles btnDeleteDeclaration.Click
        If lvDeclarationToRegister.Items.Count > 0 Then
            If lvDeclarationToRegister.SelectedItems.Count = 0 Then
                lvDeclarationToRegister.Items(0).Selected = True
            End If

            lvDeclarationToRegister.Items.Remove(lvDeclarationToRegister.SelectedItems(0))
        End If
    End Sub

    ''' <summary>
    ''' Reloads through the tab handler, so it refreshes only while the query tab is showing.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        TabControl_SelectedIndexChanged(Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Rebuilds lvAutoria from the lvItemsSaved cache on each keystroke, reusing the cached row
    ''' objects rather than creating new ones.
    ''' </summary>
    Private Sub txtFilter_TextChanged(sender As Object, e As EventArgs) Handles txtFilter.TextChanged
        Try
            lvAutoria.BeginUpdate()

            lvAutoria.Items.Clear()
            ' Clearing the items and the selection first avoids keeping a selection on rows the
            ' filter hides.
            lvAutoria.SelectedItems.Clear()

            If String.IsNullOrEmpty(txtFilter.Text) Then
                ' An empty filter restores every cached row.
                lvAutoria.Items.AddRange(lvItemsSaved.ToArray)
            Else
                'Filter box is not empty (usuario puso algun filtro)
                'get items from full list that contains the filter text !!!!
                'Add filtered list to listview

                For Each itm As ListViewItem In lvItemsSaved.FindAll(Function(item) item.Text.ToUpper.Contains(txtFilter.Text) _
                                                                     OrElse item.SubItems(1).Text.ToUpper.Contains(txtFilter.Text) _
                                                                     OrElse item.SubItems(2).Text.ToUpper.Contains(txtFilter.Text) _
                                                                     OrElse item.SubItems(3).Text.ToUpper.Contains(txtFilter.Text) _
                                                                     OrElse item.SubItems(4).Text.ToUpper.Contains(txtFilter.Text) _
                                                                     OrElse item.SubItems(5).Text.ToUpper.Contains(txtFilter.Text) _
                                                                     OrElse item.SubItems(6).Text.ToUpper.Contains(txtFilter.Text))
                    lvAutoria.Items.Add(itm)

                Next

            End If

            ' BeginUpdate and EndUpdate bracket the rebuild so the list redraws once.
            lvAutoria.EndUpdate()
        Catch ex As Exception
            ShowMessageError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills cboAduana with the customs offices and preselects the office passed to the
    ''' constructor; a failure shows the error and closes the form.
    ''' </summary>
    Private Sub RatifyAuthorship_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Activate()
            Dim _aduanas As AduanasService = New AduanasService()
            _aduanas.setcombo(cboAduana, _aduanas.FormatADU(_aduanas.GetAduanas), aduana)

        Catch excp As Exception
            ShowMessageError(excp.Message)
            Me.Close()

        End Try

    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        ' Exports the query grid as CSV with a fixed title.
        lvAutoria.ExportToCsv("Ratificar Autoria", Nothing)
    End Sub

    ''' <summary>
    ''' Builds one query row in a fixed column order that other handlers rely on by index: 0
    ''' identification, 1 official date, 2 CUIT, 3 company name, 4 parsed result, 5 Estado, 6 status
    ''' date. A null record yields Nothing.
    ''' </summary>
    Private Function CreateItem(auth As jsonRatificarAutoriaConsultarTodas) As ListViewItem
        Dim li As ListViewItem = New ListViewItem()

        If Not auth Is Nothing Then
            li = New ListViewItem(auth.Iddtext?.ToString())
            li.SubItems.Add(auth.FechaOficializacion.ToString().DateToString(Diccionario.LARGE_FORMAT_DATE_STRING))
            li.SubItems.Add(auth.CUITImpoExpo?.ToString())
            li.SubItems.Add(auth.RazonSocialImpoExpo?.ToString())
            li.SubItems.Add(ParseState(auth.Resultado?.ToString()))
            ' Styles the result cell just added, which is column 4.
            ParseResult(li.SubItems(li.SubItems.Count - 1))
            li.SubItems.Add(auth.Estado?.ToString())
            ' A missing FechaEstado becomes an empty cell instead of a formatted date.
            li.SubItems.Add(If(Not auth.FechaEstado.HasValue, "", auth.FechaEstado.ToString().DateToString(Diccionario.LARGE_FORMAT_DATE_STRING)))
            ' The raw, unparsed Resultado is kept in Tag, and lvAutoria_DoubleClick passes it on
            ' to the error dialog.
            li.Tag = auth.Resultado?.ToString()
            ' Needed so the colour and bold font set by ParseResult show on that single cell.
            li.UseItemStyleForSubItems = False
        Else
            li = Nothing
        End If

        Return li
    End Function
End Class
