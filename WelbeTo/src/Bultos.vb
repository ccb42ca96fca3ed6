' A Windows form that lists the transport-document records returned by BULService for one cuit,
' filters them as the user types, registers a new one, and sends checked rows to the stop and
' update calls. On load it queries the service on the UI thread and fills lvBUL through
' addItemsList. It then runs LoadDB on a background task to fill the two combos. addItemsList also
' stores lvItemsSaved, the unfiltered copy that the filter rebuilds the view from. After each
' action succeeds, the form queries the service again and refills the list.
Imports DraftReader

Public Class Bultos

    Private Property cuit As String
    Private Property aduana As String
    ''' <summary>
    ''' Holds every row that addItemsList built. txtFilter_TextChanged rebuilds lvBUL only from this
    ''' list, so a row added to lvBUL any other way disappears on the next filter change.
    ''' </summary>
    Private Property lvItemsSaved As New List(Of ListViewItem)
    Private ReadOnly _lvwColumnSorter As ListViewColumnSorter
    Private _db As Database

    Public Sub New(pCuit As String, pAduana As String)
        InitializeComponent()
        ' Created after InitializeComponent because the sorter is bound to lvBUL, which must
        ' already exist.
        _lvwColumnSorter = New ListViewColumnSorter(lvBUL)
        cuit = pCuit
        aduana = pAduana
        ' LoadDB uses this on a thread-pool thread, not on the UI thread.
        _db = New Database(AppGlobals.ConectionString, Logging.LogUtils.Logger(GetType(Bultos)))
    End Sub

    Private Async Sub Bultos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Activate()

            lblCuitDesp.Visible = True
            lblCuitDesp.Text = cuit
            lvBUL.Items.Clear()
            Dim documentosTransporte As List(Of jsonBultosConsultaTodos)

            Cursor = Cursors.WaitCursor
            Dim bulsvc As New BULService
            ' This call blocks the UI thread. If it throws, the catch block restores the cursor
            ' and closes the form.
            documentosTransporte = bulsvc.ConsultarBultos(cuit)
            Cursor = Cursors.Default

            ' An empty result only shows a message. The combos are still loaded below, so the user
            ' can register the first record.
            If documentosTransporte.Count = 0 Then
                ScreenUtils.ShowMessageInfo(My.Resources.MSJ_PRECARGARDOCUMENTOS)
            Else
                addItemsList(documentosTransporte)
            End If

            ' Any exception from LoadDB surfaces at this Await and reaches the catch block, which
            ' closes the form.
            Await ConsultarDB()
        Catch ex As Exception
            Cursor = Cursors.Default
            ScreenUtils.ShowMessageError(ex.Message)
            Close()
        End Try

    End Sub

    Private Sub txtFilter_TextChanged(sender As Object, e As EventArgs) Handles txtFilter.TextChanged
        Try
            lvBUL.BeginUpdate()

            lvBUL.Items.Clear()
            lvBUL.SelectedItems.Clear()

            If String.IsNullOrEmpty(txtFilter.Text) Then
                lvBUL.Items.AddRange(lvItemsSaved.ToArray())
            Else
                ' Searches the first column plus sub-items 1 to 6. Sub-item 7, the last-update
                ' time, is not searched. The indexes match the column order built in addItemsList.
                For Each item As ListViewItem In lvItemsSaved.FindAll(Function(lvi As ListViewItem) _
                 lvi.Text.ToUpper.Contains(txtFilter.Text) _
                 OrElse lvi.SubItems(1).Text.ToUpper.Contains(txtFilter.Text) _
                 OrElse lvi.SubItems(2).Text.ToUpper.Contains(txtFilter.Text) _
                 OrElse lvi.SubItems(3).Text.ToUpper.Contains(txtFilter.Text) _
                 OrElse lvi.SubItems(4).Text.ToUpper.Contains(txtFilter.Text) _
                 OrElse lvi.SubItems(5).Text.ToUpper.Contains(txtFilter.Text) _
                 OrElse lvi.SubItems(6).Text.ToUpper.Contains(txtFilter.Text)
                )
                    lvBUL.Items.Add(item)
                Next
            End If

            lvBUL.EndUpdate()
        Catch ex As Exception
            ScreenUtils.ShowMessageError(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Runs LoadDB through Task.Factory.StartNew so the database and service queries stay off the
    ''' UI thread. The result is always True.
    ''' </summary>
    Private Function ConsultarDB() As Task(Of Boolean)
        Return Task.Factory.StartNew(Function()
                                         Return LoadDB()
                                     End Function)
    End Function

    Private Function LoadDB() As Boolean
        Dim currentDay = _db.GetOperationDate

        'Cargo los datos
        ' COMBO ADUANA
        Dim aduanasvc = New AduanasService
        aduanasvc.setcombo(cboAduana, aduanasvc.FormatADU(aduanasvc.GetAduanas()), aduana)

        ' The NO_INGRESO query template takes the operation date in ISO form as its only
        ' placeholder.
        Dim paises As List(Of POR) = _db.QueryDB(Of POR)(String.Format(My.Resources.NO_INGRESO, currentDay.ToIso))

        Dim Ciudades As List(Of CIE) = _db.QueryDB(Of CIE)(My.Resources.TODOS_LOS_CIE)

        ' COMBO DOCUMENTO
        setCombo(cboDocumento, GlobalOrigenesCiudadesList(paises, Ciudades))

        Return True
    End Function

    Private Sub setCombo(pCombo As ComboBox, pDatos As List(Of Object))
        ' When called from LoadDB's background thread, the method re-enters itself on the UI
        ' thread through the synchronous Invoke. The second call then takes the Else branch.
        If Me.InvokeRequired Then
            Me.Invoke(Sub() setCombo(pCombo, pDatos))
        Else
            With pCombo
                .BeginUpdate()

                ' These resource strings must name properties of the Tuple elements built by
                ' GlobalOrigenesCiudadesList, or binding cannot find the display text and value.
                .DisplayMember = My.Resources.descripciontarifa
                .ValueMember = My.Resources.codigotarifa
                .Enabled = True
                .DataSource = If(pDatos.Count > 0, pDatos, Nothing)
                ' Leaves nothing selected, so the required validator in btnAceptar_Click forces an
                ' explicit choice.
                .SelectedIndex = -1

                .EndUpdate()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Each element is a Tuple of the code and the code combined with its description through the
    ''' _0__1 format. The List is returned as Object and passed into setCombo's List(Of Object)
    ''' parameter.
    ''' </summary>
    Private Function GlobalOrigenesCiudadesList(paises As List(Of POR), Ciudades As List(Of CIE)) As Object
        Dim lista As New List(Of Object)
        lista.AddRange(paises.Select(Function(pais As POR) (New Tuple(Of String, String)(pais.CPOR, String.Format(My.Resources._0__1, pais.CPOR, pais.LPOR)))))
        lista.AddRange(Ciudades.Select(Function(ciudad As CIE) (New Tuple(Of String, String)(ciudad.CCIE, String.Format(My.Resources._0__1, ciudad.CCIE, ciudad.LCIE)))))

        Return lista
    End Function

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Try

            ' AndAlso stops at the first failing check, in the order aduana, number, document.
            If ControlExtensions.ValidateCombobox(cboAduana, RequiredValidator1, True) _
                AndAlso ControlExtensions.ValidateTextbox(txtNumero, TextboxValidator1) _
                AndAlso ControlExtensions.ValidateCombobox(cboDocumento, RequiredValidator1, True) Then

                If ScreenUtils.ShowMessageQuestion(My.Resources.MSJ_PRECARGARDOCUMENTOS) = vbNo Then
                    Exit Sub
                End If

                Cursor = Cursors.WaitCursor
                Dim bulsrv As New BULService
                ' Passes the combos' SelectedValue, which for cboDocumento is the code from the
                ' bound Tuple.
                bulsrv.RegistrarTitulo(cboDocumento.SelectedValue, txtNumero.Text, txtMani.Text, cboAduana.SelectedValue, cuit, GetKitID.GetKITID(), b.Client.NroCliente)
                Cursor = Cursors.Default

                ScreenUtils.ShowMessageInfo(My.Resources.MSJ_BUL_AGREGADO)

                ' Clears the number and the document choice. It resets the aduana combo to the
                ' first item whose text starts with the constructor's aduana value. txtMani is
                ' left as it was.
                txtNumero.Text = Nothing
                cboDocumento.SelectedIndex = -1
                cboAduana.SelectedIndex = cboAduana.FindString(aduana)

                ' Clears the error marks the validators may have set, since the combos are reset
                ' in code.
                RequiredValidator1.ErrorProvider.SetError(cboAduana, Nothing)
                RequiredValidator1.ErrorProvider.SetError(cboDocumento, Nothing)

                Dim documentosTransporte As List(Of jsonBultosConsultaTodos) = bulsrv.ConsultarBultos(cuit)
                ' addItemsList replaces lvItemsSaved and shows every row, even if txtFilter still
                ' holds text.
                addItemsList(documentosTransporte)
            End If

        Catch ex1 As WelbeToException
            Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowMessageInfo(ex1.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowCriticalError(ex)
        End Try

    End Sub

    Private Sub addItemsList(documentosTransporte As List(Of jsonBultosConsultaTodos))
        lvBUL.Items.Clear()
        Dim item As ListViewItem
        ' Rows are ordered by document, then by number. Column positions 0, 1, 2 and 4 are read
        ' back by the stop and update handlers, so this order must not change.
        For Each xMani As jsonBultosConsultaTodos In documentosTransporte.OrderBy(Function(id) id.DocumentoTransporte).ThenBy(Function(doc) doc.NumeroTransporte)
            item = New ListViewItem(xMani.DocumentoTransporte)
            item.SubItems.Add(xMani.NumeroTransporte)
            item.SubItems.Add(xMani.ITITDECPER)
            item.SubItems.Add(xMani.EstadoManifiesto)
            item.SubItems.Add(xMani.Aduana)
            item.SubItems.Add(xMani.Deposito)
            ' Shows a placeholder when there is no arrival date. Otherwise it formats the date
            ' with the dategmt resource.
            item.SubItems.Add(If(Not xMani.FechaArribo.HasValue, My.Resources.message, xMani.FechaArribo.DateToString(My.Resources.dategmt)))
            item.SubItems.Add(If(xMani.FechaHoraUltimaActualizacionBUL.HasValue, xMani.FechaHoraUltimaActualizacionBUL.ToString, Nothing))

            lvBUL.Items.Add(item)
        Next
        ' The snapshot is taken after the loop, so it matches the freshly built and sorted view.
        lvItemsSaved = lvBUL.Items.Cast(Of ListViewItem).ToList
    End Sub

    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click

        Try

            Dim items As New List(Of ListViewItem)
            ' Only rows visible under the current filter can be checked, so hidden rows are never
            ' included.
            items = lvBUL.Items.Cast(Of ListViewItem).ToList.FindAll(Function(lvi As ListViewItem) lvi.Checked)
            If items.Count = 0 Then
                ScreenUtils.ShowMessageError(My.Resources.MSJ_SELECCIONARBUL)
                Exit Sub
            End If

            If ScreenUtils.ShowMessageQuestion(My.Resources.MSJ_PARARBULTOS) = vbNo Then
                Exit Sub
            End If

            Dim agregarHDR As String = Nothing

            ' Builds one line per checked row: document, the Comma resource, number, then the
            ' VBCrLf resource. Three checked rows give three lines in one string.
            For Each item As ListViewItem In lvBUL.Items.Cast(Of ListViewItem).ToList.FindAll(Function(lvi As ListViewItem) lvi.Checked)
                agregarHDR &= item.SubItems.Item(0).Text & My.Resources.Comma & item.SubItems.Item(1).Text & My.Resources.VBCrLf
            Next

            Cursor = Cursors.WaitCursor
            Dim bulsrv As New BULService
            ' All checked rows go to the service in a single call as that multi-line string.
            bulsrv.DetenerBultos(GetKitID.GetKITID(), agregarHDR)
            Cursor = Cursors.Default

            ScreenUtils.ShowMessageInfo(My.Resources.MSJ_PROCESANDO)

            Dim documentosTransporte As List(Of jsonBultosConsultaTodos) = bulsrv.ConsultarBultos(cuit)

            addItemsList(documentosTransporte)

        Catch ex As Exception
            Cursor = Cursors.Default
            ScreenUtils.ShowMessageError(ex.Message)
        End Try

    End Sub

    Private Sub btnActualizarBUL_Click(sender As Object, e As EventArgs) Handles btnActualizarBUL.Click

        Try

            Dim items As New List(Of ListViewItem)
            items = lvBUL.Items.Cast(Of ListViewItem).ToList.FindAll(Function(lvi As ListViewItem) lvi.Checked)
            ' Exactly one checked row is required, so the loop below runs once.
            If items.Count = 0 Then
                ScreenUtils.ShowMessageError(My.Resources.MSJ_SELECCIONARBUL)
                Exit Sub
            ElseIf items.Count > 1 Then
                ScreenUtils.ShowMessageError(My.Resources.MSJ_SELECCIONARBULEXISTENTES)
                Exit Sub
            End If

            If ScreenUtils.ShowMessageQuestion(My.Resources.MSJ_ELIMINARBUL) = vbNo Then
                Exit Sub
            End If

            Dim bulsrv As New BULService
            Cursor = Cursors.WaitCursor

            For Each item As ListViewItem In lvBUL.Items.Cast(Of ListViewItem).ToList.FindAll(Function(lvi As ListViewItem) lvi.Checked)
                ' Sends the document (column 0), number (column 1), sub-item 2 and the aduana
                ' (column 4) from the checked row.
                bulsrv.UpdateTitulo(item.SubItems.Item(0).Text, item.SubItems.Item(1).Text, item.SubItems.Item(2).Text, item.SubItems.Item(4).Text, cuit, GetKitID.GetKITID())

            Next
            Cursor = Cursors.Default

            ScreenUtils.ShowMessageInfo(My.Resources.MSJ_BULS_ELIMINADOS)

            ' Refills the list from the service so the shown rows reflect the update.
            Dim documentosTransporte As List(Of jsonBultosConsultaTodos) = bulsrv.ConsultarBultos(cuit)

            addItemsList(documentosTransporte)
        Catch ex As Exception
            Cursor = Cursors.Default
            ScreenUtils.ShowMessageError(ex.Message)
        End Try

    End Sub


End Class
