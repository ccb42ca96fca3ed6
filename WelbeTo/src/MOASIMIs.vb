' Windows form that takes a CUIT and an aduana, lets the user query declarations through
' SIMIService, lists them in lvSIMI and acts on the listed rows. On load, the filter combos are
' filled from database tables (aduanas and estados), from IMPOService relations (importers) and
' from a fixed list (intervenciones), and the date range is set to the last 30 days.
' BtConsultar_Click validates the filters and builds the IDDT list. Populate then turns each
' declaration into a row of 30 cells with per-cell colouring and keeps those rows in lvItemsSaved.
' The text filter, the export, the double-click detail and the LNA presentation all read those
' rows, and several of them rely on fixed cell positions, so the column order built in Populate
' must stay in step with them.
Imports System.Text.RegularExpressions
Imports DraftReader

Public Class MOASIMIs

#Region "Attributes"

    ''' <summary>
    ''' Set once by the constructor; shown in lblCuitDesp, sent to IMPOService and SIMIService, and
    ''' passed on to PresentLNA.
    ''' </summary>
    Private Property cuit As String
    ''' <summary>
    ''' Set by the constructor and read only when opening PresentLNA.
    ''' </summary>
    Private Property aduana As String
    ''' <summary>
    ''' Full set of rows produced by the last Populate call; SetSearchFilter rebuilds lvSIMI from
    ''' it, so filtering never queries again and an empty filter restores every row.
    ''' </summary>
    Private Property lvItemsSaved As New List(Of ListViewItem)

    ''' <summary>
    ''' Sorter bound to lvSIMI; it is created after InitializeComponent because the list view only
    ''' exists once the designer code has run.
    ''' </summary>
    Private ReadOnly lvwColumnSorter As ListViewColumnSorter
    ''' <summary>
    ''' Database access used by LoadCombos for the operation date and the two lookup queries.
    ''' </summary>
    Dim db As Database

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Stores the CUIT and aduana before Load runs, because MOASIMIs_Load and ImporterList read
    ''' cuit.
    ''' </summary>
    Public Sub New(ByVal pCuit As String, ByVal pAduana As String)
        MyBase.New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        lvwColumnSorter = New ListViewColumnSorter(Me.lvSIMI)
        Me.cuit = pCuit
        Me.aduana = pAduana

        db = New Database(AppGlobals.ConectionString, Logging.LogUtils.Logger(GetType(Bultos)))
    End Sub

    ''' <summary>
    ''' Prepares the form before it is first shown; any failure while loading combos or calling
    ''' services shows the message and closes the form, so the user never works with half-filled
    ''' filters.
    ''' </summary>
    Private Sub MOASIMIs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.lblCuitDesp.Text = cuit
            Me.lblCuitDesp.Visible = True
            ' The LNA presentation button stays enabled only when the security flag is True.
            If Not AppSecurity.btnPresentarLNAVisibility = True Then
                Me.btnPresentarLNA.Enabled = False
            End If

            LoadCombos()

            ' Dates
            Me.dtpFDesde.Value = Now().AddDays(-30)
            Me.dtpFDesde.MaxDate = Now()
            Me.dtpFHasta.Value = Now()
            Me.dtpFHasta.MinDate = Now().AddDays(-30)

            AddHandler dtpFDesde.ValueChanged, AddressOf dtpFDesde_ValueChanged
            AddHandler dtpFHasta.ValueChanged, AddressOf dtpFHasta_ValueChanged

        Catch ex As Exception
            ShowMessageError(ex.Message)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the four filter combos. The aduanas query puts the operation date from the database,
    ''' formatted with ToIso, between CBDDESAN and CBDHASAN, and keeps only rows whose LBUR does not
    ''' contain CARGAS. The estados query leaves out the 'SIN ESPECIFICAR' row.
    ''' </summary>
    Private Sub LoadCombos()
        Dim fecha As Date = db.GetOperationDate()
        Dim QUERY_ADUANAS As String = $"SELECT * FROM BUR  WHERE (CBDDESAN) <> '0' AND CBDDESAN IS NOT NULL AND (CBDHASAN) = '0' AND (LBUR) NOT LIKE '%CARGAS%' AND '{fecha.ToIso()}' BETWEEN CBDDESAN AND CBDHASAN"
        Dim QUERY_ESTADOS As String = "SELECT * FROM PTR WHERE (LPTRNAT) <> 'SIN ESPECIFICAR'"

        Dim ciListaTablasAduanas As List(Of BUR) = db.QueryDB(Of BUR)(QUERY_ADUANAS)
        Dim ciListaTablasEstados As List(Of PTR) = db.QueryDB(Of PTR)(QUERY_ESTADOS)
        ' Aduana and estado entries show the code with its description through
        ' STR_RS_XXXX_XX_XX_XX_XX_XX_XX_XX, while the code alone is the key.
        InitCombobox(Me.cboAduana, AduanasList(ciListaTablasAduanas))
        InitCombobox(Me.cboEstado, EstadosList(ciListaTablasEstados))
        InitCombobox(Me.cboImporter, ImporterList())
        InitCombobox(cboIntervencion, IntervencionList)
    End Sub

    ''' <summary>
    ''' Binds a list of KeyValuePair objects so that SelectedValue yields the Key, which
    ''' BtConsultar_Click sends to the service. An empty list leaves the combo without a data
    ''' source. SelectedIndex = -1 starts with nothing chosen, so the required validators fail until
    ''' the user picks a value. BeginUpdate and EndUpdate wrap the changes so the combo repaints
    ''' once.
    ''' </summary>
    Private Sub InitCombobox(cmb As ComboBox, data As List(Of Object))
        cmb.BeginUpdate()
        cmb.DisplayMember = "Name"
        cmb.ValueMember = "Key"
        cmb.Enabled = True
        cmb.DataSource = If(data.Count > 0, data, Nothing)
        cmb.SelectedIndex = -1
        cmb.EndUpdate()
    End Sub

    ''' <summary>
    ''' Fixed list of eight options whose key and text are the same constant, so the value sent to
    ''' the service is exactly what the user sees.
    ''' </summary>
    Private Function IntervencionList()
        Return New List(Of Object)() From {
                                    New Generic.KeyValuePair(Of String, String)(STR_INTERVENCIONES_01,
                                                          STR_INTERVENCIONES_01),
                                    New Generic.KeyValuePair(Of String, String)(STR_INTERVENCIONES_02,
                                                          STR_INTERVENCIONES_02),
                                    New Generic.KeyValuePair(Of String, String)(STR_INTERVENCIONES_03,
                                                          STR_INTERVENCIONES_03),
                                    New Generic.KeyValuePair(Of String, String)(STR_INTERVENCIONES_04,
                                                          STR_INTERVENCIONES_04),
                                    New Generic.KeyValuePair(Of String, String)(STR_INTERVENCIONES_05,
                                                          STR_INTERVENCIONES_05),
                                    New Generic.KeyValuePair(Of String, String)(STR_INTERVENCIONES_06,
                                                          STR_INTERVENCIONES_06),
                                    New Generic.KeyValuePair(Of String, String)(STR_INTERVENCIONES_07,
                                                          STR_INTERVENCIONES_07),
                                    New Generic.KeyValuePair(Of String, String)(STR_INTERVENCIONES_08,
                                                          STR_INTERVENCIONES_08)
                                        }
    End Function

    ''' <summary>
    ''' Builds one entry per distinct importer CUIT related to cuit, taken in RazonSocial order.
    ''' Each entry's text joins the CUIT with the RazonSocial of the first record found for that
    ''' CUIT, so an importer that the service returns several times appears once. An empty service
    ''' result gives an empty list, which InitCombobox turns into an unbound combo.
    ''' </summary>
    Private Function ImporterList()
        Dim impoService As New IMPOService()
        Dim imposList As List(Of jsonIMPOConsultaConOperaciones) = impoService.ConsultarRelaciones(cuit)

        Dim dataList = New List(Of Object)()

        If imposList.Count > 0 Then
            For Each importerCuit In imposList.OrderBy(Function(e) e.RazonSocial) _
                                       .Select(Function(e) e.CuitImportador) _
                                       .Distinct()

                dataList.Add(New Generic.KeyValuePair(Of String, String)(importerCuit,
                        String.Format(STR_RS_XXXX_XX_XX_XX_XX_XX_XX_XX,
                                      importerCuit,
                                      imposList.Find(Function(e) e.CuitImportador = importerCuit)?.RazonSocial)))
            Next
        End If
        Return dataList
    End Function

    ''' <summary>
    ''' Projects each BUR row to a pair keyed by CBUR and shown as CBUR with LBUR; CObj is needed
    ''' because InitCombobox takes a List(Of Object).
    ''' </summary>
    Private Function AduanasList(list As List(Of BUR))
        Dim rtn As New List(Of Object)()
        rtn.AddRange(From _obj In list Select CObj(New Generic.KeyValuePair(Of String, String)(_obj.CBUR, String.Format(STR_RS_XXXX_XX_XX_XX_XX_XX_XX_XX, _obj.CBUR, _obj.LBUR))))
        Return rtn
    End Function

    ''' <summary>
    ''' Same projection for PTR rows, keyed by CPTRNAT and shown as CPTRNAT with LPTRNAT.
    ''' </summary>
    Private Function EstadosList(list As List(Of PTR))
        Dim rtn As New List(Of Object)()
        rtn.AddRange(From _obj In list Select CObj(New Generic.KeyValuePair(Of String, String)(_obj.CPTRNAT, String.Format(STR_RS_XXXX_XX_XX_XX_XX_XX_XX_XX, _obj.CPTRNAT, _obj.LPTRNAT))))
        Return rtn
    End Function

