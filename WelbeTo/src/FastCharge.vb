Imports System.Text.RegularExpressions
Imports DraftReader
Imports DraftReader.Model.IndicatorsEnum
Imports WelbeTo.Logging
Imports log4net

''' <summary>
''' Form that applies one batch of values to the lines of the DDT keyed by iddt. The user checks
''' articles in lvItems and stages codes and values in lvInfoCom, lvSufijos, lvVentajas and
''' lvDocumento, plus the Lista, Origen and Destino combos. btnModificar_Click then turns that
''' staging into SQL strings. rbActualizar writes values, rbEliminar deletes them, and rbSimi sends
''' the UpdateAllLines batch and ignores the checked articles.
''' </summary>
Public Class FastCharge
    ''' <summary>
    ''' Key of the DDT being edited, set once by the constructor. Substring(5, 4) of it is compared
    ''' against resources in FastCharge_Load and passed to the GEA query in GetGEA, so it must be at
    ''' least nine characters long.
    ''' </summary>
    Private Property iddt As String
    ''' <summary>
    ''' Read once in FastCharge_Load. Every dated catalog query and GetGEA format it with ToIso, so
    ''' all combos and GEA rules are taken as of that same date.
    ''' </summary>
    Private Property OperationDate As Date
    ''' <summary>
    ''' NDecimals and NIntegers are digit counts set by SetMaskOnTxtbx from the ZCP mask. NDecimals
    ''' is read again in txtValorZCP_Validated, so it holds the counts of the last numeric ZCP code
    ''' selected.
    ''' </summary>
    Private Property NDecimals As Integer
    Private Property NIntegers As Integer
    ''' <summary>
    ''' One column sorter for each of lvInfoCom, lvVentajas, lvDocumento and lvSufijos, held here
    ''' for the form's lifetime; lvItems gets none.
    ''' </summary>
    Private ReadOnly sortedLvValues As List(Of ListViewColumnSorter) = New List(Of ListViewColumnSorter)
    ''' <summary>
    ''' Suffix catalog loaded once by PopulateDescBreveControls. ConvertSufijos groups it into the
    ''' code combo, and cboCodigoSufijo_SelectedIndexChanged searches it for the selected code's
    ''' type, regex and options.
    ''' </summary>
    Private Property lstSufijos As List(Of jsonSufijosConsultarTodos)
    ''' <summary>
    ''' Date format taken from CSUFREGEX of a date-type suffix. dtpSufijo_ValueChanged uses it both
    ''' as the picker's format and to write the picker's value into txtValorSufijo.
    ''' </summary>
    Private Property formatDate As String
    ''' <summary>
    ''' Built in the constructor from AppGlobals.ConectionString with this class's logger; every
    ''' query and the final ModifyInDB calls go through it.
    ''' </summary>
    Private db As Database

    ''' <summary>
    ''' Only stores the DDT key and prepares the sorters and the database object; no query runs
    ''' until FastCharge_Load.
    ''' </summary>
    Public Sub New(ByVal pIDDT As String)
        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        sortedLvValues.Add(New ListViewColumnSorter(Me.lvInfoCom))
        sortedLvValues.Add(New ListViewColumnSorter(Me.lvVentajas))
        sortedLvValues.Add(New ListViewColumnSorter(Me.lvDocumento))
        sortedLvValues.Add(New ListViewColumnSorter(Me.lvSufijos))
        Me.iddt = pIDDT
        db = New Database(AppGlobals.ConectionString, LogUtils.Logger(GetType(FastCharge)))
    End Sub

    Private Sub FastCharge_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' If iddt is shorter than nine characters, Substring throws and the Catch below shows
            ' the message and closes the form. When those four characters equal any of the three
            ' Eliminacion resources, rbSimi is disabled and only the per-line actions remain.
            If Me.iddt.Substring(5, 4) = My.Resources.EliminacionGPx _
                                                           OrElse Me.iddt.Substring(5, 4) = My.Resources.EliminacionIPA _
                                                           OrElse Me.iddt.Substring(5, 4) = My.Resources.EliminacionGPx_И_A Then
                Me.rbSimi.Enabled = False
            End If

            Activate()
            ' OperationDate must be read before the two populate calls, because their catalog
            ' queries are filtered by it.
            OperationDate = db.GetOperationDate()

            'Poblar los listViews
            PopulateArtListView()

            'Poblar los controles para la descripcion breve
            PopulateDescBreveControls()

            ' These handlers are attached only after the combos are filled, so the
            ' SelectedIndexChanged events raised while PopulateCombo sets DataSource and
            ' SelectedIndex do not run them or their per-selection queries. Likewise,
            ' rbActualizar_CheckedChanged does not run for any CheckedChanged raised before this
            ' point.
            AddHandler cboCodigoZCP.SelectedIndexChanged, AddressOf cboCodigoZCP_SelectedIndexChanged
            AddHandler cboCodigoSufijo.SelectedIndexChanged, AddressOf cboCodigoSufijo_SelectedIndexChanged
            AddHandler cboPresencia.SelectedIndexChanged, AddressOf cboPresencia_SelectedIndexChanged
            AddHandler rbActualizar.CheckedChanged, AddressOf rbActualizar_CheckedChanged
        Catch ex As Exception
            ' Any failure while loading, a failed query included, shows the error and closes the
            ' form instead of leaving it half populated.
            ScreenUtils.ShowMessageError(ex.Message)
            Me.Close()
        End Try
    End Sub

#Region "1.Recuperar los articulos de la DDT ordenados según el ZCL"
    ''' <summary>
    ''' Fills lvItems with one row per article returned for this DDT, in query order. The column
    ''' order matters elsewhere. SubItems(3) holds NART, which DeleteQuery, UpdateQueryFormatData
    ''' and GetGEA use as the line key. The row text, NARTEXT, is what btnSelect_Click matches typed
    ''' numbers against.
    ''' </summary>
    Private Sub PopulateArtListView()
        Me.lvItems.Items.Clear()
        Dim listArticulos As List(Of ART) = db.QueryDB(Of ART)(String.Format(My.Resources.SQLQueryArticulosFastCharge, Me.iddt))
        Dim ItmListView As ListViewItem
        For Each articulo In listArticulos
            ItmListView = New ListViewItem(articulo.NARTEXT)
            ItmListView.SubItems.Add(articulo.IESPNCE)
            ItmListView.SubItems.Add(articulo.CARTPAYORI)
            ItmListView.SubItems.Add(articulo.NART)
            Me.lvItems.Items.Add(ItmListView)
        Next
    End Sub

    ''' <summary>
    ''' Checks every article; the checked state, not the selection, is what btnModificar_Click
    ''' collects.
    ''' </summary>
    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        For Each item As ListViewItem In Me.lvItems.Items
            item.Checked = True
        Next
    End Sub

    ''' <summary>
    ''' Also called by ClearControlsBeforeUpdate with a Nothing sender to uncheck all articles after
    ''' a modification.
    ''' </summary>
    Private Sub btnSelectNone_Click(sender As Object, e As EventArgs) Handles btnSelectNone.Click
        For Each item As ListViewItem In Me.lvItems.Items
            item.Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Only checks that each "a-b" range in the comma-separated list is ascending; single numbers
    ''' pass unchanged. For "3-7,12" it returns True; for "9-2" it returns False because 9 &gt; 2.
    ''' btnSelect_Click runs its regex check before calling this.
    ''' </summary>
    Private Function ValidateInputText(pItemLines As String) As Boolean
        Dim itemArray() As String = pItemLines.Split(","c)
        For Each user As String In itemArray
            If user.Contains("-"c) Then
                Dim stringRange As String() = user.Split("-"c)
                If Integer.Parse(stringRange(0)) > Integer.Parse(stringRange(1)) Then
                    Return False
                End If
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Checks the articles whose text matches numbers typed in txtItems as a comma-separated list
    ''' of values and ascending ranges. Checks already set stay set; only the list view's selection
    ''' is cleared.
    ''' </summary>
    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        If String.IsNullOrEmpty(Me.txtItems.Text) Then
            ScreenUtils.ShowMessageInfo(My.Resources.ComparaiveTextNotFound)
            Exit Sub
        End If

        Dim loPattern As String = My.Resources.RegularExpression_AllowNumeroAndComma
        If Not Regex.IsMatch(Me.txtItems.Text, loPattern) Then
            ScreenUtils.ShowMessageInfo(My.Resources.ComaparativeForbidderChartCharacters)
            Exit Sub
        End If

        If Not ValidateInputText(Me.txtItems.Text) Then
            ScreenUtils.ShowMessageInfo(My.Resources.ComparativeTextInvalidOrder)
            Exit Sub
        End If

        ' BeginUpdate and EndUpdate suspend repainting while many items may be checked at once.
        Me.lvItems.BeginUpdate()
        Me.lvItems.SelectedItems.Clear()
        ' Expands the input into distinct entries: "1-3,5,2" becomes 1, 2, 3, 5, with the repeated
        ' 2 skipped by the Contains tests. Range values are Integers added to a String list, so
        ' they are stored as "1", "2", "3".
        Dim UsersInListView As List(Of String) = Me.txtItems.Text.Split(","c).ToList()

        Dim lstUsersClean As List(Of String) = New List(Of String)
        For Each user As String In UsersInListView
            If user.Contains("-"c) Then
                Dim stringRange As String() = user.Split("-"c)
                For y As Integer = Integer.Parse(stringRange(0)) To Integer.Parse(stringRange(1))
                    If Not lstUsersClean.Contains(y) Then
                        lstUsersClean.Add(y)
                    End If
                Next
            Else
                If Not lstUsersClean.Contains(user) Then
                    lstUsersClean.Add(user)
                End If
            End If
        Next

        ' Each entry is left-padded with zeros to four characters before the exact comparison, so
        ' "5" checks the row whose text is "0005". "12345" stays five characters and only matches
        ' that exact text. Entries with no matching row are ignored silently.
        Dim rs = Me.lvItems.Items.Cast(Of ListViewItem).ToList().FindAll(Function(i) lstUsersClean.Any(Function(userName) userName.PadLeft(4, "0"c) = i.Text))
        rs.ForEach(Sub(i) i.Checked = True)
        Me.lvItems.EndUpdate()
    End Sub
