' Drives a form for registering certificate-of-origin XML files and managing the ones already
' stored on the server. The user picks XML files with one shared open dialog. Insert parses each
' file into a row of lvCodToRegister and keeps its raw bytes in the row's Tag. Save passes those
' rows to CertificateOfDigitalOriginService and can then submit them after an AFIPLogin dialog. A
' second tab loads every stored certificate into lvCOD; lvItemsSaved holds that full list so the
' text filter can rebuild the view, and the send, cancel and download buttons act on checked rows
' according to the state text in column 7.
Option Explicit On

Imports FontAwesome.Sharp

Public Class CertificateOfDigitalOrigin

    ''' <summary>
    ''' Value passed in through the constructor. It goes to the server queries, to the importer
    ''' lookup and into column 4 of each pending row.
    ''' </summary>
    Private certSist As String
    ''' <summary>
    ''' Importer ID read from the registry on Load. When it is set, the importer combo is fixed to
    ''' it and keeps its selection between inserts.
    ''' </summary>
    Private certImportador As String
    ''' <summary>
    ''' Keeps the sorters for both list views alive for the life of the form; each sorter is built
    ''' with its own ListView.
    ''' </summary>
    Private ReadOnly columnSorters As New List(Of ListViewColumnSorter)
    ''' <summary>
    ''' Shared between btnSelectFiles_Click and btnCODInsertar_Click, so Insert works on whatever
    ''' files were last picked here.
    ''' </summary>
    Private ofdlg As OpenFileDialog = New OpenFileDialog()

    ''' <summary>
    ''' Unfiltered rows produced by PopulateListView; txtFilter_TextChanged rebuilds lvCOD from this
    ''' list, so it must be refreshed whenever the server data is reloaded.
    ''' </summary>
    Private Property lvItemsSaved As New List(Of ListViewItem)

    Sub New(ByVal pCuit As String)
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        columnSorters.Add(New ListViewColumnSorter(lvCOD))
        columnSorters.Add(New ListViewColumnSorter(lvCodToRegister))
        Me.certSist = pCuit
    End Sub

    Private Sub btnSelectFiles_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnSelectFiles.Click
        Try
            ' Clears the previous name so that a new selection does not start from the last picked
            ' file.
            ofdlg.FileName = Nothing
            ofdlg.Filter = "XML|*.xml"
            ofdlg.Multiselect = True

            Dim result As DialogResult = ofdlg.ShowDialog()

            If result = DialogResult.OK Then

                ' Reveals the importer and reference inputs only after a successful pick;
                ' controlador hides them again once the pending list is empty.
                lblImpo.Visible = True
                cboImporter.Visible = True
                lblRef.Visible = True
                txtRef.Visible = True
                btnCODInsertar.Visible = True

                ' With an importer set in the registry, the combo is moved to the matching entry
                ' and locked, so every insert uses that importer.
                If Not String.IsNullOrEmpty(certImportador) Then
                    cboImporter.SelectedIndex = cboImporter.FindString(certImportador)
                    cboImporter.Enabled = False
                End If

            End If

        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnCODInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCODInsertar.Click
        Try

            ' Insert runs only when an importer is chosen; the loop then reads ofdlg.FileNames, so
            ' the file selection must happen first.
            If ControlExtensions.ValidateCombobox(cboImporter, Me.RequiredValidator1, True) Then

                Dim resultado As MsgBoxResult

                ' Both FileNames and SafeFileNames come from the same dialog; SafeFileNames holds
                ' just the file name, which serves as the row key.
                For intCont As Integer = 0 To ofdlg.FileNames.Length - 1

                    Dim lvI As ListViewItem = lvCodToRegister.SearchByKey(ofdlg.SafeFileNames(intCont))

                    ' A file name not yet in the list is added without asking; an existing one
                    ' needs the user's Yes, and on No that file is skipped and the old row stays.
                    If IsNothing(lvI) Then
                        resultado = MsgBoxResult.Yes
                    Else
                        resultado = ScreenUtils.ShowMessageQuestion("El COD ya se cuentra en la lista. Desea actualizarlo ?")
                    End If

                    If resultado = MsgBoxResult.Yes Then

                        If Not (IsNothing(lvI)) Then
                            lvCodToRegister.Items.Remove(lvI)
                        End If

                        ' The raw bytes are kept in the row's Tag for later saving and exporting;
                        ' the XML text is read again separately below for parsing.
                        Dim fs As System.IO.FileStream = System.IO.File.OpenRead(ofdlg.FileNames(intCont))
                        Dim bytes(fs.Length - 1) As Byte

                        fs.Read(bytes, 0, bytes.Length)
                        fs.Close()

                        Dim codEnvelope As Envelope

                        ' A parse failure becomes a WelbeToException that names the file. It ends
                        ' the whole loop, and rows already added by earlier files stay in the
                        ' list.
                        Try
                            codEnvelope = XMLParser.ParseXML(Of Envelope)(System.IO.File.ReadAllText(ofdlg.FileNames(intCont)))
                        Catch ex As Exception
                            Throw New WelbeToException(SharedWords.CODExtraerDatos, ofdlg.FileNames(intCont))
                        End Try

                        ' Column layout of lvCodToRegister: 0 file name, 1 certificate ID, 2
                        ' exporter country, 3 importer name from the XML, 4 certSist, 5 importer
                        ' value, 6 importer name from the combo, 7 reference, 8 certificate date,
                        ' 9 exporter name, 10 full path. btnSave_Click and btnDownloadCOD_Click
                        ' read these indexes.
                        lvI = New ListViewItem(ofdlg.SafeFileNames(intCont))
                        lvI.SubItems.Add(codEnvelope.CertOrigin.CODEH.CertificationEH.CertificateID)
                        ' FormA18 is used when present and FormA35 otherwise; the same choice is
                        ' repeated for the importer name and the exporter name.
                        lvI.SubItems.Add(If(codEnvelope.CertOrigin.CODEH.CODExporter.COD.FormA18 Is Nothing, codEnvelope.CertOrigin.CODEH.CODExporter.COD.FormA35.Exporter.ExporterCountry, codEnvelope.CertOrigin.CODEH.CODExporter.COD.FormA18.Exporter.ExporterCountry))
                        lvI.SubItems.Add(If(codEnvelope.CertOrigin.CODEH.CODExporter.COD.FormA18 Is Nothing, codEnvelope.CertOrigin.CODEH.CODExporter.COD.FormA35.Importer.ImporterBusinessName, codEnvelope.CertOrigin.CODEH.CODExporter.COD.FormA18.Importer.ImporterBusinessName))
                        lvI.SubItems.Add(Me.certSist)
                        lvI.SubItems.Add(cboImporter.SelectedValue)
                        Dim importerText As String = cboImporter.SelectedItem.text.ToString
                        ' Strips the "value (" prefix and the trailing ")" from the combo text
                        ' built by GetImportadores. For example, text "30111 (ABC)" has the prefix
                        ' "30111 (" with length 7 and a total length of 11, so Substring(7,
                        ' 11-7-1=3) gives "ABC".
                        Dim importerPrefix As String = String.Format("{0} (", cboImporter.SelectedValue)
                        lvI.SubItems.Add(importerText.Substring(importerPrefix.Length, importerText.Length - importerPrefix.Length - 1))
                        lvI.SubItems.Add(txtRef.Text)
                        lvI.SubItems.Add(codEnvelope.CertOrigin.CODEH.CertificationEH.CertificateDate)
                        lvI.SubItems.Add(If(codEnvelope.CertOrigin.CODEH.CODExporter.COD.FormA18 Is Nothing, codEnvelope.CertOrigin.CODEH.CODExporter.COD.FormA35.Exporter.ExporterBusinessName, codEnvelope.CertOrigin.CODEH.CODExporter.COD.FormA18.Exporter.ExporterBusinessName))
                        lvI.SubItems.Add(ofdlg.FileNames(intCont))
                        lvI.Tag = bytes
                        lvCodToRegister.Items.Add(lvI)

                    End If

                Next

                ' Without a registry importer the combo is cleared after each insert, so the next
                ' batch needs a fresh choice.
                If String.IsNullOrEmpty(certImportador) Then
                    cboImporter.SelectedIndex = -1
                End If

                txtRef.Clear()

                ' Once files have been inserted, the controls that act on the pending list are
                ' shown.
                btnCODEliminar.Visible = True
                lvCodToRegister.Visible = True
                btnSave.Visible = True
                btnDownloadCOD.Visible = True

            End If

        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnCODEliminar_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnCODEliminar.Click

        If lvCodToRegister.Items.Count = 0 Then
            Exit Sub
        End If

        ' When nothing is selected the first row is selected, so each click removes exactly one
        ' row, by default the top one.
        If lvCodToRegister.SelectedIndices.Count = 0 Then
            lvCodToRegister.Items(0).Selected = True
        End If

        lvCodToRegister.Items.RemoveAt(lvCodToRegister.SelectedIndices(0))

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnSave.Click
        Try

            ' Any answer other than No counts as consent. The loop below registers the rows one at
            ' a time, and an exception from the service stops the loop partway.
            If lvCodToRegister.Items.Count > 0 AndAlso ScreenUtils.ShowMessageQuestion("Desea guardar los certificados indicados ?") <> MsgBoxResult.No Then

                Me.Cursor = Cursors.WaitCursor

                Dim service As New CertificateOfDigitalOriginService
                Dim lstCertificateID As New List(Of String)

                For Each lvI As ListViewItem In lvCodToRegister.Items
                    ' Arguments are taken by column index: ID(1), date(8), exporter country(2),
                    ' exporter name(9), importer name from XML(3), certSist(4), importer value(5),
                    ' reference(7), and the raw file bytes from Tag. Column 6 is not sent.
                    service.RegistrarCertificadoOrigenDigital(lvI.SubItems(1).Text, lvI.SubItems(8).Text, lvI.SubItems(2).Text, lvI.SubItems(9).Text, lvI.SubItems(3).Text, lvI.SubItems(4).Text, lvI.SubItems(5).Text, lvI.SubItems(7).Text, DirectCast(lvI.Tag, Byte()))
                    ' The IDs are collected so that the optional send step below can still name
                    ' these certificates after the list is cleared.
                    lstCertificateID.Add(lvI.SubItems(1).Text)
                Next

                Me.Cursor = Cursors.Default

                ' The pending list is cleared before the send question, so declining or failing
                ' the send does not re-register these files.
                lvCodToRegister.Items.Clear()

                controlador()

                ScreenUtils.ShowMessageInfo("Los certificados se han guardado correctamente en el servidor.")

                If ScreenUtils.ShowMessageQuestion("Desea proceder con el envío a AFIP ?") = MsgBoxResult.No Then
                    Exit Sub
                End If

                Me.Cursor = Cursors.WaitCursor

                Dim sessionActives As String() = service.GetSessionActivesForKitID()

                Me.Cursor = Cursors.Default

                Dim frmAfipLogin As New AFIPLogin()

                frmAfipLogin.ShowDialog(sessionActives, False)

                ' The send is abandoned when no user was entered, or when there are no active
                ' sessions and no token was given.
                If String.IsNullOrEmpty(frmAfipLogin.User) OrElse (sessionActives.Length = 0 AndAlso String.IsNullOrEmpty(frmAfipLogin.Token)) Then
                    ScreenUtils.ShowMessageInfo(SharedWords.CODNOEnviadosAAFIP)
                    Exit Sub
                End If

                ' Certificate IDs travel as one string joined with SharedWords.Pipeline;
                ' btnSendAfip_Click and btnStop_Click build the same format.
                Dim certficateIDs As String = String.Join(SharedWords.Pipeline, lstCertificateID)
                Me.Cursor = Cursors.WaitCursor

                service.EnviarAFIPCOD(frmAfipLogin.User, frmAfipLogin.Clave, frmAfipLogin.Token, certficateIDs)

                Me.Cursor = Cursors.Default

                ScreenUtils.ShowMessageInfo(SharedWords.CODsEnviadosAAFIP)

            End If

        Catch appEx As WelbeToException
            Me.Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowMessageInfo(appEx.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub TabControl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl.SelectedIndexChanged

        ' Select Case True runs only the first case whose condition holds, so a tab switch either
        ' resets the register tab or reloads the query tab.
        Select Case True

            Case TabControl.SelectedTab.Equals(tpRegistrarCOD)
                controlador()

            Case TabControl.SelectedTab.Equals(tpConsultarCOD)
                ConsultarTodosLosCOD()

        End Select

    End Sub

    Private Sub controlador()
        Try

            ' Hides the input and list controls only when nothing is pending; with rows present it
            ' leaves the current visibility unchanged.
            If lvCodToRegister.Items.Count = 0 Then

                lblImpo.Visible = False
                cboImporter.Visible = False
                lblRef.Visible = False
                txtRef.Visible = False
                lvCodToRegister.Visible = False
                btnCODEliminar.Visible = False
                btnCODInsertar.Visible = False
                btnDownloadCOD.Visible = False
            End If

        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub ConsultarTodosLosCOD()
        Try

            Me.Cursor = Cursors.WaitCursor
            Dim service As New CertificateOfDigitalOriginService()
            ' Queries every stored certificate for certSist and shows them with the most recent
            ' FechaEstado first; rows whose FechaEstado is Nothing sort last in this descending
            ' order.
            Dim lista = service.ConsultarTodosLosCOD(certSist)
            Me.Cursor = Cursors.Default

            PopulateListView(lista.OrderByDescending(Function(e) e.FechaEstado).ToList)

        Catch appEx As WelbeToException
            Me.Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowMessageInfo(appEx.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Async Sub PopulateListView(ByVal pLista As List(Of jsonCODConsultarTodos))

        ' Builds one ListViewItem per record and stores the returned rows in lvItemsSaved. Because
        ' this is an Async Sub, the caller does not wait for the list to be filled.
        lvItemsSaved = Await ListViewFastPpPopulate.PopulateListView(lvCOD, Function(e As jsonCODConsultarTodos)
                                                                              Dim item As New ListViewItem()
                                                                              If e IsNot Nothing Then
                                                                                  ' Column layout of lvCOD: 0 ID, 1 exporter country,
                                                                                  ' 2 exporter name, 3 reference, 4 CUITDespachante, 5
                                                                                  ' CUITImpoExpo, 6 upload date, 7 state, 8 state
                                                                                  ' date, 9 presentation date, 10 IDTransaccion. The
                                                                                  ' handlers below read state from column 7 and
                                                                                  ' download keys from columns 4 and 10.
                                                                                  item = New ListViewItem(e.CertificateID?.ToString)
                                                                                  item.SubItems.Add(e.ExporterCountry?.ToString)
                                                                                  item.SubItems.Add(e.ExporterBusinessName?.ToString)
                                                                                  item.SubItems.Add(e.Referencia?.ToString)
                                                                                  item.SubItems.Add(e.CUITDespachante?.ToString)
                                                                                  item.SubItems.Add(e.CUITImpoExpo?.ToString)
                                                                                  item.SubItems.Add(If(Not (e.FechaSubidaSIF.HasValue), SharedWords.NullString, DraftReader.Extensions.DateToString(e.FechaSubidaSIF.ToString, SharedWords.DateFormat)))
                                                                                  item.SubItems.Add(e.Estado?.ToString)
                                                                                  item.SubItems.Add(If(Not (e.FechaEstado.HasValue), SharedWords.NullString, DraftReader.Extensions.DateToString(e.FechaEstado.ToString, SharedWords.DateFormat)))
                                                                                  item.SubItems.Add(If(Not (e.FechaHoraPresentacionAFIP.HasValue), SharedWords.NullString, DraftReader.Extensions.DateToString(e.FechaHoraPresentacionAFIP.ToString, SharedWords.DateFormat)))
                                                                                  item.SubItems.Add(e.IDTransaccion?.ToString)
                                                                                  ' The error text kept in Tag is shown by
                                                                                  ' lvCOD_DoubleClick for rows in the
                                                                                  ' registration-error state.
                                                                                  item.Tag = e.Errores?.ToString
                                                                                  Return item
                                                                              Else
                                                                                  Return Nothing
                                                                              End If
                                                                          End Function, pLista.OrderByDescending(Function(e) e.FechaEstado).ToList)
    End Sub

    Private Sub lvCOD_DoubleClick(sender As Object, e As EventArgs) Handles lvCOD.DoubleClick
        ' A double-click opens the error viewer only for a row in the C_ESTADOREGERROR state; all
        ' other rows do nothing.
        If lvCOD.SelectedItems.Count > 0 AndAlso SharedWords.C_ESTADOREGERROR.Equals(lvCOD.SelectedItems(0).SubItems(7).Text) Then
            Dim frmErrors As New ShowCODErrors

            frmErrors.ShowDialog(lvCOD.SelectedItems(0).SubItems(0).Text, CType(lvCOD.SelectedItems(0).Tag, String), SharedWords.ErroresRegistroCODString)
        End If
    End Sub

    Private Sub btnSendAfip_Click(sender As Object, e As EventArgs) Handles btnSendAfip.Click
        Try

            Dim ListAux As List(Of ListViewItem) = lvCOD.Items.Cast(Of ListViewItem).ToList

            Dim ListSelected As List(Of ListViewItem) = ListAux.FindAll(Function(l) l.Checked)

            ' Any checked row whose state is not C_SINESTADO or C_ESTADOREGERROR rejects the whole
            ' batch. For example, three checked rows where one is C_ESTADOENVIADO show the error,
            ' and nothing is sent.
            If ListSelected.FindAll(Function(l) Not SharedWords.C_SINESTADO.Equals(l.SubItems(7).Text) AndAlso Not SharedWords.C_ESTADOREGERROR.Equals(l.SubItems(7).Text)).Count > 0 Then
                ScreenUtils.ShowMessageError(SharedWords.CodsInvalidosParaEnviarAAFIP)
                Exit Sub
            End If

            ' After the check above, this filter keeps every checked row, so the count test below
            ' in effect catches the case where no row is checked.
            ListSelected = ListSelected.FindAll(Function(l) SharedWords.C_SINESTADO.Equals(l.SubItems(7).Text) OrElse SharedWords.C_ESTADOREGERROR.Equals(l.SubItems(7).Text))

            If ListSelected.Count = 0 Then
                ScreenUtils.ShowMessageError(SharedWords.NoHaySeleccionadosCodSinEnviarAAFIP)
                Exit Sub
            End If

            If ScreenUtils.ShowMessageQuestion(SharedWords.CertificadosOrigenDigitalAEnviarAAFIP) = MsgBoxResult.No Then
                Exit Sub
            End If

            Dim service As New CertificateOfDigitalOriginService()

            Me.Cursor = Cursors.WaitCursor

            Dim sessionActives As String() = service.GetSessionActivesForKitID()

            Me.Cursor = Cursors.Default

            Dim frmAfipLogin As New AFIPLogin()

            frmAfipLogin.ShowDialog(sessionActives, False)

            ' Same login rule as in btnSave_Click: a user is required, and a token is required
            ' when no session is active.
            If String.IsNullOrEmpty(frmAfipLogin.User) OrElse (sessionActives.Length = 0 AndAlso String.IsNullOrEmpty(frmAfipLogin.Token)) Then
                ScreenUtils.ShowMessageInfo(SharedWords.CODNOEnviadosAAFIP)
                Exit Sub
            End If

            Dim certficateIDs As String = String.Join(SharedWords.Pipeline, ListSelected.Select(Function(l) l.Text).ToList)
            Me.Cursor = Cursors.WaitCursor

            service.EnviarAFIPCOD(frmAfipLogin.User, frmAfipLogin.Clave, frmAfipLogin.Token, certficateIDs)

            ' Reloads from the server after sending so that column 7 shows the new states.
            ConsultarTodosLosCOD()

            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo(SharedWords.CODsEnviadosAAFIP)

        Catch appEx As WelbeToException
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo(appEx.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        Try

            Dim ListAux As List(Of ListViewItem) = lvCOD.Items.Cast(Of ListViewItem).ToList
            Dim ListSelected As List(Of ListViewItem) = ListAux.FindAll(Function(l) l.Checked)

            ' Cancelling is allowed only for rows that are still C_SINESTADO; one checked row in
            ' any other state blocks the whole batch.
            If ListSelected.FindAll(Function(l) Not SharedWords.C_SINESTADO.Equals(l.SubItems(7).Text)).Count > 0 Then
                ScreenUtils.ShowMessageError(SharedWords.CODsInvalidosParaAnular)
                Exit Sub
            End If

            ListSelected = ListSelected.FindAll(Function(l) SharedWords.C_SINESTADO.Equals(l.SubItems(7).Text))

            If ListSelected.Count = 0 Then
                ScreenUtils.ShowMessageError(SharedWords.NoHaSidoSeleccionadoNingunCODParaBorrar)
                Exit Sub
            End If

            If ScreenUtils.ShowMessageQuestion(SharedWords.DesearRealmenteAnularCertificadosPermanentemente) = MsgBoxResult.No Then
                Exit Sub
            End If

            Dim ids As String = String.Join(SharedWords.Pipeline, ListSelected.Select(Function(l) l.Text).ToList)

            Me.Cursor = Cursors.WaitCursor

            Dim service As New CertificateOfDigitalOriginService()

            ' Cancels the checked certificates in one call with the pipe-joined IDs, then reloads
            ' the list to reflect the removal.
            service.BorrarCOD(ids)

            Me.Cursor = Cursors.Default

            ConsultarTodosLosCOD()

            ScreenUtils.ShowMessageInfo(SharedWords.CodsAnuladosCorrectamente)

        Catch appEx As WelbeToException
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo(appEx.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageError(ex.Message)
        End Try
    End Sub

    Private Sub btnDownloadCOD_Click(sender As Object, e As EventArgs) Handles btnDownloadCOD.Click

        Try

            ' Exports the pending, unsaved list (lvCodToRegister), not the server list shown in
            ' lvCOD.
            If lvCodToRegister.Items.Count = 0 Then
                ScreenUtils.ShowMessageInfo(SharedWords.NadaQueExportar)
                Exit Sub
            End If

            Dim saveDialog As New SaveFileDialog With {.Filter = SharedWords.XmlFilesFilter, .Title = SharedWords.SeleccionarAbrirArchivo, .FileName = SharedWords.NombreArchivoParaExportarCertificadoOrigenDigital}
            Dim resultadoSave As DialogResult = saveDialog.ShowDialog

            If Not DialogResult.OK.Equals(resultadoSave) Then
                Exit Sub
            End If

            If ScreenUtils.ShowMessageQuestion(SharedWords.DeseaGenerarUnExportable) = MsgBoxResult.No Then
                Exit Sub
            End If

            Dim lstCodsVis As New List(Of CODVisualizar)

            For intCont As Integer = 0 To lvCodToRegister.Items.Count - 1

                ' Rows whose source file (column 10) no longer exists on disk are skipped. The
                ' exported content comes from the bytes captured at insert time, not from a fresh
                ' read of the file.
                If IO.File.Exists(lvCodToRegister.Items(intCont).SubItems(10).Text) Then

                    lstCodsVis.Add(New CODVisualizar With {
                    .CertificateID = lvCodToRegister.Items(intCont).SubItems(1).Text,
                    .CuitDespachante = certSist,
                    .File = System.Convert.ToBase64String(DirectCast(lvCodToRegister.Items(intCont).Tag, Byte()))
                    })
                End If
            Next

            Me.Cursor = Cursors.WaitCursor

            Dim servicefv As New CertificateOfDigitalOriginService()

            ' The list passed here can be empty if every source file has disappeared; it is still
            ' handed to the service.
            servicefv.VisualizarCertificadoOrigenDigital(saveDialog.FileName, lstCodsVis)

            Me.Cursor = Cursors.Default

            ScreenUtils.ShowMessageInfo(SharedWords.Socket856ExportadoCorrectamente)

        Catch appEx As WelbeToException
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo(appEx.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageError(ex.Message)
        End Try

    End Sub

    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.Click
        Try

            Dim ListSelected As New List(Of ListViewItem)
            Dim ListAux As List(Of ListViewItem) = lvCOD.Items.Cast(Of ListViewItem).ToList

            ListSelected = ListAux.FindAll(Function(l) l.Checked)

            If ListSelected.Count = 0 Then
                ScreenUtils.ShowMessageError("No ha sido seleccionado ningún COD para descargar.")
                Exit Sub
            End If

            ' Download requires every checked row to be C_ESTADOENVIADO; one row in another state
            ' cancels the whole request.
            If ListSelected.FindAll(Function(l) Not SharedWords.C_ESTADOENVIADO.Equals(l.SubItems(7).Text)).Count > 0 Then
                ScreenUtils.ShowMessageError("Los COD seleccionados no pueden descargarse en su estado actual.")
                Exit Sub
            End If

            ListSelected = ListSelected.FindAll(Function(l) SharedWords.C_ESTADOENVIADO.Equals(l.SubItems(7).Text))

            If ListSelected.Count = 0 Then
                ScreenUtils.ShowMessageError("Los COD seleccionados no pueden descargarse en su estado actual.")
                Exit Sub
            End If

            If ScreenUtils.ShowMessageQuestion("Desea descargar los certificados seleccionados ?") = MsgBoxResult.No Then
                Exit Sub
            End If

            Dim descargado As Boolean = False

            ' Each certificate gets its own save dialog. Cancelling one skips only that file, and
            ' descargado records whether at least one was saved.
            For intCont As Integer = 0 To ListSelected.Count - 1

                Dim saveDialog As New SaveFileDialog With {.Filter = "PDF|*.pdf", .Title = String.Format("Guardar COD {0}", ListSelected(intCont).SubItems(0).Text), .FileName = String.Format("COD_{0}.pdf", ListSelected(intCont).SubItems(0).Text)}
                Dim resultadoSave As DialogResult = saveDialog.ShowDialog

                If DialogResult.OK.Equals(resultadoSave) Then
                    Me.Cursor = Cursors.WaitCursor

                    Dim service As New CertificateOfDigitalOriginService()

                    ' The PDF is requested by column 4 (CUITDespachante) and column 10
                    ' (IDTransaccion), and is written to the chosen path.
                    service.DescargarCOD(ListSelected(intCont).SubItems(4).Text, ListSelected(intCont).SubItems(10).Text, saveDialog.FileName)

                    Me.Cursor = Cursors.Default
                    descargado = True
                End If
            Next

            If descargado Then
                ScreenUtils.ShowMessageInfo("Los certificados se han descargado correctamente.")
            End If

        Catch appEx As WelbeToException
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo(appEx.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageError(ex.Message)
        End Try
    End Sub

    Private Sub btnShowStatus_Click(sender As System.Object, ByVal e As EventArgs) Handles btnShowStatus.Click
        Dim frmShowInfo As New ShowInfo

        frmShowInfo.ShowDialog(SharedWords.NotasAcercaEstadoCodString, createInfoString)
    End Sub

    ''' <summary>
    ''' Legend for the state values, shown by btnShowStatus_Click; it is fixed text and is not built
    ''' from the SharedWords state constants.
    ''' </summary>
    Private Function createInfoString() As String
        Dim strTexto As New Text.StringBuilder

        strTexto.AppendLine("SIN ESTADO: En espera de carga en AFIP.")
        strTexto.AppendLine("ERROR EN EL REGISTRO: Revisar los errores y realizar una nueva carga a AFIP.")
        strTexto.AppendLine("REGISTRADO: Proceso completado exitosamente.")
        strTexto.AppendLine("INVALIDADO: Corregir y cargar a AFIP nuevamente.")
        strTexto.AppendLine("EN ADUANA: Actualmente está siendo auditado por Aduana.")

        Return strTexto.ToString()
    End Function

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ConsultarTodosLosCOD()
    End Sub

    Private Sub txtFilter_TextChanged(sender As Object, e As EventArgs) Handles txtFilter.TextChanged

        Try
            ' BeginUpdate/EndUpdate group the clear and re-add into a single redraw. The rows
            ' added come from lvItemsSaved, so a reload from the server also resets the filtered
            ' view.
            lvCOD.BeginUpdate()
            lvCOD.Items.Clear()
            lvCOD.SelectedItems.Clear()

            ' An empty filter restores every saved row; otherwise a row is kept when any of
            ' columns 0–10 contains the filter text.
            If String.IsNullOrEmpty(txtFilter.Text) Then
                lvCOD.Items.AddRange(lvItemsSaved.ToArray())
            Else
                ' Item text is upper-cased before the match, while the filter text is used exactly
                ' as typed.
                For Each itm As ListViewItem In lvItemsSaved.FindAll(Function(x) x.Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                                               x.SubItems(1).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                                               x.SubItems(2).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                                               x.SubItems(3).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                                               x.SubItems(4).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                                               x.SubItems(5).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                                               x.SubItems(6).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                                               x.SubItems(7).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                                               x.SubItems(8).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                                               x.SubItems(9).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                                               x.SubItems(10).Text.ToUpper.Contains(txtFilter.Text))
                    lvCOD.Items.Add(itm)
                Next
            End If

            lvCOD.EndUpdate()
        Catch ex As Exception
            ScreenUtils.ShowMessageError(ex.Message)
        End Try
    End Sub

    Private Sub CertificateOfDigitalOrigin_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            ' Fills the importer combo from the server, then reads the fixed importer from the
            ' registry. Any failure shows the message and closes the form.
            LoadComboFromAnotherCombo(cboImporter, GetImportadores())
            certImportador = RegistryConfig.GetValue(RegistryConfig.RegistrySection.General, cfImporterID, Nothing)
        Catch ex As Exception
            ScreenUtils.ShowMessageError(ex.Message)
            Me.Close()
        End Try
    End Sub

    Private Sub LoadComboFromAnotherCombo(ByVal cboDestino As ComboBox, ByVal strListaOrigen As List(Of Object), Optional ByVal itemSelected As Integer = -1)
        ' When called off the UI thread, the call is re-run on it through Invoke and this call
        ' returns.
        If InvokeRequired Then
            Invoke(Sub() LoadComboFromAnotherCombo(cboDestino, strListaOrigen))
            Exit Sub
        End If

        With cboDestino
            .BeginUpdate()
            ' "text" and "value" match the property names of the anonymous objects built in
            ' GetImportadores.
            .DisplayMember = "text"
            .ValueMember = "value"
            .Enabled = True
            ' An empty source list unbinds the combo instead of binding an empty list.
            .DataSource = If((strListaOrigen.Count > 0), strListaOrigen, Nothing)
            .SelectedIndex = itemSelected
            .EndUpdate()
        End With

    End Sub

    Private Function GetImportadores() As Object

        Dim service As New IMPOService
        Dim relaciones As List(Of jsonIMPOConsultaConOperaciones) = service.ConsultarRelaciones(certSist)
        Dim listImportadores As List(Of Object) = New List(Of Object)

        If relaciones.Count > 0 Then
            ' Takes one entry per importer ID in RazonSocial order. The display text "id
            ' (RazonSocial)" uses the first relation found for that ID, and btnCODInsertar_Click
            ' depends on this format when it parses the text.
            For Each cuit In (From c In relaciones
                              Order By c.RazonSocial
                              Select c.CuitImportador).Distinct()

                listImportadores.Add(New With {.value = cuit, .text = String.Format("{0} ({1})", cuit, relaciones.Find(Function(n) n.CuitImportador = cuit)?.RazonSocial)})

            Next
        End If

        Return listImportadores

    End Function

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        ' Exports the server-side list (lvCOD), not the pending registration list.
        lvCOD.ExportToCsv(SharedWords.ArchivoExportableCertificadosDeOrigenDigital, Nothing)

    End Sub
End Class
