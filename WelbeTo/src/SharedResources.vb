' A Windows Forms window lists shared resources fetched through SharedResourcesService and lets
' the user filter, delete, relabel, upload and download them. The first load and every refresh
' call ConsultarRecursos and pass the result to the list overload of SharedResources_Load, which
' rebuilds the ListView and stores its items in lvItemsSaved; the text filter always rebuilds from
' that stored list. A download deserializes each resource's serialized DataSet, stamps its tables
' with a newly built provisional reference, converts them to typed tables, bulk-inserts them and
' then advances the internal number. CDDTAGR and CDDTBUR come from the constructor and are written
' into every downloaded header row.
Imports WelbeTo.DraftReader.DraftReaderHelper
Imports DraftReader
Imports Newtonsoft.Json

Public Class SharedResources

    ''' <summary>
    ''' Holds every item from the last full load. The filter clears the ListView and re-adds items
    ''' from this list, so an item added to the ListView in any other way would vanish on the next
    ''' keystroke.
    ''' </summary>
    Private Property lvItemsSaved As New List(Of ListViewItem)
    Private ReadOnly listViewSorter As ListViewColumnSorter
    ''' <summary>
    ''' Set from the constructor's pAduana argument. It becomes part of the provisional reference,
    ''' is written into downloaded header rows and must equal the connected value before a download
    ''' starts.
    ''' </summary>
    Private Property CDDTBUR As String
    ''' <summary>
    ''' Set from pCuit. It is written into downloaded header rows and passed, together with CDDTBUR,
    ''' to the upload dialog.
    ''' </summary>
    Private Property CDDTAGR As String
    ''' <summary>
    ''' Supplies the next internal number, the operation date, typed-table conversion and the bulk
    ''' insert used by downloads.
    ''' </summary>
    Private Database As Global.DraftReader.Database

    ''' <summary>
    ''' InitializeComponent has to run first because the sorter wraps lvResources, and that control
    ''' is created by the designer code.
    ''' </summary>
    Public Sub New(ByVal pCuit As String, ByVal pAduana As String)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.listViewSorter = New ListViewColumnSorter(Me.lvResources)
        Me.CDDTAGR = pCuit
        Me.CDDTBUR = pAduana
        ' Uses the global connection string and a logger keyed to this form's type.
        Me.Database = New Global.DraftReader.Database(AppGlobals.ConectionString, Logging.LogUtils.Logger(GetType(SharedResources)))

    End Sub

    ''' <summary>
    ''' Any exception shows its message and then closes the form, so a failed first fetch leaves no
    ''' window open. An empty result only shows an info message, and the list and lvItemsSaved stay
    ''' empty.
    ''' </summary>
    Private Sub SharedResources_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Me.lvResources.Items.Clear()
            Me.Cursor = Cursors.WaitCursor
            Dim service As New SharedResourcesService()
            Dim lista = service.ConsultarRecursos
            Me.Cursor = Cursors.Default
            If lista.Count = 0 Then
                ScreenUtils.ShowMessageInfo("No se encuentran recursos en ariin.")
            Else
                ' Resolves to the overload that takes the resource list, which rebuilds the rows
                ' and the stored copy.
                SharedResources_Load(lista)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageError(ex.Message)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds one row per resource with seven columns in this order: TipoDeRecurso, RecursoIDExt,
    ''' IdentPuestoOrigen, InfoComplementaria, the formatted FechaHoraAlta, CuitImportador and
    ''' NombreImportador. The filter reads SubItems 1 to 6, and delete, update and download use
    ''' SubItems 1 as the resource key, so reordering the columns means changing those indexes too.
    ''' </summary>
    Private Sub SharedResources_Load(ByVal lista As List(Of jsonRecursosConsultarTodos))
        Me.lvResources.Items.Clear()
        For Each i As jsonRecursosConsultarTodos In lista
            Dim lvItem As New ListViewItem(i.TipoDeRecurso)
            With lvItem
                .SubItems.Add(i.RecursoIDExt)
                .SubItems.Add(i.IdentPuestoOrigen)
                .SubItems.Add(i.InfoComplementaria)
                ' The date is formatted through DateToString with a broker format constant, so the
                ' filter matches against this formatted text and not against the raw value.
                .SubItems.Add(DateToString(i.FechaHoraAlta, DRBrokerStrings.BR739))
                .SubItems.Add(i.CuitImportador)
                .SubItems.Add(i.NombreImportador)
            End With
            Me.lvResources.Items.Add(lvItem)
        Next
        ' Replaces the stored copy after every rebuild. With an empty list, both the ListView and
        ' lvItemsSaved end up empty.
        lvItemsSaved = Me.lvResources.Items.Cast(Of ListViewItem)().ToList
    End Sub

    ''' <summary>
    ''' On every change the list and its selection are cleared. Then either the whole stored copy is
    ''' re-added or only the items whose text or any of the six subitems, uppercased, contains the
    ''' filter text. Because delete and download read lvResources.Items, items hidden by the filter
    ''' are left out of those actions even when checked.
    ''' </summary>
    Private Sub txtFilter_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFilter.TextChanged
        Try
            ' Suspends redraw while items are cleared and re-added, so EndUpdate repaints once at
            ' the end.
            lvResources.BeginUpdate()
            Me.lvResources.Items.Clear()
            Me.lvResources.SelectedItems.Clear()
            If String.IsNullOrEmpty(txtFilter.Text) Then
                lvResources.Items.AddRange(lvItemsSaved.ToArray)
            Else
                ' Example: with filter "ABC", an item whose NombreImportador is "abc s.a."
                ' matches, because its uppercased text "ABC S.A." contains "ABC".
                Dim lvFilter As List(Of ListViewItem) = lvItemsSaved.FindAll(Function(lv) lv.Text.ToUpper.Contains(txtFilter.Text) OrElse lv.SubItems.Item(1).Text.ToUpper.Contains(txtFilter.Text) OrElse lv.SubItems.Item(2).Text.ToUpper.Contains(txtFilter.Text) _
                                                                                                                    OrElse lv.SubItems.Item(3).Text.ToUpper.Contains(txtFilter.Text) OrElse lv.SubItems.Item(4).Text.ToUpper.Contains(txtFilter.Text) OrElse lv.SubItems.Item(5).Text.ToUpper.Contains(txtFilter.Text) OrElse lv.SubItems.Item(6).Text.ToUpper.Contains(txtFilter.Text))

                lvResources.Items.AddRange(lvFilter.ToArray)

            End If
            lvResources.EndUpdate()
        Catch ex As Exception
            ScreenUtils.ShowMessageError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Counts only the checked items currently shown. All their keys go to the service in one
    ''' BorrarRecursos call, and the list is then fetched again.
    ''' </summary>
    Private Sub btnEliminar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEliminar.Click
        Try
            Dim lvChecked As List(Of ListViewItem) = lvResources.Items.Cast(Of ListViewItem)().ToList().FindAll(Function(lv) lv.Checked)
            If lvChecked.Count = 0 Then
                ScreenUtils.ShowMessageError("Tiene que seleccionar los recursos en el listado.")
                Exit Sub
            End If
            ' Answering No cancels before any service call is made.
            If (ScreenUtils.ShowMessageQuestion("Esta seguro que desea eliminar los resources seleccionados en ariin?") = MsgBoxResult.No) Then
                Exit Sub
            End If
            ' Joins the SubItems 1 keys with the separator constant. For example, keys A1 and B2
            ' become A1, the separator, then B2, all in one string.
            Dim lvCheckedStr As String = String.Join(StringConstants.STR7810, lvChecked.Select(Function(lv) lv.SubItems.Item(1).Text).ToList())
            Me.Cursor = Cursors.WaitCursor
            Dim service As New SharedResourcesService
            service.BorrarRecursos(lvCheckedStr)
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo("Los recurso fueron eliminados en ariin.")
            Me.Cursor = Cursors.WaitCursor
            Dim lista = service.ConsultarRecursos
            ' When the service returns no resources, the list and its filter snapshot are
            ' emptied.
            SharedResources_Load(lista)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the upload dialog modally and fetches again only when its UploadResource flag is set.
    ''' An empty fetch keeps the current list and stored copy unchanged.
    ''' </summary>
    Private Sub btnSubirNuevo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSubirNuevo.Click
        Try
            Dim f As New ShowUploadResource(Me.CDDTAGR, Me.CDDTBUR)
            f.ShowDialog()
            If f.UploadResource Then
                Me.Cursor = Cursors.WaitCursor
                Dim service As New SharedResourcesService
                Dim lista = service.ConsultarRecursos
                If lista.Count > 0 Then
                    SharedResources_Load(lista)
                End If
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sends Nothing as the sender. The download handler ignores it and acts on the checked items,
    ''' not on the row that was double-clicked.
    ''' </summary>
    Private Sub lvResources_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lvResources.DoubleClick
        btnDownload_Click(Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Same route as the double-click: the checked items are downloaded, not the selected one.
    ''' </summary>
    Private Sub DescargarRecursoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DescargarRecursoToolStripMenuItem.Click
        btnDownload_Click(Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Uses the first selected item's SubItems 1 as the key, both in the question and in the update
    ''' call. With nothing selected, SelectedItems.Item(0) throws, and the catch shows that error.
    ''' </summary>
    Private Sub ActualizarInformaciónToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActualizarInformaciónToolStripMenuItem.Click
        Try
            If (ScreenUtils.ShowMessageQuestion(String.Format("Esta seguro que desea actualizar la información del resurce seleccionado '{0}' en ariin?", lvResources.SelectedItems.Item(0).SubItems.Item(1).Text)) = MsgBoxResult.No) Then
                Exit Sub
            End If
            Dim dialog As New InputBoxForm
            dialog.ShowDialog("Recurso", "Nombre Recurso", "", "Tamaño Máximo 30 caracteres.", True, DataTypeConstants.String, Nothing)
            ' A null or empty Result skips the update and the refresh, so cancelling the input
            ' changes nothing.
            Dim value As String = dialog?.Result
            dialog = Nothing
            If Not String.IsNullOrEmpty(value) Then
                Me.Cursor = Cursors.WaitCursor
                Dim service As New SharedResourcesService
                service.UpdateInfoInResource(lvResources.SelectedItems.Item(0).SubItems.Item(1).Text, value)
                ScreenUtils.ShowMessageInfo("La información del recurso fue actualizada en ariin.")
                Me.Cursor = Cursors.WaitCursor
                Dim lista = service.ConsultarRecursos
                ' A refresh that comes back empty keeps the rows already shown.
                If lista.Count > 0 Then
                    SharedResources_Load(lista)
                End If
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks preconditions in this order: at least one visible checked item, a running process
    ''' named AppGlobals.KitExeName, a non-empty connected value equal to this form's CDDTBUR, and
    ''' then user confirmation. Each failed check throws WelbeToException, and the catch shows it as
    ''' an error.
    ''' </summary>
    Private Sub btnDownload_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDownload.Click
        Try
            Dim lvChecked As List(Of ListViewItem) = lvResources.Items.Cast(Of ListViewItem)().ToList().FindAll(Function(lv) lv.Checked)
            If lvChecked.Count = 0 Then
                ScreenUtils.ShowMessageError("Tiene que seleccionar los recursos en el listado.")
                Exit Sub
            End If

            'Chequeo de conexion a ziim
            Dim pattYiim As Process() = Process.GetProcessesByName(AppGlobals.KitExeName)
            ' FirstOrDefault returns Nothing when no process has that name, and that case raises
            ' the first exception.
            Dim pZiim As Process = pattYiim.FirstOrDefault()
            If pZiim Is Nothing Then
                Throw New WelbeToException(DRBrokerStrings.BR62)
            End If

            'Chequeo de conexion a aduana
            Dim CDDTBUR As String = KitOperations.ValidationManager.GetConnectedBur()
            If Not String.IsNullOrEmpty(CDDTBUR) Then
                If Not Me.CDDTBUR.Equals(CDDTBUR) Then
                    Throw New WelbeToException(DRBrokerStrings.BR974)
                End If
            Else
                Throw New WelbeToException(DRBrokerStrings.BR976)
            End If

            If (ScreenUtils.ShowMessageQuestion("Esta seguro que desea descargar los recurso seleccionados de ariin y guardar los DDT?") = MsgBoxResult.No) Then
                Exit Sub
            End If
            ' Collects one line per key, and all of them are shown in a single message after the
            ' loop.
            Dim result As New Text.StringBuilder
            Dim service As New SharedResourcesService
            ' Downloads and saves each key separately. An exception stops the loop, keeps the rows
            ' already inserted for earlier keys, and skips the summary.
            For Each item In lvChecked.Select(Function(lv) lv.SubItems.Item(1).Text)
                Me.Cursor = Cursors.WaitCursor
                Dim json = service.DescargarRecurso(item)
                Me.Cursor = Cursors.Default

                ' An empty RecursoIDExt in the response is treated as not found. The key is
                ' reported and skipped without using up an internal number.
                If String.IsNullOrEmpty(json.RecursoIDExt) Then
                    result.AppendLine(item & " no se encuentra en ariin.")
                Else
                    ' The number is read here and only recorded through UpdateNroInt after
                    ' BulkInsert succeeds, so a failed insert does not advance it.
                    Dim nextId = Me.Database.GetNextNroInt
                    ' Newtonsoft rebuilds the tables and rows from the serialized text. Every
                    ' table looked up below by name may be missing from it.
                    Dim ds As DataSet = JsonConvert.DeserializeObject(Of DataSet)(json.ObjetoSerializado)

                    ' The provisional reference is built from the operation date in a fixed
                    ' format, this form's CDDTBUR, the ISTA value of the first header row,
                    ' the next internal number padded to six digits, and a fixed suffix. For
                    ' example, nextId 42 contributes "000042". Every table below is stamped with
                    ' this same value, so it must exist before any row is rewritten.
                    Dim MRNProv As String = Me.Database.GetOperationDate.ToString(DRBrokerStrings.BR1152) & Me.CDDTBUR &
                                                                   ds.Tables(ConstDataClass).Rows(0).Item("ISTA") & nextId.ToString.PadLeft(6, "0"c) & DRBrokerStrings.BR326

                    ' Header row 0 gets the reference both as its own id and as its master. The
                    ' incoming CDDTBUR and CDDTAGR are replaced with this form's values.
                    ds.Tables(ConstDataClass).Rows(0).Item(ConstMRNId) = MRNProv
                    ds.Tables(ConstDataClass).Rows(0).Item(ConstMRNMaster) = MRNProv
                    ds.Tables(ConstDataClass).Rows(0).Item(ConstCDDTBUR) = Me.CDDTBUR
                    ds.Tables(ConstDataClass).Rows(0).Item(ConstCDDTAGR) = CDDTAGR

                    ' The three text fields are all stamped with the same draft constant.
                    ds.Tables(ConstDataClass).Rows(0).Item(ConstTEXT01) = ConstDraftBroker

                    ds.Tables(ConstDataClass).Rows(0).Item(ConstTEXT03) = ConstDraftBroker

                    ds.Tables(ConstDataClass).Rows(0).Item(ConstTEXT05) = ConstDraftBroker

                    ' Uses the same padding as in the reference: nextId 42 gives "000042" here as
                    ' well.
                    ds.Tables(ConstDataClass).Rows(0).Item(ConstCDDTSEQ) = nextId.ToString.PadLeft(6, "0"c)

                    ' Clears the liquidation number and CDDTALT on the header, although
                    ' liquidation rows further down get the new reference.
                    ds.Tables(ConstDataClass).Rows(0).Item(ConstNMRLIQ) = DBNull.Value

                    ds.Tables(ConstDataClass).Rows(0).Item(ConstCDDTALT) = DBNull.Value


                    ' Tables(name) returns Nothing for a missing table, and ?. carries that
                    ' through, so absent tables are skipped instead of failing.
                    If Not ds.Tables(ConstDataItem)?.Rows Is Nothing Then
                        For Each rDataItem As DataRow In ds.Tables(ConstDataItem)?.Rows
                            rDataItem.Item(ConstMRNId) = MRNProv
                            ' ConstMRNId and ConstCDDTCRT are overwritten on every item row. The
                            ' four link columns below are replaced only when they already hold a
                            ' value, and because DBNull converts to an empty string, null links
                            ' stay null.
                            rDataItem.Item(ConstCDDTCRT) = ConstDraftBroker

                            If Not rDataItem.Item(ConstCDDTALT) Is Nothing AndAlso Not String.IsNullOrEmpty(rDataItem.Item(ConstCDDTALT).ToString()) Then
                                rDataItem.Item(ConstCDDTALT) = MRNProv
                            End If

                            If Not rDataItem.Item(ConstCDACLK) Is Nothing AndAlso Not String.IsNullOrEmpty(rDataItem.Item(ConstCDACLK).ToString()) Then
                                rDataItem.Item(ConstCDACLK) = MRNProv
                            End If

                            If Not rDataItem.Item(ConstNMRBDT) Is Nothing AndAlso Not String.IsNullOrEmpty(rDataItem.Item(ConstNMRBDT).ToString()) Then
                                rDataItem.Item(ConstNMRBDT) = MRNProv
                            End If

                            If Not rDataItem.Item(ConstDate2017) Is Nothing AndAlso Not String.IsNullOrEmpty(rDataItem.Item(ConstDate2017).ToString()) Then
                                rDataItem.Item(ConstDate2017) = MRNProv
                            End If
                        Next
                    End If

                    ' When observation header rows exist, the header's ConstDate2017 is linked to
                    ' the reference as well, in the same way as the item rows.
                    If Not ds.Tables(ConstObservationHeaderData)?.Rows Is Nothing Then
                        ds.Tables(ConstDataClass).Rows(0).Item(ConstDate2017) = MRNProv
                        For Each rDataText As DataRow In ds.Tables(ConstObservationHeaderData)?.Rows
                            rDataText.Item(ConstDate2017) = MRNProv
                        Next
                    End If

                    ' Confirmation rows point to the reference through ConstCDACLK, the same
                    ' column rewritten on item rows.
                    If Not ds.Tables(ConstConfirmationData)?.Rows Is Nothing Then
                        For Each rDataText As DataRow In ds.Tables(ConstConfirmationData)?.Rows
                            rDataText.Item(ConstCDACLK) = MRNProv
                        Next
                    End If

                    ' Observation data sets the header's ConstNMRBDT and each row's ConstNMRBDT,
                    ' matching the item link of the same name.
                    If Not ds.Tables(ConstObservationData)?.Rows Is Nothing Then
                        ds.Tables(ConstDataClass).Rows(0).Item(ConstNMRBDT) = MRNProv
                        For Each rDataText As DataRow In ds.Tables(ConstObservationData)?.Rows
                            rDataText.Item(ConstNMRBDT) = MRNProv
                        Next
                    End If

                    ' The tables from here to the certificate and documents tables all key on
                    ' ConstMRNId. The additional references use ConstNMRREF instead.
                    If Not ds.Tables(ConstTaxSummaryData)?.Rows Is Nothing Then
                        For Each rDataText As DataRow In ds.Tables(ConstTaxSummaryData)?.Rows
                            rDataText.Item(ConstMRNId) = MRNProv
                        Next
                    End If

                    If Not ds.Tables(ConstAdditionalReferenceData)?.Rows Is Nothing Then
                        For Each rDataText As DataRow In ds.Tables(ConstAdditionalReferenceData)?.Rows
                            rDataText.Item(ConstNMRREF) = MRNProv
                        Next
                    End If

                    If Not ds.Tables(ConstParticipationData)?.Rows Is Nothing Then
                        For Each rDataText As DataRow In ds.Tables(ConstParticipationData)?.Rows
                            rDataText.Item(ConstMRNId) = MRNProv
                        Next
                    End If

                    If Not ds.Tables(ConstReferenceData)?.Rows Is Nothing Then
                        For Each rDataText As DataRow In ds.Tables(ConstReferenceData)?.Rows
                            rDataText.Item(ConstMRNId) = MRNProv
                        Next
                    End If

                    If Not ds.Tables(ConstCustomValueDeterminationData)?.Rows Is Nothing Then
                        For Each rDataText As DataRow In ds.Tables(ConstCustomValueDeterminationData)?.Rows
                            rDataText.Item(ConstMRNId) = MRNProv
                        Next
                    End If

                    If Not ds.Tables(ConstCustomValuesData)?.Rows Is Nothing Then
                        For Each rDataText As DataRow In ds.Tables(ConstCustomValuesData)?.Rows
                            rDataText.Item(ConstMRNId) = MRNProv
                        Next
                    End If

                    If Not ds.Tables(ConstcITDCertificateofRegimeData)?.Rows Is Nothing Then
                        For Each rDataText As DataRow In ds.Tables(ConstcITDCertificateofRegimeData)?.Rows
                            rDataText.Item(ConstMRNId) = MRNProv
                        Next
                    End If

                    If Not ds.Tables(ConstcITDDocumentsCoverData)?.Rows Is Nothing Then
                        For Each rDataText As DataRow In ds.Tables(ConstcITDDocumentsCoverData)?.Rows
                            rDataText.Item(ConstMRNId) = MRNProv
                        Next
                    End If

                    If Not ds.Tables(ConstPreviousDocumentsData)?.Rows Is Nothing Then
                        For Each rDataText As DataRow In ds.Tables(ConstPreviousDocumentsData)?.Rows
                            rDataText.Item(ConstMRNId) = MRNProv
                        Next
                    End If

                    ' The three liquidation tables link through ConstNMRLIQ. The header's copy of
                    ' that column was cleared earlier.
                    If Not ds.Tables(ConstLiquidationData)?.Rows Is Nothing Then
                        For Each rDataText As DataRow In ds.Tables(ConstLiquidationData)?.Rows
                            rDataText.Item(ConstNMRLIQ) = MRNProv
                        Next
                    End If

                    If Not ds.Tables(ConstLiquidationMotiveData)?.Rows Is Nothing Then
                        For Each rDataText As DataRow In ds.Tables(ConstLiquidationMotiveData)?.Rows
                            rDataText.Item(ConstNMRLIQ) = MRNProv
                        Next
                    End If

                    If Not ds.Tables(ConstLiquidationMotiveAskedData)?.Rows Is Nothing Then
                        For Each rDataText As DataRow In ds.Tables(ConstLiquidationMotiveAskedData)?.Rows
                            rDataText.Item(ConstNMRLIQ) = MRNProv
                        Next
                    End If

                    ' Builds the set to save only from the tables that are present. Each one is
                    ' converted to its typed table through ConvertToDataTable, and any table not
                    ' named here is dropped.
                    Dim dsToSave As New DataSet
                    If Not ds.Tables(ConstDataClass) Is Nothing Then
                        dsToSave.Tables.Add(Me.Database.ConvertToDataTable(Of DDT)(ds.Tables(ConstDataClass)))
                    End If
                    If Not ds.Tables(ConstDataItem) Is Nothing Then
                        dsToSave.Tables.Add(Me.Database.ConvertToDataTable(Of ART)(ds.Tables(ConstDataItem)))
                    End If
                    If Not ds.Tables(ConstObservationHeaderData) Is Nothing Then
                        dsToSave.Tables.Add(Me.Database.ConvertToDataTable(Of CPL)(ds.Tables(ConstObservationHeaderData)))
                    End If
                    If Not ds.Tables(ConstConfirmationData) Is Nothing Then dsToSave.Tables.Add(Me.Database.ConvertToDataTable(Of SRG)(ds.Tables(ConstConfirmationData)))
                    If Not ds.Tables(ConstObservationData) Is Nothing Then dsToSave.Tables.Add(Me.Database.ConvertToDataTable(Of DVD)(ds.Tables(ConstObservationData)))
                    If Not ds.Tables(ConstTaxSummaryData) Is Nothing Then dsToSave.Tables.Add(Me.Database.ConvertToDataTable(Of SBT)(ds.Tables(ConstTaxSummaryData)))
                    If Not ds.Tables(ConstAdditionalReferenceData) Is Nothing Then dsToSave.Tables.Add(Me.Database.ConvertToDataTable(Of DCN)(ds.Tables(ConstAdditionalReferenceData)))
                    If Not ds.Tables(ConstParticipationData) Is Nothing Then dsToSave.Tables.Add(Me.Database.ConvertToDataTable(Of TRC)(ds.Tables(ConstParticipationData)))
                    If Not ds.Tables(ConstReferenceData) Is Nothing Then dsToSave.Tables.Add(Me.Database.ConvertToDataTable(Of BUL)(ds.Tables(ConstReferenceData)))
                    If Not ds.Tables(ConstCustomValueDeterminationData) Is Nothing Then
                        dsToSave.Tables.Add(Me.Database.ConvertToDataTable(Of CIB)(ds.Tables(ConstCustomValueDeterminationData)))
                    End If
                    If Not ds.Tables(ConstCustomValuesData) Is Nothing Then
                        dsToSave.Tables.Add(Me.Database.ConvertToDataTable(Of DIB)(ds.Tables(ConstCustomValuesData)))
                    End If

                    If Not ds.Tables(ConstcITDCertificateofRegimeData) Is Nothing Then
                        dsToSave.Tables.Add(Me.Database.ConvertToDataTable(Of CCM)(ds.Tables(ConstcITDCertificateofRegimeData)))
                    End If
                    If Not ds.Tables(ConstcITDDocumentsCoverData) Is Nothing Then
                        dsToSave.Tables.Add(Me.Database.ConvertToDataTable(Of DCM)(ds.Tables(ConstcITDDocumentsCoverData)))
                    End If

                    If Not ds.Tables(ConstPreviousDocumentsData) Is Nothing Then dsToSave.Tables.Add(Me.Database.ConvertToDataTable(Of TPR)(ds.Tables(ConstPreviousDocumentsData)))
                    If Not ds.Tables(ConstLiquidationData) Is Nothing Then dsToSave.Tables.Add(Me.Database.ConvertToDataTable(Of LIQ)(ds.Tables(ConstLiquidationData)))
                    If Not ds.Tables(ConstLiquidationMotiveData) Is Nothing Then dsToSave.Tables.Add(Me.Database.ConvertToDataTable(Of LIT)(ds.Tables(ConstLiquidationMotiveData)))
                    If Not ds.Tables(ConstLiquidationMotiveAskedData) Is Nothing Then dsToSave.Tables.Add(Me.Database.ConvertToDataTable(Of LQA)(ds.Tables(ConstLiquidationMotiveAskedData)))



                    ' Inserts all typed tables, then stores nextId as the last used number. If the
                    ' insert throws, the number is not recorded.
                    Me.Database.BulkInsert(dsToSave)
                    Me.Database.UpdateNroInt(nextId)

                    ' The success line includes the reference the rows were saved under, so the
                    ' user can find them.
                    result.AppendLine(item & " se descargo correctamente con el MRN Provision " & MRNProv)
                End If

            Next
            service = Nothing
            ' Chr(13) separates the heading from the accumulated per-key lines.
            ScreenUtils.ShowMessageInfo("Resultado de las descargas: " & Chr(13) & result.ToString)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the button's path, so the delete acts on the checked items and asks for the same
    ''' confirmation.
    ''' </summary>
    Private Sub EliminarRecursoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EliminarRecursoToolStripMenuItem.Click
        btnEliminar_Click(Nothing, EventArgs.Empty)
    End Sub

End Class