#End Region

#Region "2.Recuperamos las combo box del panel de información común, del panel de unidades de envio y del panel otros"
    ''' <summary>
    ''' Fills every combo of the editing panels. The ZCP, VEN, DOC, destination and origin catalogs
    ''' are filtered by OperationDate; the Lista and presence catalogs are not. The suffix catalog
    ''' comes from SufijosService rather than db and is kept in lstSufijos for later lookups.
    ''' </summary>
    Private Sub PopulateDescBreveControls()
        Dim lstZcpNatAct As List(Of ZCP) = db.QueryDB(Of ZCP)(String.Format(My.Resources.SQLQueryZCPxFecha, OperationDate.ToIso()))
        'Poblamos el comboBox de Codigo ZCP
        PopulateCombo(cboCodigoZCP, ConvertZcp(lstZcpNatAct))

        'Poblar el combo box de ventaja
        Dim lstVenNatAct As List(Of VEN) = db.QueryDB(Of VEN)(String.Format(My.Resources.SQLQueryVenxFecha, OperationDate.ToIso()))
        PopulateCombo(cboCodigoVentaja, ConvertVen(lstVenNatAct))

        'Poblar el combo box de lista
        Dim lstLST As List(Of LST) = db.QueryDB(Of LST)(My.Resources.SQLQueryListaAct)
        PopulateCombo(cboLista, ConvertLst(lstLST))

        'Poblar el combo box de documento
        Dim lstDoc As List(Of DOC) = db.QueryDB(Of DOC)(String.Format(My.Resources.SQLDoc, OperationDate.ToIso()))
        PopulateCombo(cboDocumento, ConvertDoc(lstDoc))

        'Poblamos el comboBox de Presencia
        Dim lstPtr As List(Of PTR) = db.QueryDB(Of PTR)(My.Resources.SQLQueryPTR)
        PopulateCombo(cboPresencia, ConvertPtr(lstPtr))

        'Poblamos el comboBox de Destino
        Dim lstPay As List(Of PAY) = db.QueryDB(Of PAY)(String.Format(My.Resources.SQLQueryDestonOrigen, OperationDate.ToIso()))
        PopulateCombo(cboDestino, ConvertPay(lstPay))

        'Poblamos el comboBox de Origen
        Dim lstPrv As List(Of PRV) = db.QueryDB(Of PRV)(String.Format(My.Resources.SQLQueryOrigen, OperationDate.ToIso()))
        ' The origin combo reuses lstPay from the destination query and appends the PRV rows after
        ' it, so PAY and PRV codes share one combo.
        PopulateCombo(cboOrigen, ConvertPay(lstPay, lstPrv))

        'Poblamos el comboBox de Codigo de sufijo
        Dim objSufijos As New SufijosService
        lstSufijos = objSufijos.ConsultarSufijosParaElItem()
        PopulateCombo(cboCodigoSufijo, ConvertSufijos())

    End Sub

    ''' <summary>
    ''' Each converter turns catalog rows into Generic(Of String, String) pairs whose key is the
    ''' code and whose text is "code-description". PopulateCombo binds them through Constants.Key
    ''' and Constants.Value. The Object returned is passed on as PopulateCombo's List(Of Object).
    ''' </summary>
    Private Function ConvertLst(pList As List(Of LST)) As Object
        Dim lstItems As New List(Of Object)
        lstItems.AddRange(pList.Select(Function(obj) New Generic(Of String, String)(obj.CODLISTA, $"{obj.CODLISTA}-{obj.DESCLISTA}")))
        Return lstItems
    End Function

    Private Function ConvertPay(pList As List(Of PAY)) As Object
        Dim payItems As New List(Of Object)
        payItems.AddRange(pList.Select(Function(obj) New Generic(Of String, String)(obj.CPAY, $"{obj.CPAY}-{obj.LPAYABR}")))
        Return payItems
    End Function

    Private Function ConvertPay(pListPay As List(Of PAY), pListPrv As List(Of PRV)) As Object
        Dim relLst As New List(Of Object)
        relLst.AddRange(pListPay.Select(Function(obj) New Generic(Of String, String)(obj.CPAY, $"{obj.CPAY}-{obj.LPAYABR}")))
        relLst.AddRange(pListPrv.Select(Function(obj) New Generic(Of String, String)(obj.CPRV, $"{obj.CPRV}-{obj.LPRV}")))
        Return relLst
    End Function

    Private Function ConvertDoc(pList As List(Of DOC)) As Object
        Dim docItems As New List(Of Object)
        docItems.AddRange(pList.Select(Function(obj) New Generic(Of String, String)(obj.CDOC, $"{obj.CDOC}-{obj.LDOCDESC}")))
        Return docItems
    End Function

    Private Function ConvertPtr(pList As List(Of PTR)) As Object
        Dim ptrItems As New List(Of Object)
        ptrItems.AddRange(pList.Select(Function(obj) New Generic(Of String, String)(obj.CPTRNAT, $"{obj.CPTRNAT}-{obj.LPTRNAT}")))
        Return ptrItems
    End Function

    Private Function ConvertVen(pList As List(Of VEN)) As Object
        Dim venItems As New List(Of Object)
        venItems.AddRange(pList.Select(Function(obj) New Generic(Of String, String)(obj.CVEN, $"{obj.CVEN}-{obj.LVEN}")))
        Return venItems
    End Function

    ''' <summary>
    ''' Groups lstSufijos by CSUF, so a code with several rows (one per list option) appears once;
    ''' key and text are both the bare code, without a description.
    ''' </summary>
    Private Function ConvertSufijos() As Object
        Dim suf As New List(Of Object)
        suf.AddRange(From elem In Me.lstSufijos
                     Group By elem.CSUF
                     Into Group
                     Select New Generic(Of String, String)(CSUF, CSUF))
        Return suf
    End Function

    Private Function ConvertZcp(pList As List(Of ZCP)) As Object
        Dim zcpItems As New List(Of Object)
        zcpItems.AddRange(pList.Select(Function(obj) New Generic(Of String, String)(obj.CZCP, $"{obj.CZCP}-{obj.LZCPDESC}")))
        Return zcpItems
    End Function

    ''' <summary>
    ''' ConvertCpl, ConvertSrg and ConvertDvd use the bare code as both key and text.
    ''' rbEliminar_CheckedChanged uses them for codes already stored on this DDT.
    ''' </summary>
    Private Function ConvertCpl(pList As List(Of CPL)) As Object
        Dim cplItems As New List(Of Object)
        cplItems.AddRange(pList.Select(Function(obj) New Generic(Of String, String)(obj.CCPL, obj.CCPL)))
        Return cplItems
    End Function

    Private Function ConvertSrg(pList As List(Of SRG)) As Object
        Dim srgItems As New List(Of Object)
        srgItems.AddRange(pList.Select(Function(obj) New Generic(Of String, String)(obj.CSRG, obj.CSRG)))
        Return srgItems
    End Function

    Private Function ConvertDvd(pList As List(Of DVD)) As Object
        Dim dvdItems As New List(Of Object)
        dvdItems.AddRange(pList.Select(Function(obj) New Generic(Of String, String)(obj.CDVDDOC, obj.CDVDDOC)))
        Return dvdItems
    End Function

    ''' <summary>
    ''' Option list for one list-type suffix. The key, CSUFOPCION, becomes txtValorSufijo's text
    ''' through cboOpciones_SelectedIndexChanged; the shown text is laid out by the ComboboxPattern
    ''' resource from the option and its description.
    ''' </summary>
    Private Function ConvertSufijos(pList As List(Of jsonSufijosConsultarTodos)) As Object
        Dim suf As New List(Of Object)
        suf.AddRange(pList.Select(Function(obj) New Generic(Of String, String)(obj.CSUFOPCION, String.Format(My.Resources.ComboboxPattern, obj.CSUFOPCION, obj.LSUFDESC))))
        Return suf
    End Function

    ''' <summary>
    ''' Binds a converted list with the same key and display members for every combo. An empty list
    ''' sets DataSource to Nothing, leaving the combo without items. SelectedIndex -1 leaves nothing
    ''' chosen, so the user must pick. Enabled is forced to True, so repopulating a combo re-enables
    ''' it whatever the radio buttons set before.
    ''' </summary>
    Private Sub PopulateCombo(pComboBox As ComboBox, plistObj As List(Of Object))
        pComboBox.BeginUpdate()
        pComboBox.DisplayMember = Constants.Value
        pComboBox.ValueMember = Constants.Key
        pComboBox.Enabled = True
        pComboBox.DataSource = If(plistObj.Count > 0, plistObj, Nothing)
        pComboBox.SelectedIndex = -1
        pComboBox.EndUpdate()
    End Sub
#End Region

#Region "Informacion comun"
    ''' <summary>
    ''' Moves a staged row back into the editor. Reselecting the code by FindString, a prefix match
    ''' on the "code-description" text, first runs cboCodigoZCP_SelectedIndexChanged, which
    ''' reconfigures the editor and clears txtValorZCP. Only then is the value restored, into the
    ''' picker or the text box depending on which one is visible. The row is removed so that
    ''' reinserting it does not raise the overwrite question.
    ''' </summary>
    Private Sub lvInfoCom_DoubleClick(sender As Object, e As EventArgs) Handles lvInfoCom.DoubleClick
        If Me.lvInfoCom.SelectedItems.Count > 0 Then
            Dim itm As ListViewItem = Me.lvInfoCom.SelectedItems(0)
            Me.cboCodigoZCP.SelectedIndex = Me.cboCodigoZCP.FindString(itm.SubItems(0).Text)
            If Me.dtpValorZCP.Visible Then
                Me.dtpValorZCP.Value = CDate(itm.SubItems(1).Text)
            Else
                If Me.txtValorZCP.Enabled Then Me.txtValorZCP.Text = itm.SubItems(1).Text
            End If
            ' Restores the type tag from column 2, which UpdateQueryFormatData sends along with
            ' the value.
            Me.txtValorZCP.Tag = itm.SubItems(2).Text
            Me.lvInfoCom.Items.RemoveAt(Me.lvInfoCom.SelectedIndices(0))
        End If
    End Sub

    ''' <summary>
    ''' Stages one ZCP code and value in lvInfoCom. The value text box and date picker are validated
    ''' only outside delete mode; in delete mode the row carries an empty value. A code that is
    ''' typed rather than picked is upper-cased and must match NoEspecialCharactersReg.
    ''' </summary>
    Private Sub btnInformacionInsertar_Click(sender As Object, e As EventArgs) Handles btnInformacionInsertar.Click
        Dim pListView As ListView = Me.lvInfoCom
        Me.TextboxValidator1.ErrorProvider.SetError(Me.cboCodigoZCP, My.Resources.EmptyString)
        If ControlExtensions.ValidateCombobox(Me.cboCodigoZCP, Me.RequiredValidator1, True) Then
            If (Me.rbEliminar.Checked OrElse
               (ControlExtensions.ValidateTextbox(Me.txtValorZCP, Me.TextboxValidator1) AndAlso
                ControlExtensions.ValidateDatePicker(Me.dtpValorZCP, Me.TextboxValidator1, My.Resources.StringDateTimeReg))) Then
                Dim listViewZcpItem As ListViewItem
                Dim iCodigo As String
                If (Me.cboCodigoZCP.SelectedIndex <> -1) Then
                    iCodigo = Me.cboCodigoZCP.SelectedValue
                Else
                    iCodigo = Me.cboCodigoZCP.Text.ToUpper
                    Dim rgx As New Regex(My.Resources.NoEspecialCharactersReg)
                    If Not rgx.Match(iCodigo).Success Then
                        Me.TextboxValidator1.ErrorProvider.SetError(Me.cboCodigoZCP, My.Resources.ErrorCodAction)
                        Exit Sub
                    End If
                End If
                ' A code already staged triggers an overwrite question. On Yes the old row is
                ' removed and the new one appended at the end, so each code appears at most once.
                ' On No the list is unchanged, but the editor is still reset below.
                listViewZcpItem = ControlExtensions.SearchByKey(pListView, iCodigo)
                Dim loMsg As MsgBoxResult
                If IsNothing(listViewZcpItem) Then
                    loMsg = MsgBoxResult.Yes
                Else
                    loMsg = ScreenUtils.ShowMessageQuestion(My.Resources.OverWriteItem)
                End If

                If loMsg = MsgBoxResult.Yes Then
                    If Not (IsNothing(listViewZcpItem)) Then
                        pListView.Items.Remove(listViewZcpItem)
                    End If
                    ' Columns are the code, the value (empty in delete mode) and the Tag set by
                    ' cboCodigoZCP_SelectedIndexChanged or restored by a double-click.
                    ' UpdateQueryFormatData reads them as Text, SubItems(1) and SubItems(2).
                    listViewZcpItem = New ListViewItem(iCodigo)
                    listViewZcpItem.SubItems.Add(If(Me.rbEliminar.Checked, My.Resources.EmptyString, Me.txtValorZCP.Text))
                    listViewZcpItem.SubItems.Add(txtValorZCP.Tag?.ToString)
                    pListView.Items.Add(listViewZcpItem)
                    pListView.Items(pListView.Items.Count - 1).EnsureVisible
                End If

                ' Resets the editor to the one-character alphanumeric layout also used for unknown
                ' ZCP types. The picker's Value is set before txtValorZCP is cleared, so any text
                ' its ValueChanged handler writes is wiped.
                Me.cboCodigoZCP.SelectedIndex = -1
                Me.cboCodigoZCP.Text = My.Resources.EmptyString
                Me.dtpValorZCP.Visible = False
                Me.dtpValorZCP.Value = Date.Now
                Me.txtValorZCP.Clear()
                Me.txtValorZCP.Tag = Nothing
                Me.txtValorZCP.Visible = True
                Me.txtValorZCP.MaxLength = 1
                Me.txtValorZCP.TextAlign = HorizontalAlignment.Left
                Me.TextboxValidator1.SetRegularExpression(Me.txtValorZCP, My.Resources.AlphaNumericValues)
                Me.TextboxValidator1.SetRegExErrorMessage(Me.txtValorZCP, My.Resources.ErrorEditValueCharNumeric)
                Me.TextboxValidator1.SetDataType(Me.txtValorZCP, DataTypeConstants.String)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected staged row; with no selection, the first row is selected and removed.
    ''' An empty list is left untouched. The document, ventaja and suffix delete buttons work the
    ''' same way.
    ''' </summary>
    Private Sub btnInformacionEliminar_Click(sender As Object, e As EventArgs) Handles btnInformacionEliminar.Click
        If Me.lvInfoCom.Items.Count <> 0 Then
            If Me.lvInfoCom.SelectedIndices.Count = 0 Then
                Me.lvInfoCom.Items(0).Selected = True
            End If
            Me.lvInfoCom.Items.RemoveAt(Me.lvInfoCom.SelectedIndices(0))
        End If
    End Sub

    ''' <summary>
    ''' Reconfigures the value editor for the selected ZCP code. It runs only when a code is
    ''' selected and delete mode is off, because values are not entered in delete mode. The ZCP row
    ''' is read again by OperationDate and code, and its CZCPTYP picks the layout. An empty result
    ''' makes the (0) index throw, which is shown as a critical error.
    ''' </summary>
    Private Sub cboCodigoZCP_SelectedIndexChanged(sender As Object, e As EventArgs)
        If Me.cboCodigoZCP.SelectedIndex > -1 AndAlso Not Me.rbEliminar.Checked Then
            Me.TextboxValidator1.ErrorProvider.SetError(Me.cboCodigoZCP, My.Resources.EmptyString)
            Me.txtValorZCP.Text = Nothing

            Try
                Dim zcpData As ZCP = db.QueryDB(Of ZCP)(String.Format(My.Resources.SQLQueryZCPxFechaAndCodigo, OperationDate.ToIso(), Me.cboCodigoZCP.SelectedValue))(0)
                ' The numeric case is the only one that sets the Decimal data type, so only it
                ' reaches SetMaskOnTxtbx below. That call replaces the MaxLength of 13 and the
                ' regex with values derived from the mask.
                Select Case zcpData.CZCPTYP
                    Case My.Resources.NumericString
                        Me.dtpValorZCP.Visible = False
                        Me.txtValorZCP.Visible = True
                        Me.txtValorZCP.MaxLength = 13
                        Me.txtValorZCP.TextAlign = HorizontalAlignment.Right
                        Me.TextboxValidator1.SetRegularExpression(Me.txtValorZCP, My.Resources.RegularExpressionMoneyDecimal)
                        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtValorZCP, My.Resources.ErrorEditValueDecimalFormat)
                        Me.TextboxValidator1.SetDataType(Me.txtValorZCP, DataTypeConstants.Decimal)
                    Case My.Resources.DescBreveString
                        Me.dtpValorZCP.Visible = False
                        Me.txtValorZCP.Visible = True
                        Me.txtValorZCP.MaxLength = 40
                        Me.txtValorZCP.TextAlign = HorizontalAlignment.Left
                        Me.TextboxValidator1.SetRegularExpression(Me.txtValorZCP, My.Resources.StringReg)
                        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtValorZCP, My.Resources.ErrorEditValueCharNumeric)
                        Me.TextboxValidator1.SetDataType(Me.txtValorZCP, DataTypeConstants.String)
                    Case My.Resources.ProhibitedString
                        Me.dtpValorZCP.Visible = False
                        Me.txtValorZCP.Visible = True
                        Me.txtValorZCP.MaxLength = 1
                        Me.txtValorZCP.TextAlign = HorizontalAlignment.Left
                        Me.TextboxValidator1.SetRegularExpression(Me.txtValorZCP, My.Resources.Alpha_NumericCharacters)
                        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtValorZCP, My.Resources.AlphaNumericValue)
                        Me.TextboxValidator1.SetDataType(Me.txtValorZCP, DataTypeConstants.String)
                    ' Date codes hide the text box and show the picker. The value still travels
                    ' through txtValorZCP, which dtpValorZCP_ValueChanged fills.
                    Case My.Resources.DateTimeString
                        Me.txtValorZCP.Text = String.Empty
                        Me.txtValorZCP.Visible = False
                        Me.dtpValorZCP.Visible = True
                        Me.dtpValorZCP.Enabled = True
                        Me.dtpValorZCP.CustomFormat = My.Resources.CustomFormat
                        Me.TextboxValidator1.SetRegularExpression(Me.txtValorZCP, My.Resources.EmptyString)
                        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtValorZCP, My.Resources.EmptyString)
                        Me.TextboxValidator1.SetDataType(Me.txtValorZCP, DataTypeConstants.String)
                    Case Else
                        Me.dtpValorZCP.Visible = False
                        Me.txtValorZCP.Visible = True
                        Me.txtValorZCP.MaxLength = 1
                        Me.txtValorZCP.TextAlign = HorizontalAlignment.Left
                        Me.TextboxValidator1.SetRegularExpression(Me.txtValorZCP, My.Resources.AlphaNumericValues)
                        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtValorZCP, My.Resources.ErrorEditValueCharNumeric)
                        Me.TextboxValidator1.SetDataType(Me.txtValorZCP, DataTypeConstants.String)
                End Select

                ' Every ZCP type gets this same Tag, which is stored in column 2 of the staged
                ' row.
                Me.txtValorZCP.Tag = My.Resources.NumericString
                If Me.TextboxValidator1.GetDataType(Me.txtValorZCP) = DataTypeConstants.Decimal Then
                    ' A missing mask is turned into the empty-string resource, which
                    ' SetMaskOnTxtbx treats as its default case.
                    SetMaskOnTxtbx(If(String.IsNullOrEmpty(zcpData.CZCPMASCAR), My.Resources.EmptyString, zcpData.CZCPMASCAR))
                End If
            Catch ex As Exception
                ScreenUtils.ShowCriticalError(ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Derives digit limits from a ZCP mask and fills the placeholders of a regex template. With no
    ''' mask the limits are 14 integer and 2 decimal digits, and MaxLength is 17 (14 + 2 +
    ''' separator). Otherwise InStr finds the 1-based position of the QuotationMark resource in the
    ''' mask. Without the mark, the mask length, capped at 14, is an integer-only limit. With it,
    ''' the characters after the mark are decimals and those before it, capped at 14, are integers.
    ''' </summary>
    Private Sub SetMaskOnTxtbx(typeNum As String)
        Dim filtredInput = My.Resources.EmptyString
        Me.TextboxValidator1.SetDataType(Me.txtValorZCP, DataTypeConstants.Decimal)
        If typeNum = My.Resources.EmptyString Then
            filtredInput = My.Resources.RegularExpressionDecimal
            Me.txtValorZCP.MaxLength = 17
            Me.NDecimals = 2
            Me.NIntegers = 14
            ' The placeholders named by the RegularExpressionNIntegers and
            ' RegularExpressionNDecimals resources are replaced by the counts. The error message
            ' is formatted with the same counts, so the two agree.
            Me.TextboxValidator1.SetRegularExpression(Me.txtValorZCP, filtredInput.Replace(My.Resources.RegularExpressionNIntegers, Me.NIntegers).Replace(My.Resources.RegularExpressionNDecimals, Me.NDecimals))
            Me.TextboxValidator1.SetRegExErrorMessage(Me.txtValorZCP, String.Format(My.Resources.ErrorEditNumberType, NIntegers, NDecimals))
        Else
            Dim index As Integer = InStr(1, typeNum, My.Resources.QuotationMark, CompareMethod.Binary)
            If index = 0 Then
                filtredInput = My.Resources.RegularExpressionInteger
                Me.NDecimals = 0
                Me.NIntegers = If(Len(typeNum) > 14, 14, Len(typeNum))
                Me.txtValorZCP.MaxLength = Me.NIntegers
                Me.TextboxValidator1.SetRegularExpression(Me.txtValorZCP, filtredInput.Replace(My.Resources.RegularExpressionNumberOnly, Me.NIntegers))
                Me.TextboxValidator1.SetRegExErrorMessage(Me.txtValorZCP, String.Format(My.Resources.ErrorEditIntegerType, Me.NIntegers))
            Else
                filtredInput = My.Resources.RegularExpressionDecimal
                ' Example: a nine-character mask with the mark at position 7 gives NDecimals = 9 -
                ' 7 = 2, NIntegers = 6 and MaxLength = 2 + 6 + 1 = 9. A mask ending in the mark
                ' gives NDecimals = 0, and no room is kept for a separator.
                Me.NDecimals = Len(typeNum) - index
                Me.NIntegers = If(index - 1 > 14, 14, index - 1)
                Me.txtValorZCP.MaxLength = Me.NDecimals + Me.NIntegers + If(Me.NDecimals = 0, 0, 1)
                Me.TextboxValidator1.SetRegularExpression(Me.txtValorZCP, filtredInput.Replace(My.Resources.RegularExpressionNIntegers, Me.NIntegers).Replace(My.Resources.RegularExpressionNDecimals, Me.NDecimals))
                Me.TextboxValidator1.SetRegExErrorMessage(Me.txtValorZCP, String.Format(My.Resources.ErrorEditNumberType, Me.NIntegers, Me.NDecimals))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches the picker to the full date format once a value is chosen and copies that text into
    ''' txtValorZCP, which btnInformacionInsertar_Click stores as the row value. Clearing the error
    ''' here lets a corrected date drop the picker's error mark.
    ''' </summary>
    Private Sub dtpValorZCP_ValueChanged(sender As Object, e As EventArgs) Handles dtpValorZCP.ValueChanged
        Me.dtpValorZCP.CustomFormat = My.Resources.FullDateCustomFormat
        Me.txtValorZCP.Text = Me.dtpValorZCP.Value.ToString(My.Resources.FullDateCustomFormat)
        Me.TextboxValidator1.ErrorProvider.SetError(Me.dtpValorZCP, My.Resources.EmptyString)
    End Sub

    ''' <summary>
    ''' For numeric codes, the entered text is normalised with the decimal count last set by
    ''' SetMaskOnTxtbx.
    ''' </summary>
    Private Sub txtValorZCP_Validated(sender As Object, e As EventArgs) Handles txtValorZCP.Validated
        If Me.TextboxValidator1.GetDataType(Me.txtValorZCP) = DataTypeConstants.Decimal Then
            WelbeTo.ControlExtensions.ConvertToNumIfRequired(Me.txtValorZCP, Me.TextboxValidator1, Me.NDecimals)
        End If
    End Sub

