''' <summary>
''' Lets a user paste worksheet lines into one of several tabs, preview them as parsed rows, and
''' then write those rows to the database for the record identified by iddt. Each tab follows the
''' same two-step cycle. A Procesar handler clears its list, rejects empty text, passes the text's
''' lines to a new UpdateFromWorksheet that builds ListViewItems, and clears the text box. The
''' matching Aplicar handler needs a non-empty preview and a confirmation, has UpdateFromWorksheet
''' turn the previewed items into queries, runs them on the shared connection, and clears the list.
''' The connection and OperationDate are set once in the constructor and reused by every handler, so
''' Aplicar always writes what Procesar last produced, never the raw text.
''' </summary>
Public Class UpdateCsv
    ''' <summary>
    ''' Identifies the record every parse and query call works on. The cancellations parse takes the
    ''' four characters starting at zero-based index 5, so the value must be at least nine
    ''' characters long there or Substring throws.
    ''' </summary>
    Private Property iddt As String
    ''' <summary>
    ''' Read from the database once, in the constructor, and passed to the autoliquidation, CPL and
    ''' documents parsers; a change in the database is not seen until a new form is built.
    ''' </summary>
    Private Property OperationDate As DateTime
    ''' <summary>
    ''' Holds the sorters built for six of the list views; lvFacturas and lvDocumentos get none
    ''' here.
    ''' </summary>
    Private ReadOnly ctrolBOrdenar As New List(Of ListViewColumnSorter)
    ''' <summary>
    ''' Created in the constructor and shared by every Aplicar handler and by the initial date
    ''' lookup.
    ''' </summary>
    Private connection As DraftReader.Database
    ''' <summary>
    ''' Stays False until the first adjustment parse sets it; Aplicar cannot read it earlier because
    ''' its empty-list guard stops it until a parse has filled lvAjuste.
    ''' </summary>
    Private ajusteInc As Boolean

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New(pIDDT As String)
        InitializeComponent()

        ' The sorters are built after InitializeComponent because the list views they wrap only
        ' exist once the designer code has run.
        ctrolBOrdenar.Add(New ListViewColumnSorter(lvAutoliq))
        ctrolBOrdenar.Add(New ListViewColumnSorter(lvPac))
        ctrolBOrdenar.Add(New ListViewColumnSorter(lvCancelaciones))
        ctrolBOrdenar.Add(New ListViewColumnSorter(lvCPL))
        ctrolBOrdenar.Add(New ListViewColumnSorter(lvAjuste))
        ctrolBOrdenar.Add(New ListViewColumnSorter(lvPesoNeto))
        iddt = pIDDT
        ' If the connection or the date lookup throws, the exception leaves the constructor and no
        ' form instance is produced.
        connection = New DraftReader.Database(AppGlobals.ConectionString, Logging.LogUtils.Logger(GetType(UpdateCsv)))
        OperationDate = connection.GetOperationDate()
    End Sub

#Region "Metodos Botones"
    Private Sub btnProcesarAuto_Click(sender As Object, e As EventArgs) Handles btnProcesarAuto.Click
        Try
            ' Clearing first means that an empty or failing input leaves no stale preview behind
            ' for Aplicar to write.
            lvAutoliq.Items.Clear()
            If String.IsNullOrEmpty(txtAutoLiq.Text) Then
                ScreenUtils.ShowMessageError(CallalinResources.MsgDocTextEmpty)
                Return
            End If

            Cursor = Cursors.WaitCursor
            Dim procesaObject As UpdateFromWorksheet = New UpdateFromWorksheet()
            ' Lines gives one string per line of the text box, and the returned items are turned
            ' into an array for AddRange.
            lvAutoliq.Items.AddRange(procesaObject.ProcessAutoLiquidation(iddt, OperationDate, txtAutoLiq.Lines).ToArray())
            ' The text is cleared only after a successful parse; on an exception this line is
            ' skipped, so the pasted text stays for correction.
            txtAutoLiq.Clear()
            ' Column 4 is widened to 74 pixels once rows exist; Aplicar sets it back to 0, hiding
            ' it while the list is empty.
            lvAutoliq.Columns(4).Width = 74
            Cursor = Cursors.Default
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            lvAutoliq.Items.Clear()
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            lvAutoliq.Items.Clear()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnAplicarAuto_Click(sender As Object, e As EventArgs) Handles btnAplicarAuto.Click
        Try
            ' Without a preview there is nothing to turn into queries, so the handler stops before
            ' asking for confirmation.
            If lvAutoliq.Items.Count = 0 Then
                ScreenUtils.ShowMessageError(CallalinResources.MsgDocNoLines)
                Return
            End If
            ' Only a No answer aborts; any other result goes ahead with the write.
            If ScreenUtils.ShowMessageQuestion(CallalinResources.MsgDocApplyConfirm) = MsgBoxResult.No Then Return
            ' The lock state is captured before the write; when it is True the record is selected
            ' again in DDTInnerList after the write succeeds.
            Dim flagAbierto As Boolean = DDTUtils.IsDDTLocked(iddt, False)
            Cursor = Cursors.WaitCursor
            Dim procesaObject As UpdateFromWorksheet = New UpdateFromWorksheet()
            ' Queries come from the list items, not the text box. If ModifyInDB throws, the
            ' clearing below is skipped and the preview stays for another attempt.
            connection.ModifyInDB(procesaObject.GenerateQuerysAutoLiquidation(iddt, lvAutoliq.Items))
            lvAutoliq.Items.Clear()
            ' Hides the column that processing made visible, restoring the empty-list layout.
            lvAutoliq.Columns(4).Width = 0
            Cursor = Cursors.Default

            If flagAbierto Then
                DDTUtils.DDTInnerList.SelectDDT(iddt, False)
            End If
            ScreenUtils.ShowMessageInfo(CallalinResources.MsgDocApplyOK)
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            ' Activate returns focus to this form before the message box is shown.
            Activate()
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnProcesarPac_Click(sender As Object, e As EventArgs) Handles btnProcesarPac.Click
        Try
            lvPac.Items.Clear()
            If String.IsNullOrEmpty(txtPac.Text) Then
                ScreenUtils.ShowMessageError(CallalinResources.MsgDocTextEmpty)
                Return
            End If

            Cursor = Cursors.WaitCursor
            Dim procesaObject As UpdateFromWorksheet = New UpdateFromWorksheet()
            ' Unlike autoliquidation, this parser gets no OperationDate, only iddt and the lines.
            lvPac.Items.AddRange(procesaObject.ProcessPacOrigen(iddt, txtPac.Lines).ToArray())
            txtPac.Clear()
            Cursor = Cursors.Default
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            lvPac.Items.Clear()
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            lvPac.Items.Clear()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnAplicarPac_Click(sender As Object, e As EventArgs) Handles btnAplicarPac.Click
        Try
            If lvPac.Items.Count = 0 Then
                ScreenUtils.ShowMessageError(CallalinResources.MsgDocNoLinesPac)
                Return
            End If
            If ScreenUtils.ShowMessageQuestion(CallalinResources.MsgDocApplyConfirm) = MsgBoxResult.No Then Return
            Dim flagAbierto As Boolean = DDTUtils.IsDDTLocked(iddt, False)
            Cursor = Cursors.WaitCursor
            Dim procesaObject As UpdateFromWorksheet = New UpdateFromWorksheet()
            ' Same apply sequence as autoliquidation, except that no column width is reset
            ' afterwards.
            connection.ModifyInDB(procesaObject.GenerateQuerysPac(iddt, lvPac.Items))
            lvPac.Items.Clear()
            Cursor = Cursors.Default
            If flagAbierto Then
                DDTUtils.DDTInnerList.SelectDDT(iddt, False)
            End If
            ScreenUtils.ShowMessageInfo(CallalinResources.MsgDocApplyOK)
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnProcesarCancelaciones_Click(sender As Object, e As EventArgs) Handles btnProcesarCancelaciones.Click
        Try
            lvCancelaciones.Items.Clear()
            If String.IsNullOrEmpty(txtCancelaciones.Text) Then
                ScreenUtils.ShowMessageError(CallalinResources.MsgDocTextEmpty)
                Return
            End If

            ' This check runs before the wait cursor is set. A False result from CancelaItems
            ' stops the handler with a message, and nothing is parsed.
            Dim leeArchivo As LeeArchivoInterfaz = New LeeArchivoInterfaz()
            ' For a nine-character iddt, indices 5 through 8, the last four characters, are
            ' passed.
            If Not leeArchivo.CancelaItems(iddt.Substring(5, 4)) Then
                ScreenUtils.ShowMessageError(CallalinResources.MsgDocCannotDeleteCSV)
                Return
            End If

            Cursor = Cursors.WaitCursor
            Dim procesaObject As UpdateFromWorksheet = New UpdateFromWorksheet()
            lvCancelaciones.Items.AddRange(procesaObject.ProcessCancelations(iddt, txtCancelaciones.Lines).ToArray())
            txtCancelaciones.Clear()
            Cursor = Cursors.Default
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            lvCancelaciones.Items.Clear()
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            lvCancelaciones.Items.Clear()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnAplicarCancelaciones_Click(sender As Object, e As EventArgs) Handles btnAplicarCancelaciones.Click
        Try
            If lvCancelaciones.Items.Count = 0 Then
                ScreenUtils.ShowMessageError(CallalinResources.MsgDocNoLinesCancelations)
                Return
            End If
            If ScreenUtils.ShowMessageQuestion(CallalinResources.MsgDocApplyConfirm) = MsgBoxResult.No Then Return
            Dim flagAbierto As Boolean = DDTUtils.IsDDTLocked(iddt, False)
            Cursor = Cursors.WaitCursor
            Dim procesaObject As UpdateFromWorksheet = New UpdateFromWorksheet()
            ' The cancellation queries are built from the previewed items only; the CancelaItems
            ' check from the parse step is not repeated here.
            connection.ModifyInDB(procesaObject.GenerateQuerysCancelations(iddt, lvCancelaciones.Items))
            lvCancelaciones.Items.Clear()
            Cursor = Cursors.Default
            If flagAbierto Then
                DDTUtils.DDTInnerList.SelectDDT(iddt, False)
            End If
            ScreenUtils.ShowMessageInfo(CallalinResources.MsgDocApplyOK)
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnProcesarFacturas_Click(sender As Object, e As EventArgs) Handles btnProcesarFacturas.Click
        Try
            lvFacturas.Items.Clear()
            If String.IsNullOrEmpty(txtFacturas.Text) Then
                ScreenUtils.ShowMessageError(CallalinResources.MsgDocTextEmpty)
                Return
            End If

            Cursor = Cursors.WaitCursor
            Dim procesaObject As UpdateFromWorksheet = New UpdateFromWorksheet()
            ' This parser takes only the lines; iddt first comes into play when the queries are
            ' generated.
            lvFacturas.Items.AddRange(procesaObject.ProcessFactures(txtFacturas.Lines).ToArray())
            txtFacturas.Clear()
            Cursor = Cursors.Default
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            lvFacturas.Items.Clear()
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            lvFacturas.Items.Clear()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnAplicarFacturas_Click(sender As Object, e As EventArgs) Handles btnAplicarFacturas.Click
        Try
            If lvFacturas.Items.Count = 0 Then
                ScreenUtils.ShowMessageError(CallalinResources.MsgDocNoLinesInvoices)
                Return
            End If
            If ScreenUtils.ShowMessageQuestion(CallalinResources.MsgDocApplyConfirm) = MsgBoxResult.No Then Return
            ' This tab passes True to IsDDTLocked, where the other tabs pass False, and passes the
            ' same True to SelectDDT below.
            Dim flagAbierto As Boolean = DDTUtils.IsDDTLocked(iddt, True)
            Cursor = Cursors.WaitCursor
            Dim procesaObject As UpdateFromWorksheet = New UpdateFromWorksheet()
            connection.ModifyInDB(procesaObject.GenerateQuerysFactures(iddt, lvFacturas.Items))
            lvFacturas.Items.Clear()
            Cursor = Cursors.Default
            If flagAbierto Then
                DDTUtils.DDTInnerList.SelectDDT(iddt, True)
            End If
            ' Only this apply path calls Activate on success, so the confirmation message appears
            ' over this form.
            Activate()
            ScreenUtils.ShowMessageInfo(CallalinResources.MsgDocApplyOK)
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnProcesarCPL_Click(sender As Object, e As EventArgs) Handles btnProcesarCPL.Click
        Try
            lvCPL.Items.Clear()
            If String.IsNullOrEmpty(txtCPL.Text) Then
                ScreenUtils.ShowMessageError(CallalinResources.MsgDocTextEmpty)
                Return
            End If

            Cursor = Cursors.WaitCursor
            Dim procesaObject As UpdateFromWorksheet = New UpdateFromWorksheet()
            ' CPL lines can be pasted by hand or filled into txtCPL by the Estampillas button;
            ' either way they go through this parser.
            lvCPL.Items.AddRange(procesaObject.ProcessInfoCPL(iddt, OperationDate, txtCPL.Lines).ToArray())
            txtCPL.Clear()
            Cursor = Cursors.Default
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            lvCPL.Items.Clear()
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            lvCPL.Items.Clear()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnEstampillas_Click(sender As Object, e As EventArgs) Handles btnEstampillas.Click
        Try
            ' The CPL text is cleared before the request, so the generated text replaces, and does
            ' not append to, whatever was there.
            txtCPL.Clear()
            Cursor = Cursors.WaitCursor
            Dim procesaObject As UpdateFromWorksheet = New UpdateFromWorksheet()
            ' returnValue is typed Object and read late bound: Item1 the stamps, Item2 the lines.
            Dim returnValue As Object = procesaObject.GenerateInfoEstampillas(iddt)
            Cursor = Cursors.Default

            ' A Nothing result ends the handler silently and leaves txtCPL empty; the cursor has
            ' already been reset.
            If returnValue Is Nothing Then Return
            txtCPL.Text = returnValue.Item2
            ' The message is formatted with Item1 as its placeholder value; the lines put in
            ' txtCPL still need Procesar and Aplicar to reach the database.
            ScreenUtils.ShowMessageInfo(String.Format(CallalinResources.MsgStampedObtained, returnValue.Item1))
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            txtCPL.Clear()
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            txtCPL.Clear()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnAplicarCPL_Click(sender As Object, e As EventArgs) Handles btnAplicarCPL.Click
        Try
            If lvCPL.Items.Count = 0 Then
                ScreenUtils.ShowMessageError(CallalinResources.MsgDocNoLinesCPL)
                Return
            End If
            If ScreenUtils.ShowMessageQuestion(CallalinResources.MsgDocApplyConfirm) = MsgBoxResult.No Then Return
            Dim flagAbierto As Boolean = DDTUtils.IsDDTLocked(iddt, False)
            Cursor = Cursors.WaitCursor
            Dim procesaObject As UpdateFromWorksheet = New UpdateFromWorksheet()
            ' Writes the rows parsed into lvCPL, whichever way the text was produced.
            connection.ModifyInDB(procesaObject.GenerateQuerysInfoCPL(iddt, lvCPL.Items))
            lvCPL.Items.Clear()
            Cursor = Cursors.Default
            If flagAbierto Then
                DDTUtils.DDTInnerList.SelectDDT(iddt, False)
            End If
            ScreenUtils.ShowMessageInfo(CallalinResources.MsgDocApplyOK)
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnProcesarAjuste_Click(sender As Object, e As EventArgs) Handles btnProcesarAjuste.Click
        Try
            lvAjuste.Items.Clear()
            If String.IsNullOrEmpty(txtAjuste.Text) Then
                ScreenUtils.ShowMessageError(CallalinResources.MsgDocTextEmpty)
                Return
            End If

            Cursor = Cursors.WaitCursor
            Dim procesaObject As UpdateFromWorksheet = New UpdateFromWorksheet()
            ' The Incentivables/Descontables choice is read when parsing and kept, so Aplicar
            ' writes the rows under the same mode they were parsed with.
            ajusteInc = rbInc.Checked
            ' The checked state is stored before parsing so that it matches the rows now in
            ' lvAjuste.
            lvAjuste.Items.AddRange(procesaObject.ProcessAjustes(iddt, ajusteInc, txtAjuste.Lines).ToArray())
            txtAjuste.Clear()
            Cursor = Cursors.Default
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            lvAjuste.Items.Clear()
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            lvAjuste.Items.Clear()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnAplicarAjuste_Click(sender As Object, e As EventArgs) Handles btnAplicarAjuste.Click
        Try
            If lvAjuste.Items.Count = 0 Then
                ScreenUtils.ShowMessageError(CallalinResources.MsgDocNoLinesAdjustments)
                Return
            End If
            ' Adjustments use the shared confirmation text; only net weights have a confirmation
            ' message of their own.
            If ScreenUtils.ShowMessageQuestion(CallalinResources.MsgDocApplyConfirm) = MsgBoxResult.No Then Return
            Dim flagAbierto As Boolean = DDTUtils.IsDDTLocked(iddt, False)
            Cursor = Cursors.WaitCursor
            Dim procesaObject As UpdateFromWorksheet = New UpdateFromWorksheet()
            ' The mode is taken from the parse, not read again at apply time.
            connection.ModifyInDB(procesaObject.GenerateQuerysAjustes(iddt, ajusteInc, lvAjuste.Items))
            lvAjuste.Items.Clear()
            Cursor = Cursors.Default
            If flagAbierto Then
                DDTUtils.DDTInnerList.SelectDDT(iddt, False)
            End If
            ScreenUtils.ShowMessageInfo(CallalinResources.MsgDocApplyOK)
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnProcesarPesoNeto_Click(sender As Object, e As EventArgs) Handles btnProcesarPesoNeto.Click
        Try
            lvPesoNeto.Items.Clear()
            If String.IsNullOrEmpty(txtPesoNeto.Text) Then
                ScreenUtils.ShowMessageError(CallalinResources.MsgDocTextEmpty)
                Return
            End If

            Cursor = Cursors.WaitCursor
            Dim procesaObject As UpdateFromWorksheet = New UpdateFromWorksheet()
            ' Parsed with iddt and the lines only; no date is involved.
            lvPesoNeto.Items.AddRange(procesaObject.ProcessPesoNeto(iddt, txtPesoNeto.Lines).ToArray())
            txtPesoNeto.Clear()
            Cursor = Cursors.Default
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            lvPesoNeto.Items.Clear()
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            lvPesoNeto.Items.Clear()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnAplicarPesoNeto_Click(sender As Object, e As EventArgs) Handles btnAplicarPesoNeto.Click
        Try
            If lvPesoNeto.Items.Count = 0 Then
                ScreenUtils.ShowMessageError(CallalinResources.MsgDocNoLinesNetWeights)
                Return
            End If
            ' Net weights ask for confirmation with their own message instead of the shared one.
            If ScreenUtils.ShowMessageQuestion(CallalinResources.MsgDocApplyNetWeightsConfirm) = MsgBoxResult.No Then Return
            Dim flagAbierto As Boolean = DDTUtils.IsDDTLocked(iddt, False)
            Cursor = Cursors.WaitCursor
            Dim procesaObject As UpdateFromWorksheet = New UpdateFromWorksheet()
            ' Same write sequence as the other tabs; on failure the list is kept for another
            ' attempt.
            connection.ModifyInDB(procesaObject.GenerateQuerysPesoNeto(iddt, lvPesoNeto.Items))
            lvPesoNeto.Items.Clear()
            Cursor = Cursors.Default
            If flagAbierto Then
                Dim source As System.Threading.CancellationTokenSource = New System.Threading.CancellationTokenSource()
                DDTUtils.DDTInnerList.SelectDDT(iddt, False)
            End If
            ScreenUtils.ShowMessageInfo(CallalinResources.MsgDocApplyOK)
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub rbDed_CheckedChanged(sender As Object, e As EventArgs) Handles rbDed.CheckedChanged
        ' CheckedChanged fires on both buttons when the choice flips, and only the one that became
        ' checked renames column 1, so the header matches the current mode.
        If rbDed.Checked AndAlso lvAjuste.Columns IsNot Nothing AndAlso lvAjuste.Columns.Count > 0 Then
            lvAjuste.Columns(1).Text = CallalinResources.LvCodCantidad
        End If
    End Sub

    Private Sub rbInc_CheckedChanged(sender As Object, e As EventArgs) Handles rbInc.CheckedChanged
        ' Sets the header for the Incentivables mode; the previewed rows are not parsed again, and
        ' Aplicar still uses the mode they were parsed with.
        If rbInc.Checked AndAlso lvAjuste.Columns IsNot Nothing AndAlso lvAjuste.Columns.Count > 0 Then
            lvAjuste.Columns(1).Text = CallalinResources.LvCodOrQty
        End If
    End Sub

    Private Sub btnProcesarDocumentos_Click(sender As Object, e As EventArgs) Handles btnProcesarDocumentos.Click
        Try
            lvDocumentos.Items.Clear()
            If String.IsNullOrEmpty(txtDocumentos.Text) Then
                ScreenUtils.ShowMessageError(CallalinResources.MsgDocTextEmpty)
                Return
            End If

            Cursor = Cursors.WaitCursor
            Dim procesaObject As UpdateFromWorksheet = New UpdateFromWorksheet()
            ' Documents are parsed with OperationDate, like autoliquidation and CPL.
            lvDocumentos.Items.AddRange(procesaObject.ProcessInfoDVD(iddt, OperationDate, txtDocumentos.Lines).ToArray())
            txtDocumentos.Clear()
            Cursor = Cursors.Default
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            lvDocumentos.Items.Clear()
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            lvDocumentos.Items.Clear()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnAplicarDocumentos_Click(sender As Object, e As EventArgs) Handles btnAplicarDocumentos.Click
        Try
            If lvDocumentos.Items.Count = 0 Then
                ScreenUtils.ShowMessageError(CallalinResources.MsgDocNoLinesDocuments)
                Return
            End If
            If ScreenUtils.ShowMessageQuestion(CallalinResources.MsgDocApplyConfirm) = MsgBoxResult.No Then Return
            Dim flagAbierto As Boolean = DDTUtils.IsDDTLocked(iddt, False)
            Cursor = Cursors.WaitCursor
            Dim procesaObject As UpdateFromWorksheet = New UpdateFromWorksheet()
            ' Uses GenerateQuerysInfoDOC on the items parsed by ProcessInfoDVD.
            connection.ModifyInDB(procesaObject.GenerateQuerysInfoDOC(iddt, lvDocumentos.Items))
            lvDocumentos.Items.Clear()
            Cursor = Cursors.Default
            If flagAbierto Then
                DDTUtils.DDTInnerList.SelectDDT(iddt, False)
            End If
            ScreenUtils.ShowMessageInfo(CallalinResources.MsgDocApplyOK)
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub
#End Region

    Private Sub UpdateCsv_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When the flag is off, the documents tab page is taken out of the tpCancelaciones tab
        ' control before the form is shown, so its buttons cannot be reached.
        If Not FormPrincipalBase.MostrarDocumentos Then
            tpCancelaciones.TabPages.Remove(tpDocumentos)
        End If
    End Sub

End Class