#End Region

#Region "Methods"

    ''' <summary>
    ''' Keeps the range ordered. Moving the start past the end drags the end along, and the end's
    ''' minimum then follows the new start. Example: with the end on the 10th, choosing the 15th as
    ''' start sets the end to the 15th and forbids earlier end dates.
    ''' </summary>
    Private Sub dtpFDesde_ValueChanged(sender As Object, e As EventArgs) Handles dtpFDesde.ValueChanged
        If Me.dtpFHasta.Value < Me.dtpFDesde.Value Then
            Me.dtpFHasta.Value = Me.dtpFDesde.Value
        End If
        Me.dtpFHasta.MinDate = Me.dtpFDesde.Value
    End Sub

    ''' <summary>
    ''' Mirror of the start handler: an end earlier than the start pulls the start back, and the
    ''' start's maximum follows the end, so the start can't be picked after it.
    ''' </summary>
    Private Sub dtpFHasta_ValueChanged(sender As Object, e As EventArgs) Handles dtpFHasta.ValueChanged
        If Me.dtpFDesde.Value > Me.dtpFHasta.Value Then
            Me.dtpFDesde.Value = Me.dtpFHasta.Value
        End If
        Me.dtpFDesde.MaxDate = Me.dtpFHasta.Value
    End Sub

    ''' <summary>
    ''' Runs a query. It clears the previous rows and the last-update labels, validates the four
    ''' combos, checks the IDDT input or the date span, calls SIMIService, and fills the list only
    ''' when declarations come back. A WelbeToException is shown as an info message and any other
    ''' exception as a critical error; both paths restore the cursor and bring the form to the
    ''' front.
    ''' </summary>
    Private Sub BtConsultar_Click(sender As Object, e As EventArgs) Handles btnConsultar.Click
        Try
            Me.lvSIMI.Items.Clear()
            Me.lblFecha.Visible = False
            Me.lblFechaUltimaActualizacion.Visible = False
            Me.lblFechaUltimaActualizacion.Text = String.Empty

            ' Each combo is validated on its own line before the results are combined, so all four
            ' validators run and every missing selection is flagged in one pass.
            Dim ok1 As Boolean = cboImporter.ValidateCombobox(RequiredValidator1, False)
            Dim ok2 As Boolean = cboAduana.ValidateCombobox(RequiredValidator1, False)
            Dim ok3 As Boolean = cboEstado.ValidateCombobox(RequiredValidator1, False)
            Dim ok4 As Boolean = cboIntervencion.ValidateCombobox(RequiredValidator1, False)

            If ok1 And ok2 And ok3 And ok4 Then
                Dim iddss As String = Nothing

                ' Check Date difference
                If String.IsNullOrEmpty(txtIDDT.Text) And DateDiff(DateInterval.Day, Me.dtpFDesde.Value, Me.dtpFHasta.Value) > 92 Then
                    Throw New WelbeToException(STR_DATE_DIFF)
                End If

                ' Each non-blank line is trimmed and must match REGEXP_IDDT; the first line that
                ' fails aborts the query and is named in the message. Valid lines are joined with
                ' STR_Pipe after each one, so lines A and B give A, separator, B, separator. With
                ' no valid lines, iddss stays Nothing.
                If txtIDDT.Text IsNot Nothing And Not String.IsNullOrEmpty(txtIDDT.Text) Then

                    For Each lineOfCode As String In txtIDDT.Lines
                        If Not String.IsNullOrEmpty(lineOfCode.Trim) Then
                            If Not Regex.IsMatch(lineOfCode.Trim, REGEXP_IDDT) Then
                                Throw New WelbeToException(String.Format(STR_INVALID_IDDT, lineOfCode.Trim))
                            Else
                                iddss = iddss & lineOfCode.Trim & STR_Pipe
                            End If
                        End If
                    Next
                End If

                Me.Cursor = Cursors.WaitCursor

                Dim simiService As New SIMIService()
                ' Dates are sent as strings in DEFAULT_DATE_SHORT_FORMAT, and the combo filters as
                ' the keys selected through ValueMember.
                Dim simi = simiService.ConsSIMIS(Me.dtpFDesde.Value.DateToString(DEFAULT_DATE_SHORT_FORMAT),
                                                 Me.dtpFHasta.Value.DateToString(DEFAULT_DATE_SHORT_FORMAT),
                                                 Me.cuit,
                                                 CStr(Me.cboEstado.SelectedValue),
                                                 CStr(Me.cboAduana.SelectedValue),
                                                 CStr(Me.cboImporter.SelectedValue),
                                                 CStr(Me.cboIntervencion.SelectedValue),
                                                 iddss)

                ' With no declarations, the list stays empty and the last-update labels stay
                ' hidden from the clearing above. A FechaHoraUltimaActualizacion without a value
                ' shows an empty label.
                If simi.Declarations.Count > 0 Then
                    Populate(simi.Declarations)
                    Me.lblFecha.Visible = True
                    Me.lblFechaUltimaActualizacion.Visible = True
                    Me.lblFechaUltimaActualizacion.Text = If(simi.FechaHoraUltimaActualizacion.HasValue, simi.FechaHoraUltimaActualizacion.DateToString(DEFAULT_DATE_TIME_FORMAT), String.Empty)
                End If

                ' Reached only when no exception was thrown; the Catch blocks restore the cursor
                ' otherwise.
                Me.Cursor = Cursors.Default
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
    ''' Makes a deadline cell bold orange when the state is neither ESTADO_SIMI_01 nor
    ''' ESTADO_SIMI_02 and that deadline falls before the SIMI due date. A Nothing deadline leaves
    ''' the cell as it is. Populate calls this for the LNA, LA and DJCP cells, each time passing the
    ''' cell it has just added.
    ''' </summary>
    Private Sub SetBackColorFechaYEstado(estadoSimi As String, relDateSimi As Date, relDateLna As Date?, ByRef relDateLnaSubItem As ListViewItem.ListViewSubItem)
        If estadoSimi <> ESTADO_SIMI_01 AndAlso
            estadoSimi <> ESTADO_SIMI_02 Then
            If relDateLna IsNot Nothing AndAlso relDateLna < relDateSimi Then
                relDateLnaSubItem.ForeColor = Color.Orange
                relDateLnaSubItem.Font = New Font(relDateLnaSubItem.Font, FontStyle.Bold)
            End If
        End If
    End Sub

    ' Colorea Rojo si dias lna menores o iguales a 15 comparación DIAS
    Private Sub SetBackColorFechaLnaDias(strcantdias As String, ByRef diasDifeSubItem As ListViewItem.ListViewSubItem)
        ' Expects the text of a days cell built by Populate: a whole number of days, or empty when
        ' no count applies, in which case nothing is coloured. Negative counts, meaning dates
        ' already past, are also at or below 15 and turn red. Example: 15 and -3 are red, 16 is
        ' not. Text that is not an integer makes Integer.Parse throw.
        If strcantdias IsNot Nothing AndAlso Not String.IsNullOrEmpty(strcantdias) Then
            Dim cantDias As Integer = Integer.Parse(strcantdias)

            If cantDias <= 15 Then
                diasDifeSubItem.ForeColor = Color.Red
                diasDifeSubItem.Font = New Font(diasDifeSubItem.Font, FontStyle.Bold)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds one ListViewItem per declaration, newest FechaOficializacion first, through
    ''' ListViewFastPpPopulate, and stores the returned rows in lvItemsSaved for the filter. The
    ''' cell order here fixes indexes used elsewhere: 0 IDDT, 2 state, 9 LNA, 10 LNA days, 12 LA
    ''' days and 23 DJCP days, and the filter searches cells 0 to 25. Inserting or moving a column
    ''' shifts all of these.
    ''' </summary>
    Private Async Sub Populate(list As List(Of TableITLSIMIs))
        lvItemsSaved = Await ListViewFastPpPopulate.PopulateListView(Me.lvSIMI,
                                                    Function(simi As TableITLSIMIs) As ListViewItem
                                                        ' A Nothing declaration yields no row.
                                                        If simi Is Nothing Then
                                                            Return Nothing
                                                        End If

                                                        ' The item's own text (cell 0) is the IDDT, which
                                                        ' PresentarEnLNAToolStripMenuItem_Click later passes
                                                        ' to PresentLNA.
                                                        Dim lv As New ListViewItem(simi.Iddtext?.ToString())

                                                        ' Cells 1 to 9 follow: importer, state (with its
                                                        ' date when FechaEstado is set), SIMI due date, the
                                                        ' four Art128 and Art130 values, process stage and
                                                        ' the LNA cell.
                                                        With lv.SubItems
                                                            ' Importador
                                                            .Add(simi.CuitImpoExpo?.ToString())

                                                            ' Estado
                                                            .Add(If(simi.FechaEstado IsNot Nothing,
                                                                    String.Format(STR_RS_XXXX_XX_XX_XX_XX_XX_XX_XX, simi.Estado, simi.FechaEstado.DateToString(DEFAULT_DATE_SHORT_FORMAT)),
                                                                    simi.Estado))

                                                            ' Fecha Vencimiento Simi
                                                            .Add(simi.FechaVencimientoSIMI.DateToString(DEFAULT_DATE_SHORT_FORMAT))

                                                            ' Art128 dias pendientes
                                                            .Add(If(String.IsNullOrEmpty(simi.BI30), String.Empty, simi.BI30))

                                                            ' Art128 cantidad
                                                            .Add(If(String.IsNullOrEmpty(simi.BI31), String.Empty, simi.BI31))

                                                            ' Art130 dias pendientes
                                                            .Add(If(String.IsNullOrEmpty(simi.BI33), String.Empty, simi.BI33))

                                                            ' Art130 cantidad
                                                            .Add(If(String.IsNullOrEmpty(simi.BI34), String.Empty, simi.BI34))

                                                            ' Etapa proceso
                                                            .Add(If(String.IsNullOrEmpty(simi.BI15), String.Empty, simi.BI15))

                                                            ' Fecha Vencimiento Lna
                                                            .Add(If(simi.FechaVencimientoLNA IsNot Nothing,
                                                                    String.Format(STR_RS_XXXX_XX_XX_XX_XX_XX_XX_XX, simi.IndicadorLNA, simi.FechaVencimientoLNA.DateToString(DEFAULT_DATE_SHORT_FORMAT)),
                                                                    simi.IndicadorLNA))
                                                        End With

                                                        ' Colours the LNA cell (index 9) before anything
                                                        ' else is added, which is why Count - 1 addresses
                                                        ' it.
                                                        SetBackColorFechaYEstado(simi.Estado, simi.FechaVencimientoSIMI, simi.FechaVencimientoLNA, lv.SubItems(lv.SubItems.Count - 1))

                                                        ' The days column is filled only under the same
                                                        ' condition that colours the LNA cell. Otherwise an
                                                        ' empty cell keeps the column in place, so later
                                                        ' indexes stay fixed.
                                                        If simi.Estado <> ESTADO_SIMI_01 AndAlso
                                                            simi.Estado <> ESTADO_SIMI_02 AndAlso
                                                            simi.FechaVencimientoLNA IsNot Nothing AndAlso
                                                            simi.FechaVencimientoLNA < simi.FechaVencimientoSIMI Then

                                                            ' Días Dife.
                                                            Dim dddife As String = Nothing
                                                            ' Both dates pass through DEFAULT_DATE_SHORT_FORMAT
                                                            ' and CDate to drop the time of day, giving a
                                                            ' whole-day count from today to the LNA date.
                                                            ' Example: today the 10th and LNA on the 20th gives
                                                            ' 10, which SetBackColorFechaLnaDias marks red; an
                                                            ' LNA date of the 8th gives -2.
                                                            dddife = DateDiff(DateInterval.Day, CDate(DateToString(Date.Now, DEFAULT_DATE_SHORT_FORMAT)), CDate(simi.FechaVencimientoLNA.DateToString(DEFAULT_DATE_SHORT_FORMAT))).ToString

                                                            lv.SubItems.Add(If(dddife IsNot Nothing, dddife.ToString, Nothing))
                                                        Else : lv.SubItems.Add(CStr(Nothing))
                                                        End If
                                                        ' Colours the days cell just added; an empty cell is
                                                        ' skipped.
                                                        SetBackColorFechaLnaDias(lv.SubItems(lv.SubItems.Count - 1).Text, lv.SubItems(lv.SubItems.Count - 1))

                                                        With lv.SubItems
                                                            ' Fecha Vencimiento LA
                                                            .Add(If(simi.FechaVencimientoLA IsNot Nothing,
                                                                    String.Format(STR_RS_XXXX_XX_XX_XX_XX_XX_XX_XX, simi.IndicadorLA, simi.FechaVencimientoLA.DateToString(DEFAULT_DATE_SHORT_FORMAT)),
                                                                    simi.IndicadorLA))
                                                        End With

                                                        ' Same check for the LA cell (index 11), followed by
                                                        ' its days cell (index 12), built the same way as
                                                        ' for LNA.
                                                        SetBackColorFechaYEstado(simi.Estado, simi.FechaVencimientoSIMI, simi.FechaVencimientoLA, lv.SubItems(lv.SubItems.Count - 1))

                                                        If simi.Estado <> ESTADO_SIMI_01 AndAlso
                                                            simi.Estado <> ESTADO_SIMI_02 AndAlso
                                                            simi.FechaVencimientoLA IsNot Nothing AndAlso
                                                            simi.FechaVencimientoLA < simi.FechaVencimientoSIMI Then

                                                            ' Días Dife.
                                                            Dim ddla As String = Nothing
                                                            ddla = DateDiff(DateInterval.Day, CDate(DateToString(Date.Now, DEFAULT_DATE_SHORT_FORMAT)), CDate(simi.FechaVencimientoLA.DateToString(DEFAULT_DATE_SHORT_FORMAT))).ToString
                                                            lv.SubItems.Add(If(ddla IsNot Nothing, ddla.ToString, Nothing))
                                                        Else : lv.SubItems.Add(CStr(Nothing))
                                                        End If
                                                        SetBackColorFechaLnaDias(lv.SubItems(lv.SubItems.Count - 1).Text, lv.SubItems(lv.SubItems.Count - 1))

                                                        With lv.SubItems
                                                            ' The presentation cell (13) shows EstadoSimi only
                                                            ' for states other than ESTADO_SIMI_01 and
                                                            ' ESTADO_SIMI_02, the same states the deadline
                                                            ' checks leave out.
                                                            Dim estadoPresentacion As String
                                                            ' Presentacion
                                                            If simi.Estado <> ESTADO_SIMI_01 AndAlso
                                                                simi.Estado <> ESTADO_SIMI_02 Then
                                                                estadoPresentacion = simi.EstadoSimi
                                                            Else
                                                                estadoPresentacion = String.Empty
                                                            End If
                                                            .Add(estadoPresentacion)

                                                            ' Fecha MLC
                                                            .Add(If(simi.FechaMLC Is Nothing, String.Empty, DateToString(simi.FechaMLC, DEFAULT_DATE_SHORT_FORMAT)))
                                                            ' Colours the MLC date cell (14) by how soon the
                                                            ' date falls. The call sits inside the With block,
                                                            ' so Count - 1 still points at that cell before the
                                                            ' next Add.
                                                            SetBackColorFechaMLC(simi.FechaMLC, lv.SubItems(lv.SubItems.Count - 1))

                                                            ' Plazo MLC
                                                            .Add(If(simi.PlazoInicialMLC Is Nothing OrElse simi.PlazoInicialMLC = 0, String.Empty, simi.PlazoInicialMLC?.ToString))

                                                            ' Fecha MLC Definitivo
                                                            .Add(If(simi.FechaDefMLC Is Nothing, String.Empty, DateToString(simi.FechaDefMLC, DEFAULT_DATE_SHORT_FORMAT)))

                                                            ' Plazo MLC Definitivo
                                                            .Add(If(simi.PlazoDefMLC Is Nothing OrElse simi.PlazoDefMLC = 0, String.Empty, simi.PlazoDefMLC?.ToString))

                                                            ' Fecha oficialización
                                                            .Add(simi.FechaOficializacion.DateToString(DEFAULT_DATE_SHORT_FORMAT))

                                                            ' Cantidad pendiente.
                                                            .Add(simi.CantidadPendiente)

                                                            ' FOB Total (u$s)
                                                            .Add(If(simi.FOBTotalDolares IsNot Nothing, simi.FOBTotalDolares?.ToString, Nothing))

                                                            ' CV
                                                            .Add(simi.CompVend?.ToString())

                                                            ' Fecha Vencimiento DJCP
                                                            .Add(If(simi.FechaVencimientoDJCP IsNot Nothing,
                                                                    String.Format(STR_RS_XXXX_XX_XX_XX_XX_XX_XX_XX, simi.IndicadorDJCP, simi.FechaVencimientoDJCP.DateToString(DEFAULT_DATE_SHORT_FORMAT)),
                                                                    simi.IndicadorDJCP))
                                                        End With

                                                        ' The DJCP cell (22) and its days cell (23) follow
                                                        ' the same pattern as LNA and LA.
                                                        SetBackColorFechaYEstado(simi.Estado, simi.FechaVencimientoSIMI, simi.FechaVencimientoDJCP, lv.SubItems(lv.SubItems.Count - 1))

                                                        If simi.Estado <> ESTADO_SIMI_01 AndAlso
                                                            simi.Estado <> ESTADO_SIMI_02 AndAlso
                                                            simi.FechaVencimientoDJCP IsNot Nothing AndAlso
                                                            simi.FechaVencimientoDJCP < simi.FechaVencimientoSIMI Then

                                                            ' Dias Dife.
                                                            Dim dddjcp As String = Nothing
                                                            dddjcp = DateDiff(DateInterval.Day, CDate(DateToString(Date.Now, DEFAULT_DATE_SHORT_FORMAT)), CDate(simi.FechaVencimientoDJCP.DateToString(DEFAULT_DATE_SHORT_FORMAT))).ToString
                                                            lv.SubItems.Add(If(dddjcp IsNot Nothing, dddjcp.ToString, Nothing))
                                                        Else : lv.SubItems.Add(CStr(Nothing))
                                                        End If
                                                        SetBackColorFechaLnaDias(lv.SubItems(lv.SubItems.Count - 1).Text, lv.SubItems(lv.SubItems.Count - 1))

                                                        ' Cells 24 and 25 are the last ones SetSearchFilter
                                                        ' searches, so the extension and observation cells
                                                        ' 26 to 29 can't be found by filtering.
                                                        ' EstadoSolicitudProrroga uses the two-argument If,
                                                        ' so Nothing shows as empty.
                                                        With lv.SubItems
                                                            ' Fecha Vencimiento BCRA
                                                            .Add(If(simi.FechaBCRA IsNot Nothing,
                                                                    String.Format(STR_RS_XXXX_XX_XX_XX_XX_XX_XX_XX, simi.IndicadorBCRA, simi.FechaBCRA.DateToString(DEFAULT_DATE_SHORT_FORMAT)),
                                                                    simi.IndicadorBCRA))

                                                            ' Fecha última actualización
                                                            .Add(If(simi.FechaUltimaActualizacion IsNot Nothing, simi.FechaUltimaActualizacion.DateToString(DEFAULT_DATE_SHORT_FORMAT), String.Empty))

                                                            ' Fecha Presentacion de prorroga
                                                            .Add(If(simi.FechaSolicitudProrroga Is Nothing, String.Empty, simi.FechaSolicitudProrroga.DateToString(DEFAULT_DATE_SHORT_FORMAT)))

                                                            ' Estado de presentacion de prorroga
                                                            .Add(If(simi.EstadoSolicitudProrroga, String.Empty))

                                                            ' Codigo de tramite prorroga
                                                            .Add(simi.CodigoTramiteProrroga)

                                                            ' Observaciones
                                                            .Add(simi.Observaciones)
                                                        End With

                                                        ' The declaration itself is kept in Tag, so
                                                        ' lvSIMI_DoubleClick can hand it to the detail
                                                        ' dialog.
                                                        lv.Tag = simi
                                                        ' Without this, the item's own style would override
                                                        ' the per-cell colours and bold fonts set above.
                                                        lv.UseItemStyleForSubItems = False
                                                        Return lv
                                                    End Function,
                                                    list.OrderByDescending(Function(e) e.FechaOficializacion).ToList())
    End Sub

    ''' <summary>
    ''' Rebuilds the visible rows from lvItemsSaved on every text change, without calling the
    ''' service. An empty filter restores all rows. Otherwise a row stays when its item text or any
    ''' cell from 1 to 25 contains the filter text. The selection is cleared, and BeginUpdate and
    ''' EndUpdate wrap the rebuild so the list repaints once.
    ''' </summary>
    Private Sub SetSearchFilter(sender As Object, e As EventArgs) Handles txtFilter.TextChanged
        Try
            Me.Cursor = Cursors.WaitCursor

            lvSIMI.BeginUpdate()
            lvSIMI.Items.Clear()
            lvSIMI.SelectedItems.Clear()

            If String.IsNullOrEmpty(txtFilter.Text) Then

                lvSIMI.Items.AddRange(lvItemsSaved.ToArray())

            Else
                ' FindAll keeps the order of lvItemsSaved, which is the descending
                ' FechaOficializacion order set by Populate.
                Dim items As List(Of ListViewItem) = lvItemsSaved.FindAll(Function(x) x.Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(1).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(2).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(3).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(4).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(5).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(6).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(7).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(8).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(9).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(10).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(11).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(12).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(13).Text.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(14).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(15).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(16).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(17).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(18).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(19).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(20).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(21).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(22).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(23).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(24).Text.ToUpper.Contains(txtFilter.Text) OrElse
                                                      x.SubItems(25).Text.ToUpper.Contains(txtFilter.Text))

                lvSIMI.Items.AddRange(items.ToArray())

            End If
            lvSIMI.EndUpdate()

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ShowMessageError(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Builds a text header with the export time and every search criterion (IDDT text, dates and
    ''' the selected combo keys), and passes it with the list view to ExportToCsv under the
    ''' STR_SIMI_CON_INTERVENCIONES title. Errors only show a message.
    ''' </summary>
    Private Sub BtExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Try
            Dim head As New Text.StringBuilder
            head.AppendLine(String.Format(STR_FECHA_HORA_DE_EXPORTACION, DateToString(Date.Now, DEFAULT_DATE_TIME_FORMAT)))
            head.AppendLine(System.Environment.NewLine)
            head.AppendLine(STR_CRITERIOS_DE_BUSQUEDA)
            head.AppendLine(String.Format(STR_IDDT_0, txtIDDT.Text))
            head.AppendLine(String.Format(STR_FECHA_DESDE_0, DateToString(dtpFDesde.Value, DEFAULT_DATE_SHORT_FORMAT)))
            head.AppendLine(String.Format(STR_FECHA_HASTA_0, DateToString(dtpFHasta.Value, DEFAULT_DATE_SHORT_FORMAT)))
            ' SelectedValue is the Key of the chosen pair, so the header shows codes, not display
            ' texts.
            head.AppendLine(String.Format(STR_IMPORTADOR_OPCIONAL_0, Me.cboImporter.SelectedValue))
            head.AppendLine(String.Format(STR_ADUANA_DE_RADICACION_0, Me.cboAduana.SelectedValue))
            head.AppendLine(String.Format(STR_ESTADO_0, Me.cboEstado.SelectedValue))
            head.AppendLine(String.Format(STR_INTERVENCION_ACTUAL_0, Me.cboIntervencion.SelectedValue))
            head.AppendLine(System.Environment.NewLine)

            head.AppendLine(System.Environment.NewLine)
            head.AppendLine(System.Environment.NewLine)
            head.AppendLine(STR_CRITERIOS_DE_BUSQUEDA)

            lvSIMI.ExportToCsv(STR_SIMI_CON_INTERVENCIONES, head.ToString)

        Catch ex As Exception
            ShowMessageError(ex.Message)
        End Try
    End Sub

    Private Sub lvSIMI_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvSIMI.DoubleClick
        ' Opens the detail dialog for the first selected row only, passing the declaration that
        ' Populate stored in Tag.
        If lvSIMI.SelectedItems.Count > 0 Then
            Dim ss As Object = New MOASIMIsIntervenciones
            ' ss is typed Object, so ShowDialog(simi) is bound late at run time, and a wrong name or
            ' signature only fails when a row is double-clicked.
            ss.ShowDialog(lvSIMI.SelectedItems(0).Tag)
        End If
    End Sub


    ''' <summary>
    ''' Opens PresentLNA for zero or one checked row. The checks run in order, and the first that
    ''' matches shows its message and stops: more than one row checked, a state cell (2) containing
    ''' ESTADO_SIMI_01 or ESTADO_SIMI_02, or an LNA cell (9) containing STR_PENDIENTE_DE_LNA or
    ''' STR_CONCEDIDO. With nothing checked the form opens with an empty IDDT; otherwise it gets the
    ''' checked row's IDDT.
    ''' </summary>
    Private Sub PresentarEnLNAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles btnPresentarLNA.Click
        Try
            Dim list = lvSIMI.Items.Cast(Of ListViewItem)().ToList()
            Dim checkedItems = list.FindAll(Function(x) x.Checked = True)

            If checkedItems.Count > 1 Then
                ShowMessageInfo(STR_ALERT_ONLY_ONE_SELECTED)
                Exit Sub
            ElseIf checkedItems.Count = 1 AndAlso (checkedItems(0).SubItems(2).Text.Contains(ESTADO_SIMI_01) OrElse checkedItems(0).SubItems(2).Text.Contains(ESTADO_SIMI_02)) Then
                ShowMessageInfo(STR_ALERT_WRONG_STATE)
                Exit Sub
            ElseIf checkedItems.Count = 1 AndAlso (checkedItems(0).SubItems(9).Text.Contains(STR_PENDIENTE_DE_LNA)) Then
                ShowMessageInfo(STR_ALERT_IDDT_PRESENTADA)
                Exit Sub
            ElseIf checkedItems.Count = 1 AndAlso (checkedItems(0).SubItems(9).Text.Contains(STR_CONCEDIDO)) Then
                ShowMessageInfo(STR_ALERT_LNA_CONCEDIDA)
                Exit Sub
            End If

            Dim frm = New PresentLNA(cuit, aduana, If(checkedItems.Count = 0, String.Empty, checkedItems(0).Text))
            frm.ShowDialog()

        Catch ex As WelbeToException
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            ShowCriticalError(ex)
        End Try
    End Sub

    ' Colorea Verde si la fecha vence dentro de 30 dias, Naranja si vence dentro de 60 dias
    Private Sub SetBackColorFechaMLC(fecha As Date?, ByRef fechaSubItem As ListViewItem.ListViewSubItem)
        ' Compares against midnight of the day 30 or 60 days from now, and dates already past
        ' count as green too. Example: a date 45 days ahead is orange, while one 61 days ahead and
        ' a Nothing date are left unchanged.
        If fecha IsNot Nothing Then
            If fecha <= Date.Now.AddDays(30).Date Then
                fechaSubItem.ForeColor = Color.Green
                fechaSubItem.Font = New Font(fechaSubItem.Font, FontStyle.Bold)
            ElseIf fecha <= Date.Now.AddDays(60).Date Then
                fechaSubItem.ForeColor = Color.Orange
                fechaSubItem.Font = New Font(fechaSubItem.Font, FontStyle.Bold)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows four fixed guidance texts, one per line, in the ShowInfo dialog under the
    ''' STR_X_SUGERENCIAS_DE_USUARIO title.
    ''' </summary>
    Private Sub btnShowStatus_Click(sender As Object, e As EventArgs) Handles btnShowStatus.Click
        Dim info As New Text.StringBuilder
        info.AppendLine(STR_LOCALIZACION_DE_LAS_ADVERTENCIAS)
        info.AppendLine(STR_ALERTA_PROXIMIDAD_DE_VENCIMIENTOS_CAMBIA)
        info.AppendLine(STR_VENCIMIENTOS_DE_INTERES_PARA_EL_USUARIO)
        info.AppendLine(STR_SALDO_IIBB_LIMITE_IMPORTACION)

        Dim frm As New ShowInfo()
        frm.ShowDialog(STR_X_SUGERENCIAS_DE_USUARIO, info.ToString())
    End Sub

#End Region
End Class