#End Region

#Region "Ventajas"

    ''' <summary>
    ''' Stages a ventaja code. Unlike the other panels, a code already in lvVentajas is reported as
    ''' an error and left untouched. loMsg keeps its default value, which is not Yes, so nothing is
    ''' removed or added.
    ''' </summary>
    Private Sub btnVentajasInsertar_Click(sender As Object, e As EventArgs) Handles btnVentajasInsertar.Click
        Dim pListView = Me.lvVentajas
        If ControlExtensions.ValidateCombobox(Me.cboCodigoVentaja, Me.RequiredValidator1, True) Then
            Dim loMsg As MsgBoxResult
            Dim listViewVenItem As ListViewItem = ControlExtensions.SearchByKey(pListView, Me.cboCodigoVentaja.SelectedValue)
            If IsNothing(listViewVenItem) Then
                loMsg = MsgBoxResult.Yes
            Else
                ScreenUtils.ShowMessageError(My.Resources.ErrorCodAlreadyExists)
            End If

            If loMsg = MsgBoxResult.Yes Then
                If Not (IsNothing(listViewVenItem)) Then
                    pListView.Items.Remove(listViewVenItem)
                End If
                listViewVenItem = New ListViewItem(Me.cboCodigoVentaja.SelectedValue.ToString())
                ' The second column holds the combo text with the code followed by the Ciphen
                ' resource removed, keeping the remaining description part.
                listViewVenItem.SubItems.Add(Me.cboCodigoVentaja.Text.Replace(Me.cboCodigoVentaja.SelectedValue + My.Resources.Ciphen, My.Resources.EmptyString))
                pListView.Items.Add(listViewVenItem)
                pListView.Items(pListView.Items.Count - 1).EnsureVisible
            End If

            ' The combo is reset whether or not a row was added.
            Me.cboCodigoVentaja.SelectedIndex = -1
        End If
    End Sub

    Private Sub btnVentajasEliminar_Click(sender As Object, e As EventArgs) Handles btnVentajasEliminar.Click
        If Me.lvVentajas.Items.Count <> 0 Then
            If Me.lvVentajas.SelectedIndices.Count = 0 Then
                Me.lvVentajas.Items(0).Selected = True
            End If
            Me.lvVentajas.Items.RemoveAt(Me.lvVentajas.SelectedIndices(0))
        End If
    End Sub

    ''' <summary>
    ''' Allowed only while btnVentajasInsertar is enabled. It reselects the code by prefix match and
    ''' removes the row so it can be reinserted.
    ''' </summary>
    Private Sub lvVentajas_DoubleClick(sender As Object, e As EventArgs) Handles lvVentajas.DoubleClick
        If Me.lvVentajas.SelectedItems.Count > 0 And Me.btnVentajasInsertar.Enabled Then
            Dim itm As ListViewItem = Me.lvVentajas.SelectedItems(0)
            Me.cboCodigoVentaja.SelectedIndex = Me.cboCodigoVentaja.FindString(itm.SubItems(0).Text)
            Me.lvVentajas.Items.RemoveAt(Me.lvVentajas.SelectedIndices(0))
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Applies the staged data. For rbActualizar and rbEliminar, at least one article must be
    ''' checked and something must be staged; rbSimi skips both checks and leaves the line list
    ''' empty. After confirmation, the SQL lists are built and sent, the panels are cleared and a
    ''' result message is shown.
    ''' </summary>
    Private Sub btnModificar_Click(sender As Object, e As EventArgs) Handles btnModificar.Click
        Try
            Dim listViewItemToModifyRel As New List(Of ListViewItem)
            If Not rbSimi.Checked Then
                listViewItemToModifyRel = Me.lvItems.Items.Cast(Of ListViewItem).ToList().FindAll(Function(i) i.Checked)
                If listViewItemToModifyRel.Count = 0 Then
                    'Si no hay artículos marcados en el lv principal
                    ScreenUtils.ShowMessageError(My.Resources.NoItemsToModify)
                    Exit Sub
                Else
                    If ValidateListViewsEmpty() Then
                        ScreenUtils.ShowMessageError(My.Resources.ErrorNoDataInAnyFieldOrAssociateFastCharge)
                        Exit Sub
                    End If
                End If
            End If

            ' The question names the action (update or delete) and the scope: all elements for
            ' rbSimi, marked elements otherwise. NotRelevant is appended whenever rbSimi is
            ' checked and rbActualizar is not.
            Dim msg As String = String.Format(My.Resources.ExecuteActionThisAction, If(rbActualizar.Checked, My.Resources.Update, My.Resources.DeleteLine), If(rbSimi.Checked, My.Resources.AllElements, My.Resources.MarkedElements))

            If rbSimi.Checked And Not rbActualizar.Checked() Then msg += My.Resources.NotRelevant
            If ScreenUtils.ShowMessageQuestion(msg) = MsgBoxResult.No Then
                Exit Sub
            End If

            ' Check locked DDT
            Dim lbWasLocked As Boolean = DDTUtils.IsDDTLocked(Me.iddt, False)

            Me.Cursor = Cursors.WaitCursor

            'Modificar las ddts
            If Me.rbActualizar.Checked Then
                ' Update first sends DeleteQuery, so the staged codes' existing values are removed
                ' before UpdateQueryFormatData writes the new ones. Each list is built just before
                ' it is sent, so a GetGEA failure in the second list happens after the first was
                ' sent. Delete mode sends only DeleteQuery; the remaining case, rbSimi, sends
                ' UpdateAllLines.
                db.ModifyInDB(DeleteQuery(listViewItemToModifyRel))
                db.ModifyInDB(UpdateQueryFormatData(listViewItemToModifyRel))
            ElseIf Me.rbEliminar.Checked Then
                db.ModifyInDB(DeleteQuery(listViewItemToModifyRel))
            Else
                db.ModifyInDB(UpdateAllLines())
            End If
            Me.Cursor = Cursors.Default

            'Limpiar los controles
            ClearControlsBeforeUpdate()

            ' The lock state was read before any modification; if the DDT was locked then, it is
            ' selected again in DDTUtils.DDTInnerList here.
            If lbWasLocked Then
                DDTUtils.DDTInnerList.SelectDDT(Me.iddt, False)
            End If

            ScreenUtils.ShowMessageInfo(String.Format(My.Resources.DdtUpdateText, If(Me.rbActualizar.Checked, My.Resources.Updated, My.Resources.Modify)))
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            Me.Activate()
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            Me.Activate()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' True when nothing at all is staged: all four list views are empty and none of Lista, Destino
    ''' or Origen is chosen. And evaluates every operand, which gives the same result as AndAlso
    ''' here.
    ''' </summary>
    Private Function ValidateListViewsEmpty() As Boolean
        Return Me.lvInfoCom.Items.Count = 0 And
               Me.lvVentajas.Items.Count = 0 And
               Me.lvDocumento.Items.Count = 0 And
               Me.lvSufijos.Items.Count = 0 And
               Me.cboLista.SelectedIndex = -1 And
               Me.cboDestino.SelectedIndex = -1 And
               Me.cboOrigen.SelectedIndex = -1
    End Function

#Region "QUERY FASTCHARGE"
    ''' <summary>
    ''' Builds the rbSimi batch. The NART values returned by SQLQueryArtCodOperatorio for this DDT
    ''' are joined with the CiphenComasSpaces separator into one argument for
    ''' SQLUpdateAllLinesByArt; for example, articles A and B become "A" + separator + "B". With no
    ''' articles that statement is skipped, but SQLUpdateCOFAftrChangeAllLines is added in every
    ''' case.
    ''' </summary>
    Private Function UpdateAllLines() As List(Of String)
        Dim doQueries As New List(Of String)
        'Recuperamos los articulos afectados por el cambio
        Dim lstitemsAfectados As List(Of ART) = db.QueryDB(Of ART)(String.Format(My.Resources.SQLQueryArtCodOperatorio, Me.iddt))
        Dim pConcat = My.Resources.CiphenComasSpaces
        Dim lstNart As String = String.Join(pConcat, lstitemsAfectados.Select(Function(x) x.NART).ToList())
        If Not String.IsNullOrEmpty(lstNart) Then
            doQueries.Add(String.Format(My.Resources.SQLUpdateAllLinesByArt, Me.iddt, lstNart))
        End If

        doQueries.Add(String.Format(My.Resources.SQLUpdateCOFAftrChangeAllLines, Me.iddt))

        Return doQueries
    End Function

    ''' <summary>
    ''' Builds per-line statements, using each checked row's SubItems(3), the NART from
    ''' PopulateArtListView, as the line key. GetGEA reads the rules for that line's article type,
    ''' and a group is skipped when its GEA flag equals Forbidden.Key. ICPL guards ZCP and suffix
    ''' rows, ISRG guards ventajas, and CLISTA, CARTPAYORI and CARTPAYPRC guard the three combos;
    ''' documents have no guard.
    ''' </summary>
    Private Function DeleteQuery(listViewItemToModifyRel As List(Of ListViewItem)) As List(Of String)
        Dim doQueries As New List(Of String)

        For Each lvItem As ListViewItem In listViewItemToModifyRel
            Dim geaData As GEA = GetGEA(lvItem.SubItems(3).Text)
            If Not Forbidden.Key.Equals(geaData.ICPL) Then
                If lvInfoCom.Items.Count > 0 Then
                    ' Suffix codes use the same ZCP delete statement as lvInfoCom, each passing
                    ' the staged codes of its own list joined by ConcatLvItems.
                    doQueries.Add(String.Format(My.Resources.SQLDeleteValueAllZCPOfGivenLine, Me.iddt, lvItem.SubItems(3).Text, ConcatLvItems(lvInfoCom)))
                End If
                If lvSufijos.Items.Count > 0 Then
                    doQueries.Add(String.Format(My.Resources.SQLDeleteValueAllZCPOfGivenLine, Me.iddt, lvItem.SubItems(3).Text, ConcatLvItems(lvSufijos)))
                End If
            End If
            If (Not Forbidden.Key.Equals(geaData.ISRG) AndAlso lvVentajas.Items.Count > 0) Then
                doQueries.Add(String.Format(My.Resources.SQLDeleteValueAllVENCodeItemOfGivenLine, Me.iddt, lvItem.SubItems(3).Text, ConcatLvItems(lvVentajas)))
            End If
            If (lvDocumento.Items.Count > 0) Then
                doQueries.Add(String.Format(My.Resources.SQLDeleteValueAllDocOfGivenLine, Me.iddt, lvItem.SubItems(3).Text, ConcatLvItems(lvDocumento)))
            End If
            ' The three combos are also handled here in update mode. With rbEliminar unchecked,
            ' this branch emits the update statement with the selected value, so rbActualizar sets
            ' them in this pass rather than in UpdateQueryFormatData.
            If (Me.cboLista.SelectedIndex > -1 And Not Forbidden.Key.Equals(geaData.CLISTA)) Then
                If Me.rbEliminar.Checked Then
                    doQueries.Add(String.Format(My.Resources.SQLDeleteValueLista, Me.iddt, lvItem.SubItems(3).Text))
                Else
                    doQueries.Add(String.Format(My.Resources.SQLQueryUpdateLOrig, Me.iddt, Me.cboLista.SelectedValue, lvItem.SubItems(3).Text))
                End If
            End If
            If (Me.cboOrigen.SelectedIndex > -1 And Not Forbidden.Key.Equals(geaData.CARTPAYORI)) Then
                If Me.rbEliminar.Checked Then
                    doQueries.Add(String.Format(My.Resources.SQLDeleteValueLpayOri, Me.iddt, lvItem.SubItems(3).Text))
                Else
                    doQueries.Add(String.Format(My.Resources.SQLQueryUpdateLpayori, Me.iddt, Me.cboOrigen.SelectedValue, lvItem.SubItems(3).Text))
                End If
            End If
            If (Me.cboDestino.SelectedIndex > -1 And Not Forbidden.Key.Equals(geaData.CARTPAYPRC)) Then
                If Me.rbEliminar.Checked Then
                    doQueries.Add(String.Format(My.Resources.SQLDeleteValueCarcPay, Me.iddt, lvItem.SubItems(3).Text))
                Else
                    doQueries.Add(String.Format(My.Resources.SQLUpdateLine, Me.iddt, Me.cboDestino.SelectedValue, lvItem.SubItems(3).Text))
                End If
            End If
            ' One SQLUpdateCOFAftrChange statement is added for every line, even when all the
            ' groups above were skipped.
            doQueries.Add(String.Format(My.Resources.SQLUpdateCOFAftrChange, Me.iddt, lvItem.SubItems(3).Text))
        Next
        Return doQueries
    End Function

    ''' <summary>
    ''' Two lookups, each taking index (0). The article row for this DDT and line gives CARTTYP;
    ''' then the GEA row is read for OperationDate, Substring(5, 4) of iddt and that type. An empty
    ''' result throws, so the list being built is never returned or sent.
    ''' </summary>
    Private Function GetGEA(pNCOFOLIN As String) As GEA
        Dim articulo As ART = db.QueryDB(Of ART)(String.Format(My.Resources.SQLqueryRFECHAAndIDDTandCOD_RUB, iddt, pNCOFOLIN))(0)
        Return db.QueryDB(Of GEA)(String.Format(My.Resources.SQLGEA, OperationDate.ToIso(), iddt.Substring(5, 4), articulo.CARTTYP))(0)
    End Function

    ''' <summary>
    ''' For each checked line, adds one statement per staged row, with the same GEA guards as
    ''' DeleteQuery. ZCP and suffix rows pass iddt, NART, the code, the column-2 tag and the value,
    ''' with LineBreak resource occurrences replaced by the QuotationMark resource. Ventajas pass
    ''' only the code; documents pass the code, the presence and the document text. Lista, Origen
    ''' and Destino are not written here.
    ''' </summary>
    Private Function UpdateQueryFormatData(listViewItemToModifyRel As List(Of ListViewItem)) As List(Of String)
        Dim doQueries As New List(Of String)
        For Each lvItem As ListViewItem In listViewItemToModifyRel
            Dim geaData As GEA = GetGEA(lvItem.SubItems(3).Text)

            If Not Forbidden.Key.Equals(geaData.ICPL) Then
                For Each zcpItem In lvInfoCom.Items
                    doQueries.Add(String.Format(My.Resources.SQLQueryFragmentUpdateZCPAvailabilityFastCharge, iddt, lvItem.SubItems(3).Text, zcpItem.Text, zcpItem.SubItems(2).Text, zcpItem.SubItems(1).Text.Replace(My.Resources.LineBreak, My.Resources.QuotationMark)))
                Next

                For Each sufItem In lvSufijos.Items
                    doQueries.Add(String.Format(My.Resources.SQLQueryFragmentUpdateZCPAvailabilityFastCharge, iddt, lvItem.SubItems(3).Text, sufItem.Text, sufItem.SubItems(2).Text, sufItem.SubItems(1).Text.Replace(My.Resources.LineBreak, My.Resources.QuotationMark)))
                Next
            End If
            If Not Forbidden.Key.Equals(geaData.ISRG) Then
                For Each venItem In lvVentajas.Items
                    doQueries.Add(String.Format(My.Resources.SQLUpdateSristringgValueFastCharge, iddt, lvItem.SubItems(3).Text, venItem.Text))
                Next
            End If
            For Each docItem In lvDocumento.Items
                doQueries.Add(String.Format(My.Resources.SQLQueryFragmentUpdateDocAvailabilityFastCharge, iddt, lvItem.SubItems(3).Text, docItem.Text, docItem.SubItems(1).Text, docItem.SubItems(2).Text))
            Next

        Next
        Return doQueries
    End Function

    ''' <summary>
    ''' Joins the key column of every row with the CiphenComasSpaces separator; rows X and Y give
    ''' "X" + separator + "Y". An empty list gives an empty string, though DeleteQuery only calls
    ''' this for non-empty lists.
    ''' </summary>
    Private Function ConcatLvItems(pListView As ListView) As Object
        Dim pConcat = My.Resources.CiphenComasSpaces
        Return String.Join(pConcat, pListView.Items.Cast(Of ListViewItem).Select(Function(x) x.Text).ToList())
    End Function

#End Region

#Region "Documentos"

    Private Sub btnBorrarDocumento_Click(sender As Object, e As EventArgs) Handles btnBorrarDocumento.Click
        If Me.lvDocumento.Items.Count <> 0 Then
            If Me.lvDocumento.SelectedIndices.Count = 0 Then
                Me.lvDocumento.Items(0).Selected = True
            End If
            Me.lvDocumento.Items.RemoveAt(Me.lvDocumento.SelectedIndices(0))
        End If
    End Sub

    ''' <summary>
    ''' Stages a document code. Presence is required only outside delete mode. txtDocumento is
    ''' validated only while enabled, which cboPresencia_SelectedIndexChanged allows just for the
    ''' PresencePER value. Overwrite handling follows the ZCP panel; the columns are code, presence
    ''' and text, the last two empty in delete mode.
    ''' </summary>
    Private Sub btnInsertarDocumento_Click(sender As Object, e As EventArgs) Handles btnInsertarDocumento.Click
        Dim pListView As ListView = Me.lvDocumento
        If ControlExtensions.ValidateCombobox(Me.cboDocumento, Me.RequiredValidator1, True) Then
            If Me.rbEliminar.Checked OrElse ControlExtensions.ValidateCombobox(Me.cboPresencia, Me.RequiredValidator1, True) Then
                If Not Me.txtDocumento.Enabled OrElse ControlExtensions.ValidateTextbox(Me.txtDocumento, Me.TextboxValidator1) Then
                    Dim listViewDocItem As ListViewItem = ControlExtensions.SearchByKey(pListView, Me.cboDocumento.SelectedValue)
                    Dim loMsg As MsgBoxResult
                    If IsNothing(listViewDocItem) Then
                        loMsg = MsgBoxResult.Yes
                    Else
                        loMsg = ScreenUtils.ShowMessageQuestion(My.Resources.OverWriteItem)
                    End If

                    If loMsg = MsgBoxResult.Yes Then
                        If Not (IsNothing(listViewDocItem)) Then
                            pListView.Items.Remove(listViewDocItem)
                        End If
                        listViewDocItem = New ListViewItem(Me.cboDocumento.SelectedValue.ToString())
                        listViewDocItem.SubItems.Add(If(Me.rbEliminar.Checked, My.Resources.EmptyString, Me.cboPresencia.SelectedValue))
                        listViewDocItem.SubItems.Add(If(Me.rbEliminar.Checked, My.Resources.EmptyString, Me.txtDocumento.Text))
                        pListView.Items.Add(listViewDocItem)
                        pListView.Items(pListView.Items.Count - 1).EnsureVisible
                    End If

                    ' Reset after every validated attempt, including a refused overwrite.
                    Me.cboDocumento.SelectedIndex = -1
                    Me.cboPresencia.SelectedIndex = -1
                    Me.txtDocumento.Clear()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restores the code, presence and text into the editor and removes the row. Selecting the
    ''' presence first runs cboPresencia_SelectedIndexChanged, which clears and enables or disables
    ''' txtDocumento, so the text must be assigned after it.
    ''' </summary>
    Private Sub lvDocumento_DoubleClick(sender As Object, e As EventArgs) Handles lvDocumento.DoubleClick
        If Me.lvDocumento.SelectedItems.Count > 0 And Me.btnInsertarDocumento.Enabled Then
            Dim itm As ListViewItem = Me.lvDocumento.SelectedItems(0)
            Me.cboDocumento.SelectedIndex = Me.cboDocumento.FindString(itm.SubItems(0).Text)
            Me.cboPresencia.SelectedIndex = Me.cboPresencia.FindString(itm.SubItems(1).Text)
            Me.txtDocumento.Text = itm.SubItems(2).Text
            Me.lvDocumento.Items.RemoveAt(Me.lvDocumento.SelectedIndices(0))
        End If
    End Sub

    ''' <summary>
    ''' Any presence other than PresencePER clears and disables txtDocumento; deselection (-1)
    ''' changes nothing.
    ''' </summary>
    Private Sub cboPresencia_SelectedIndexChanged(sender As Object, e As EventArgs)
        If Me.cboPresencia.SelectedIndex > -1 Then
            If Me.cboPresencia.SelectedValue = My.Resources.PresencePER Then
                Me.txtDocumento.Clear()
                Me.txtDocumento.Enabled = True
            Else
                Me.txtDocumento.Clear()
                Me.txtDocumento.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Limpiar los controles una vez modificada las ddts
    ''' </summary>
    Private Sub ClearControlsBeforeUpdate()
        Me.lvDocumento.Items.Clear()
        Me.lvInfoCom.Items.Clear()
        Me.lvVentajas.Items.Clear()
        Me.lvSufijos.Items.Clear()
        Me.cboLista.SelectedIndex = -1
        Me.cboOrigen.SelectedIndex = -1
        Me.cboDestino.SelectedIndex = -1
        ' Unchecks every article through the Select None handler.
        btnSelectNone_Click(Nothing, EventArgs.Empty)

        ' In delete mode, the handler is rerun so the delete combos are read from the DDT again
        ' after the modification.
        If Me.rbEliminar.Checked Then
            rbEliminar_CheckedChanged(Nothing, EventArgs.Empty)
        End If
    End Sub

#End Region

#Region "sufijos"
    ''' <summary>
    ''' Stages a suffix code the way btnInformacionInsertar_Click stages ZCP codes, with cboOpciones
    ''' added to the checks. Its required flag, set by cboCodigoSufijo_SelectedIndexChanged, is true
    ''' only for list-type suffixes. In delete mode none of the value checks run.
    ''' </summary>
    Private Sub btnInsertarSufijo_Click(sender As Object, e As EventArgs) Handles btnInsertarSufijo.Click
        Dim pListView = Me.lvSufijos
        Me.TextboxValidator1.ErrorProvider.SetError(Me.cboCodigoSufijo, My.Resources.EmptyString)
        If ControlExtensions.ValidateCombobox(Me.cboCodigoSufijo, Me.RequiredValidator1, True) Then
            If Me.rbEliminar.Checked OrElse
               (ControlExtensions.ValidateTextbox(Me.txtValorSufijo, Me.TextboxValidator1) AndAlso
                ControlExtensions.ValidateDatePicker(Me.dtpSufijo, Me.TextboxValidator1, My.Resources.StringDateTimeReg) AndAlso
                ControlExtensions.ValidateCombobox(Me.cboOpciones, Me.RequiredValidator1, Me.RequiredValidator1.GetRequired(Me.cboOpciones))) Then
                Dim listViewDocItem As ListViewItem
                Dim iCodigo As String
                If (Me.cboCodigoSufijo.SelectedIndex <> -1) Then
                    iCodigo = Me.cboCodigoSufijo.SelectedValue
                Else
                    iCodigo = Me.cboCodigoSufijo.Text.ToUpper
                    Dim rgx As New Regex(My.Resources.NoEspecialCharactersReg)
                    If Not rgx.Match(iCodigo).Success Then
                        Me.TextboxValidator1.ErrorProvider.SetError(Me.cboCodigoSufijo, My.Resources.ErrorCodAction)
                        Exit Sub
                    End If
                End If
                listViewDocItem = ControlExtensions.SearchByKey(pListView, iCodigo)
                Dim loMsg As MsgBoxResult
                If IsNothing(listViewDocItem) Then
                    loMsg = MsgBoxResult.Yes
                Else
                    loMsg = ScreenUtils.ShowMessageQuestion(My.Resources.OverWriteItem)
                End If

                If loMsg = MsgBoxResult.Yes Then
                    If Not (IsNothing(listViewDocItem)) Then
                        pListView.Items.Remove(listViewDocItem)
                    End If
                    listViewDocItem = New ListViewItem(iCodigo)
                    listViewDocItem.SubItems.Add(If(Me.rbEliminar.Checked, My.Resources.EmptyString, Me.txtValorSufijo.Text))
                    listViewDocItem.SubItems.Add(txtValorSufijo.Tag?.ToString)
                    pListView.Items.Add(listViewDocItem)
                    pListView.Items(pListView.Items.Count - 1).EnsureVisible
                End If

                ' The picker value and cboOpciones' selection are changed before txtValorSufijo is
                ' cleared, because their change handlers write into txtValorSufijo.
                Me.cboCodigoSufijo.SelectedIndex = -1
                Me.cboCodigoSufijo.Text = My.Resources.EmptyString
                Me.dtpSufijo.Visible = False
                Me.dtpSufijo.Value = Date.Now
                Me.cboOpciones.SelectedIndex = -1
                Me.cboOpciones.Text = My.Resources.EmptyString
                Me.cboOpciones.Visible = False
                Me.txtValorSufijo.Clear()
                Me.txtValorSufijo.Tag = Nothing
                Me.txtValorSufijo.Visible = True
                Me.txtValorSufijo.MaxLength = 1
                Me.txtValorSufijo.TextAlign = HorizontalAlignment.Left
                Me.TextboxValidator1.SetRegularExpression(Me.txtValorSufijo, My.Resources.AlphaNumericValues)
                Me.TextboxValidator1.SetRegExErrorMessage(Me.txtValorSufijo, My.Resources.ErrorEditValueCharNumeric)
                Me.TextboxValidator1.SetDataType(Me.txtValorSufijo, DataTypeConstants.String)
            End If
        End If
    End Sub

    Private Sub btnBorrarSufijo_Click(sender As Object, e As EventArgs) Handles btnBorrarSufijo.Click
        If Me.lvSufijos.Items.Count <> 0 Then
            If Me.lvSufijos.SelectedIndices.Count = 0 Then
                Me.lvSufijos.Items(0).Selected = True
            End If
            Me.lvSufijos.Items.RemoveAt(Me.lvSufijos.SelectedIndices(0))
        End If
    End Sub

    ''' <summary>
    ''' Works like lvInfoCom_DoubleClick, but a list-type suffix restores its value by reselecting
    ''' the stored value in cboOpciones through FindString instead of writing the text box.
    ''' </summary>
    Private Sub lvSufijos_DoubleClick(sender As Object, e As EventArgs) Handles lvSufijos.DoubleClick
        If Me.lvSufijos.SelectedItems.Count > 0 Then
            Dim itm As ListViewItem = Me.lvSufijos.SelectedItems(0)
            Me.cboCodigoSufijo.SelectedIndex = Me.cboCodigoSufijo.FindString(itm.SubItems(0).Text)
            If Me.dtpSufijo.Visible Then
                Me.dtpSufijo.Value = CDate(itm.SubItems(1).Text)
            ElseIf Me.cboOpciones.Visible Then
                Me.cboOpciones.SelectedIndex = Me.cboOpciones.FindString(itm.SubItems(1).Text)
            Else
                If Me.txtValorSufijo.Enabled Then Me.txtValorSufijo.Text = itm.SubItems(1).Text
            End If
            Me.txtValorSufijo.Tag = itm.SubItems(2).Text
            Me.lvSufijos.Items.RemoveAt(Me.lvSufijos.SelectedIndices(0))
        End If
    End Sub

    ''' <summary>
    ''' Reconfigures the suffix value editor from the selected code's catalog row. Unlike ZCP codes,
    ''' the regex and error message come from the row itself (CSUFREGEX, CSUFREGEXERROR). The
    ''' required flags of dtpSufijo and cboOpciones are switched so that only the date and list
    ''' types demand their own input. A code with no catalog row leaves suf as Nothing, and the
    ''' resulting exception is shown as a critical error.
    ''' </summary>
    Private Sub cboCodigoSufijo_SelectedIndexChanged(sender As Object, e As EventArgs)
        If Me.cboCodigoSufijo.SelectedIndex > -1 AndAlso Not Me.rbEliminar.Checked Then
            Me.TextboxValidator1.ErrorProvider.SetError(Me.cboCodigoSufijo, My.Resources.EmptyString)
            Me.txtValorSufijo.Text = Nothing

            Try
                Dim suf As jsonSufijosConsultarTodos = lstSufijos.Find(Function(x) x.CSUF = Me.cboCodigoSufijo.SelectedValue)
                Select Case suf.CSUFTYP
                    Case My.Resources.NumericString
                        Me.dtpSufijo.Visible = False
                        Me.RequiredValidator1.SetRequired(dtpSufijo, False)
                        Me.cboOpciones.Visible = False
                        Me.RequiredValidator1.SetRequired(cboOpciones, False)
                        Me.txtValorSufijo.Visible = True
                        Me.txtValorSufijo.MaxLength = 13
                        Me.txtValorSufijo.TextAlign = HorizontalAlignment.Right
                        Me.TextboxValidator1.SetRegularExpression(Me.txtValorSufijo, suf.CSUFREGEX)
                        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtValorSufijo, suf.CSUFREGEXERROR)
                        Me.TextboxValidator1.SetDataType(Me.txtValorSufijo, DataTypeConstants.Decimal)
                    Case My.Resources.DescBreveString
                        Me.dtpSufijo.Visible = False
                        Me.RequiredValidator1.SetRequired(dtpSufijo, False)
                        Me.cboOpciones.Visible = False
                        Me.RequiredValidator1.SetRequired(cboOpciones, False)
                        Me.txtValorSufijo.Visible = True
                        Me.txtValorSufijo.MaxLength = 40
                        Me.txtValorSufijo.TextAlign = HorizontalAlignment.Left
                        Me.TextboxValidator1.SetRegularExpression(Me.txtValorSufijo, suf.CSUFREGEX)
                        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtValorSufijo, suf.CSUFREGEXERROR)
                        Me.TextboxValidator1.SetDataType(Me.txtValorSufijo, DataTypeConstants.String)
                    Case My.Resources.ProhibitedString
                        Me.dtpSufijo.Visible = False
                        Me.RequiredValidator1.SetRequired(dtpSufijo, False)
                        Me.cboOpciones.Visible = False
                        Me.RequiredValidator1.SetRequired(cboOpciones, False)
                        Me.txtValorSufijo.Visible = True
                        Me.txtValorSufijo.MaxLength = 2
                        Me.txtValorSufijo.TextAlign = HorizontalAlignment.Left
                        Me.TextboxValidator1.SetRegularExpression(Me.txtValorSufijo, suf.CSUFREGEX)
                        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtValorSufijo, suf.CSUFREGEXERROR)
                        Me.TextboxValidator1.SetRequired(txtValorSufijo, True)
                        Me.TextboxValidator1.SetDataType(Me.txtValorSufijo, DataTypeConstants.String)
                    Case My.Resources.ListaString
                        Me.dtpSufijo.Visible = False
                        Me.RequiredValidator1.SetRequired(dtpSufijo, False)
                        Me.txtValorSufijo.Visible = False
                        Me.cboOpciones.Visible = True
                        Me.RequiredValidator1.SetRequired(cboOpciones, True)
                        Me.TextboxValidator1.SetRegularExpression(Me.txtValorSufijo, My.Resources.EmptyString)
                        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtValorSufijo, My.Resources.EmptyString)
                        Me.TextboxValidator1.SetDataType(Me.txtValorSufijo, DataTypeConstants.String)
                        ' The options are the catalog rows that share the selected CSUF, one entry
                        ' per row.
                        PopulateCombo(Me.cboOpciones, ConvertSufijos(lstSufijos.FindAll(Function(x) x.CSUF = Me.cboCodigoSufijo.SelectedValue)))
                    Case My.Resources.DateTimeString
                        Me.txtValorSufijo.Text = String.Empty
                        Me.txtValorSufijo.Visible = False
                        Me.cboOpciones.Visible = False
                        Me.RequiredValidator1.SetRequired(cboOpciones, False)
                        Me.dtpSufijo.Visible = True
                        RequiredValidator1.SetRequired(dtpSufijo, True)
                        Me.dtpSufijo.Enabled = True
                        Me.dtpSufijo.CustomFormat = My.Resources.CustomFormat
                        ' For date suffixes, CSUFREGEX serves as a date format and is kept in
                        ' formatDate for dtpSufijo_ValueChanged.
                        Me.formatDate = suf.CSUFREGEX
                        Me.TextboxValidator1.SetRegularExpression(Me.txtValorSufijo, My.Resources.EmptyString)
                        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtValorSufijo, My.Resources.EmptyString)
                        Me.TextboxValidator1.SetDataType(Me.txtValorSufijo, DataTypeConstants.String)
                    Case Else
                        Me.dtpSufijo.Visible = False
                        Me.RequiredValidator1.SetRequired(dtpSufijo, False)
                        Me.cboOpciones.Visible = False
                        Me.RequiredValidator1.SetRequired(cboOpciones, False)
                        Me.txtValorSufijo.Visible = True
                        Me.txtValorSufijo.MaxLength = 1
                        Me.txtValorSufijo.TextAlign = HorizontalAlignment.Left
                        Me.TextboxValidator1.SetRegularExpression(Me.txtValorSufijo, suf.CSUFREGEX)
                        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtValorSufijo, suf.CSUFREGEXERROR)
                        Me.TextboxValidator1.SetDataType(Me.txtValorSufijo, DataTypeConstants.String)
                End Select

                ' Every suffix type gets the PresencePER resource as its Tag, which is stored in
                ' column 2 of the staged row.
                Me.txtValorSufijo.Tag = My.Resources.PresencePER
            Catch ex As Exception
                ScreenUtils.ShowCriticalError(ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The same formatDate drives both the picker's display and the value text, so what is shown is
    ''' what gets staged.
    ''' </summary>
    Private Sub dtpSufijo_ValueChanged(sender As Object, e As EventArgs) Handles dtpSufijo.ValueChanged
        Me.dtpSufijo.CustomFormat = Me.formatDate
        Me.txtValorSufijo.Text = Me.dtpSufijo.Value.ToString(Me.formatDate)
        Me.TextboxValidator1.ErrorProvider.SetError(Me.dtpSufijo, My.Resources.EmptyString)
    End Sub

    'evento que carga el campo valor en cuando se elige una opcion de lista sin recargar el form
    Private Sub cboOpciones_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboOpciones.SelectedIndexChanged
        ' The option's key, CSUFOPCION, becomes the suffix value; deselecting writes Nothing,
        ' which the text box shows as empty.
        Me.txtValorSufijo.Text = Me.cboOpciones.SelectedValue
        Me.RequiredValidator1.ErrorProvider.SetError(Me.cboOpciones, My.Resources.EmptyString)
    End Sub

#End Region

#Region "Radio buttons"

    ''' <summary>
    ''' Switches to delete mode. Staged lists are cleared, value inputs disabled, and the code
    ''' combos refilled with codes stored on this DDT (CPL, SRG, DVD) instead of the dated catalogs,
    ''' so only existing codes can be picked. Suffixes are not offered: their combo is emptied and
    ''' tpSufijos disabled.
    ''' </summary>
    Private Sub rbEliminar_CheckedChanged(sender As Object, e As EventArgs) Handles rbEliminar.CheckedChanged
        If Me.rbEliminar.Checked Then
            'Vaciamos los listview
            Me.lvInfoCom.Items.Clear()
            Me.lvVentajas.Items.Clear()
            Me.lvDocumento.Items.Clear()
            Me.lvSufijos.Items.Clear()

            'Eliminar los errorprovider
            TextboxValidator1.ErrorProvider.SetError(txtValorZCP, My.Resources.EmptyString)
            TextboxValidator1.ErrorProvider.SetError(dtpValorZCP, My.Resources.EmptyString)
            TextboxValidator1.ErrorProvider.SetError(cboPresencia, My.Resources.EmptyString)
            TextboxValidator1.ErrorProvider.SetError(txtDocumento, My.Resources.EmptyString)
            TextboxValidator1.ErrorProvider.SetError(txtValorSufijo, My.Resources.EmptyString)
            TextboxValidator1.ErrorProvider.SetError(dtpSufijo, My.Resources.EmptyString)
            RequiredValidator1.ErrorProvider.SetError(cboOpciones, My.Resources.EmptyString)

            'Desactivamos los controles y los limpiamos
            cboLista.SelectedValue = -1
            cboOrigen.SelectedValue = -1
            cboDestino.SelectedValue = -1
            txtValorZCP.Enabled = False
            dtpValorZCP.Enabled = False
            cboLista.Enabled = True
            cboDestino.Enabled = True
            cboOrigen.Enabled = True
            cboPresencia.Enabled = False
            txtDocumento.Enabled = False
            txtValorSufijo.Enabled = False
            dtpSufijo.Enabled = False
            cboOpciones.Enabled = False
            cboCodigoVentaja.Enabled = True
            cboCodigoZCP.Enabled = True
            cboDocumento.Enabled = True

            'Limpiamos los textbox
            Me.txtValorZCP.Clear()
            Me.cboPresencia.SelectedIndex = -1
            Me.cboCodigoVentaja.SelectedIndex = -1
            Me.cboDocumento.SelectedIndex = -1
            Me.txtDocumento.Clear()
            Me.txtValorSufijo.Clear()


            ' The handler is detached while the combo is reset and rebound, so the reset and the
            ' new DataSource do not run it.
            RemoveHandler Me.cboCodigoZCP.SelectedIndexChanged, AddressOf cboCodigoZCP_SelectedIndexChanged
            Me.cboCodigoZCP.SelectedIndex = -1

            RemoveHandler cboCodigoSufijo.SelectedIndexChanged, AddressOf cboCodigoSufijo_SelectedIndexChanged
            Me.cboCodigoSufijo.SelectedIndex = -1

            ' PopulateCombo re-enables cboCodigoZCP with the CPL codes of this DDT.
            Dim lstCPline As List(Of CPL) = db.QueryDB(Of CPL)(String.Format(My.Resources.SQLCpl, iddt))
            PopulateCombo(cboCodigoZCP, ConvertCpl(lstCPline))
            AddHandler Me.cboCodigoZCP.SelectedIndexChanged, AddressOf cboCodigoZCP_SelectedIndexChanged

            'No se permitiran modificar los sufijos
            PopulateCombo(Me.cboCodigoSufijo, New List(Of Object))
            Me.tpSufijos.Enabled = False
            AddHandler Me.cboCodigoSufijo.SelectedIndexChanged, AddressOf cboCodigoSufijo_SelectedIndexChanged

            'Buscamos los srg que se han guardado y ponemos el codigo sin repetir.
            Dim lstSrg As List(Of SRG) = db.QueryDB(Of SRG)(String.Format(My.Resources.SQLSrg, iddt))
            PopulateCombo(cboCodigoVentaja, ConvertSrg(lstSrg))

            'Buscamos los Doc que se han guardado
            Dim lstDvd As List(Of DVD) = db.QueryDB(Of DVD)(String.Format(My.Resources.SQLDvd, iddt))
            PopulateCombo(Me.cboDocumento, ConvertDvd(lstDvd))
        End If
    End Sub

    ''' <summary>
    ''' rbSimi works without staged values. Errors and selections are cleared and every code and
    ''' value input is disabled, because btnModificar_Click then sends only UpdateAllLines.
    ''' </summary>
    Private Sub rbSimi_CheckedChanged(sender As Object, e As EventArgs) Handles rbSimi.CheckedChanged
        If Me.rbSimi.Checked Then
            'Eliminar los errorprovider
            Me.TextboxValidator1.ErrorProvider.SetError(Me.txtValorZCP, My.Resources.EmptyString)
            Me.TextboxValidator1.ErrorProvider.SetError(Me.dtpValorZCP, My.Resources.EmptyString)
            Me.TextboxValidator1.ErrorProvider.SetError(Me.txtValorSufijo, My.Resources.EmptyString)
            Me.TextboxValidator1.ErrorProvider.SetError(Me.dtpSufijo, My.Resources.EmptyString)
            RequiredValidator1.ErrorProvider.SetError(Me.cboOpciones, My.Resources.EmptyString)
            Me.TextboxValidator1.ErrorProvider.SetError(Me.cboCodigoVentaja, My.Resources.EmptyString)
            Me.TextboxValidator1.ErrorProvider.SetError(Me.cboCodigoZCP, My.Resources.EmptyString)
            Me.TextboxValidator1.ErrorProvider.SetError(Me.cboDocumento, My.Resources.EmptyString)
            Me.TextboxValidator1.ErrorProvider.SetError(Me.cboPresencia, My.Resources.EmptyString)
            Me.TextboxValidator1.ErrorProvider.SetError(Me.txtDocumento, My.Resources.EmptyString)

            Me.cboLista.SelectedValue = -1
            Me.cboOrigen.SelectedValue = -1
            Me.cboDestino.SelectedValue = -1
            Me.cboCodigoVentaja.SelectedIndex = -1
            Me.cboCodigoZCP.SelectedIndex = -1
            Me.cboCodigoSufijo.SelectedIndex = -1
            Me.cboPresencia.SelectedIndex = -1
            Me.cboDocumento.SelectedIndex = -1
            Me.txtDocumento.Clear()

            Me.txtValorZCP.Enabled = False
            Me.dtpValorZCP.Enabled = False
            Me.txtValorSufijo.Enabled = False
            Me.dtpSufijo.Enabled = False
            Me.cboOpciones.Enabled = False
            Me.cboLista.Enabled = False
            Me.cboOrigen.Enabled = False
            Me.cboDestino.Enabled = False
            Me.cboCodigoVentaja.Enabled = False
            Me.cboCodigoZCP.Enabled = False
            Me.cboDocumento.Enabled = False
            Me.cboPresencia.Enabled = False
            Me.txtDocumento.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Returns to update mode. Staged lists are cleared, inputs re-enabled, and the code combos
    ''' refilled from the dated catalogs (ZCP, VEN, DOC) and the grouped suffix list, with the
    ''' change handlers detached during rebinding. Error marks are left as they are. This handler is
    ''' attached only in FastCharge_Load.
    ''' </summary>
    Private Sub rbActualizar_CheckedChanged(sender As Object, e As EventArgs)
        If Me.rbActualizar.Checked Then
            'Vaciamos los listview 
            Me.lvInfoCom.Items.Clear()
            Me.lvVentajas.Items.Clear()
            Me.lvDocumento.Items.Clear()
            Me.lvSufijos.Items.Clear()

            'No Eliminar los errorprovider
            'Activar los controles que habia bloqueados.
            Me.txtValorZCP.Enabled = True
            Me.dtpValorZCP.Enabled = True
            Me.txtValorSufijo.Enabled = True
            Me.dtpSufijo.Enabled = True
            Me.cboOpciones.Enabled = True
            Me.cboLista.Enabled = True
            Me.cboOrigen.Enabled = True
            Me.cboDestino.Enabled = True
            Me.cboCodigoVentaja.Enabled = True
            Me.cboCodigoZCP.Enabled = True
            Me.cboPresencia.Enabled = True
            Me.cboDocumento.Enabled = True

            'Buscamos los zcp que se han guardado.
            RemoveHandler cboCodigoZCP.SelectedIndexChanged, AddressOf cboCodigoZCP_SelectedIndexChanged
            Dim lstPayNatAct As List(Of ZCP) = db.QueryDB(Of ZCP)(String.Format(My.Resources.SQLQueryZCPxFecha, OperationDate.ToIso()))
            PopulateCombo(cboCodigoZCP, ConvertZcp(lstPayNatAct))
            AddHandler cboCodigoZCP.SelectedIndexChanged, AddressOf cboCodigoZCP_SelectedIndexChanged


            RemoveHandler cboCodigoSufijo.SelectedIndexChanged, AddressOf cboCodigoSufijo_SelectedIndexChanged
            ' ConvertSufijos reuses lstSufijos loaded at startup, so the suffix service is not
            ' called again.
            PopulateCombo(Me.cboCodigoSufijo, ConvertSufijos())
            Me.tpSufijos.Enabled = True
            AddHandler cboCodigoSufijo.SelectedIndexChanged, AddressOf cboCodigoSufijo_SelectedIndexChanged

            'Buscamos los srg que se han guardado
            Dim lstSrg As List(Of VEN) = db.QueryDB(Of VEN)(String.Format(My.Resources.SQLQueryVenxFecha, OperationDate.ToIso()))
            PopulateCombo(cboCodigoVentaja, ConvertVen(lstSrg))

            'Buscamos los doc que se han guardado
            Dim lstDvd As List(Of DOC) = db.QueryDB(Of DOC)(String.Format(My.Resources.SQLDoc, OperationDate.ToIso()))
            PopulateCombo(Me.cboDocumento, ConvertDoc(lstDvd))

        End If
    End Sub

#End Region

End Class
