' A form for transferring a customs declaration and fetching the file that results from it. The
' user picks an office and either types or looks up an identifier in one of two mutually exclusive
' text boxes. Validating a box loads the destination combos from the database. Confirming then
' calls ReflexService, records the request in StatusDeclarations, and hands the declaration to
' Transferencia, which downloads and extracts a zip and passes the result to Main. The
' consultation tab lists the saved requests, and double-clicking an eligible row lets btnGenerar2
' run Transferencia again for that row.
Imports DraftReader

Public Class ReflexForm
#Region "Atributos"
    Private ReadOnly columnaOrdenada2 As ListViewColumnSorter
    Private Property OperationDate As Date
    Private Property cuit As String
    Private Property aduana As String
    ''' <summary>
    ''' Filled only by the two Validated handlers, and btnConfirmarClick searches it, so one of
    ''' those handlers must have run before confirming.
    ''' </summary>
    Private Property lstSTA As List(Of STA)
    ''' <summary>
    ''' Set by the lvDeclaraciones double-click and read by BtnClick2, whose button only becomes
    ''' visible once this is assigned.
    ''' </summary>
    Private seleccionado As ListViewItem
    Private objDatabase As DraftReader.Database
#End Region
#Region "Constructor"
    Public Sub New(pCuit As String, pAduana As String)
        ' Llamada necesaria para el Diseñador.
        InitializeComponent()
        ' Sorter attached to lvDeclaraciones, the list filled by tabChanged.
        columnaOrdenada2 = New ListViewColumnSorter(lvDeclaraciones)
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        cuit = pCuit
        aduana = pAduana
        ' Used in the Validated handlers for the operation date and for the STA and BUR queries.
        objDatabase = New DraftReader.Database(AppGlobals.ConectionString, Logging.LogUtils.Logger(GetType(ReflexForm)))
    End Sub
#End Region
#Region "Load"

    ''' <summary>
    ''' Fills cboAduana and preselects the office passed to the constructor. Any failure here closes
    ''' the form, because nothing else can work without the office list.
    ''' </summary>
    Private Sub ReflexForm_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        Try
            Activate()
            Dim objAdu As New AduanasService
            objAdu.setcombo(cboAduana, objAdu.FormatADU(objAdu.GetAduanas), aduana)
        Catch ex As Exception
            ShowMessageError(ex.Message)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Binds ComboItem entries through Label and Key. A Nothing pSelect leaves nothing selected.
    ''' Otherwise FindString does a prefix match on the label, so a key selects its "key - text"
    ''' entry, and a key with no match gives -1, meaning no selection.
    ''' </summary>
    Private Sub setCombo(cmb As ComboBox, lstLoad As List(Of Object), Optional pSelect As String = Nothing)
        cmb.BeginUpdate()
        cmb.DisplayMember = "Label"
        cmb.ValueMember = "Key"
        cmb.Enabled = True
        cmb.DataSource = lstLoad
        cmb.SelectedIndex = If(pSelect Is Nothing, -1, cmb.FindString(pSelect))
        cmb.EndUpdate()
    End Sub

    ''' <summary>
    ''' Builds entries whose key is ISTA and whose label is "ISTA - LSTA", with "Ú" replaced by "U".
    ''' Because the label starts with the key, setCombo's prefix search on a key finds the entry.
    ''' </summary>
    Private Function FormatSTA(lstLoad As List(Of STA))
        Dim lst As New List(Of Object)
        lst.AddRange(From n In lstLoad Select New ComboItem(Of String, String)(n.ISTA, String.Format("{0} - {1}", n.ISTA, n.LSTA.Replace("Ú", "U"))))
        Return lst
    End Function

    Private Function FormatBUR(lstLoad As List(Of BUR))
        Dim lst As New List(Of Object)
        lst.AddRange(From n In lstLoad Select New ComboItem(Of String, String)(n.CBUR, String.Format("{0} - {1}", n.CBUR, n.LBUR)))
        Return lst
    End Function

    ''' <summary>
    ''' Asks the service to generate the file, and returns quietly when it gives Nothing. A failed
    ''' download raises WelbeToException, which the callers show as an info message.
    ''' </summary>
    Private Sub Transferencia(pIddt As jsonReflexDeclaracion, pADu As String, pDest As String, pId As String)
        Dim consIDDT = New ReflexService
        Dim detGene = consIDDT.GenerateFile(pIddt.CuitDespDst, pIddt.Aduana, pIddt.Iddt, b.Client.NroCliente, pADu, pDest, pIddt.AutoCancelable)
        If detGene Is Nothing Then
            Return
        End If
        Dim pathSalidaTMP As String = Constantes.getcPathSalidaTMP()
        If Not consIDDT.DownloadFile(detGene.PathArchivo, detGene.NombreArchivo, pathSalidaTMP) Then
            Throw New WelbeToException(Cadena311)
        End If
        ' When the downloaded zip is absent, nothing is extracted and the status entry is kept, so
        ' the request still appears on the consultation tab.
        If My.Computer.FileSystem.FileExists(String.Format(Cadena342, pathSalidaTMP, detGene.NombreArchivo)) Then
            Using zip As New Ionic.Zip.ZipFile(pathSalidaTMP & detGene.NombreArchivo)
                zip.ExtractAll(pathSalidaTMP, Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
            End Using
            ' The status entry is removed only after extraction. Main then receives the extracted
            ' name, which is NombreArchivo with Cadena343 replaced by Cadena344, plus the
            ' characters at zero-based index 5 to 8 of the identifier.
            My.Computer.FileSystem.DeleteFile(pathSalidaTMP & detGene.NombreArchivo)
            StatusDeclarations.DeleteOneDDT(New StatusDeclarations.StatusDeclarationsReflex With {.IDDT = pIddt.Iddt, .AduanaDestino = pADu, .DestinacionFinal = pDest})
            Main.DeterminateReadFileOption(pathSalidaTMP & detGene.NombreArchivo.Replace(Cadena343, Cadena344), pADu, pId, pIddt.Iddt.Substring(5, 4))
        End If
    End Sub

#End Region
#Region "Evento de botones"
    Private Sub wsDeclaracion(sender As System.Object, e As System.EventArgs) Handles lvDeclaraciones.DoubleClick
        ' Sub-item indexes follow tabChanged: 0 identifier, 1 destination office, 2 final
        ' destination, 3 external identifier, 4 Transferida, 5 office, 6 destination CUIT. Only
        ' rows whose Transferida equals Cadena8 can be regenerated.
        If lvDeclaraciones.SelectedItems.Count > 0 AndAlso Cadena8.Equals(lvDeclaraciones.SelectedItems(0).SubItems(4).Text) Then
            seleccionado = lvDeclaraciones.SelectedItems(0)
            lblDeclarationNum.Text = seleccionado.SubItems(0).Text
            lblDeclarationNum.Visible = True
            btnGenerar2.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Hides and resets the destination controls. It also clears the error on whichever box is not
    ''' the one holding text.
    ''' </summary>
    Private Sub LimpiezaControles()
        lblDest.Visible = False
        lblAdu.Visible = False
        cboDest.Visible = False
        cboAduanaDestino.Visible = False
        btnConfirmar.Visible = False

        lblIdent.Visible = False
        txtIdent.Visible = False
        txtIdent.Clear()

        cboAduanaDestino.SelectedIndex = -1
        cboDest.SelectedIndex = -1

        If Not String.IsNullOrEmpty(txtIDDT.Text) Then
            TextboxValidator1.ErrorProvider.SetError(txtIDDTTransf, String.Empty)
        End If

        If Not String.IsNullOrEmpty(txtIDDTTransf.Text) Then
            TextboxValidator1.ErrorProvider.SetError(txtIDDT, String.Empty)
        End If

    End Sub

    Private Sub btnConfirmarClick(sender As System.Object, e As System.EventArgs) Handles btnConfirmar.Click
        ' Both destination combos must have a selection before anything is sent.
        If ValidateCombobox(cboDest, RequiredValidator1, True) AndAlso ValidateCombobox(cboAduanaDestino, RequiredValidator1, True) Then
            Dim auto As Boolean = False
            Try
                ' txtIDDT wins when both boxes have text. Normally only one does, since each
                ' Validated handler clears the other box.
                Dim pIDDT As String = If(String.IsNullOrEmpty(txtIDDT.Text), txtIDDTTransf.Text, txtIDDT.Text)
                ' This slice is compared with ISTA. For example, an identifier whose characters 5
                ' to 8 are "2023" matches STA rows with ISTA "2023".
                Dim anioA As String = pIDDT.Substring(5, 4)

                ' If any STA row for that key has any of the three flags equal to Cadena8, the
                ' user is asked, and an Ok or Yes answer marks the request auto-cancelable.
                If lstSTA.Exists(Function(n) n.ISTA = anioA AndAlso n.CSTASUSPEN = Cadena8) OrElse
                    lstSTA.Exists(Function(n) n.ISTA = anioA AndAlso n.CSTADEPALM = Cadena8) OrElse
                    lstSTA.Exists(Function(n) n.ISTA = anioA AndAlso n.CSTATIPZF = Cadena8) Then
                    Dim resp As MsgBoxResult = ShowMessageQuestion(String.Format(Cadena350))
                    auto = (resp = Microsoft.VisualBasic.MsgBoxResult.Ok OrElse resp = Microsoft.VisualBasic.MsgBoxResult.Yes)
                End If

                Cursor = Cursors.WaitCursor
                Dim consIDDT = New ReflexService
                ' A transfer identifier is queried with ConsultaTransferencia. A plain identifier
                ' is sent with Transferir, using the same CUIT as both the source and the
                ' destination argument.
                If Not String.IsNullOrEmpty(txtIDDTTransf.Text) Then
                    consIDDT.ConsultaTransferencia(pIDDT, cuit)
                Else
                    consIDDT.Transferir(pIDDT, b.Client.NroCliente, cuit, cuit)
                End If
                ' Saved before the state is queried, so the request is listed on the consultation
                ' tab even if a later step throws.
                StatusDeclarations.SaveOneDDT(New StatusDeclarations.StatusDeclarationsReflex With {.IDDT = pIDDT, .AduanaDestino = cboAduanaDestino.SelectedValue, .DestinacionFinal = cboDest.SelectedValue,
                        .IdentificadorExterno = txtIdent.Text, .FechaGeneracion = Date.Now.ToIso, .AutoCancelable = auto})
                ' A Nothing result ends the method with the saved entry left in place.
                Dim tmpIDDT = consIDDT.ConsultarDeclaraciones(pIDDT)
                If Not tmpIDDT Is Nothing Then
                    ' A state equal to Cadena3 resets the whole form, including both identifier
                    ' boxes. It then throws the service's message so the WelbeToException handler
                    ' shows it as information.
                    If Cadena3.Equals(tmpIDDT.Transferida) Then
                        lblDest.Visible = False
                        lblAdu.Visible = False
                        cboDest.Visible = False
                        cboAduanaDestino.Visible = False
                        btnConfirmar.Visible = False

                        lblIdent.Visible = False
                        txtIdent.Visible = False
                        txtIdent.Clear()
                        txtIDDT.Clear()
                        txtIDDTTransf.Clear()
                        cboAduanaDestino.SelectedIndex = -1
                        cboDest.SelectedIndex = -1
                        Throw New WelbeToException(tmpIDDT.Message)
                    Else
                        ' The user's answer replaces the service's AutoCancelable value before the
                        ' file is generated.
                        tmpIDDT.AutoCancelable = auto
                        Transferencia(tmpIDDT, cboAduanaDestino.SelectedValue, cboDest.SelectedValue, txtIdent.Text)
                    End If
                End If
                Cursor = Cursors.Default
            Catch ex As WelbeToException
                LimpiezaControles()
                Cursor = Cursors.Default
                Activate()
                ShowMessageInfo(ex.Message)
            Catch ex As Exception
                LimpiezaControles()
                Cursor = Cursors.Default
                Activate()
                ShowCriticalError(ex)
            End Try
        End If
    End Sub

    Private Sub BtnClick2(sender As System.Object, e As System.EventArgs) Handles btnGenerar2.Click
        'Envío la trasnf por webserv:
        Try
            Cursor = Cursors.WaitCursor
            ' Rebuilds the declaration from the selected row. Tag carries the AutoCancelable value
            ' stored by tabChanged.
            Transferencia(New jsonReflexDeclaracion With {.Iddt = seleccionado.SubItems(0).Text, .CuitDespDst = seleccionado.SubItems(6).Text, .Aduana = seleccionado.SubItems(5).Text, .AutoCancelable = seleccionado.Tag},
                          seleccionado.SubItems(1).Text, seleccionado.SubItems(2).Text, seleccionado.SubItems(3).Text)
            Cursor = Cursors.Default
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            Activate()
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            Activate()
            ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the declaration picker filtered by office, CUIT and Cadena2. Setting txtIDDT.Text in
    ''' code does not raise Validated, so the handler is called directly to load the combos. An
    ''' empty pick clears the form.
    ''' </summary>
    Private Sub cboAduanaSelected(ByVal sender As Object, ByVal e As EventArgs) Handles btnIDDT.Click
        Try
            If ValidateCombobox(cboAduana, RequiredValidator1, True) Then
                Dim objDeclaration As New ConsDeclarations
                objDeclaration.ShowDialog(cboAduana.SelectedValue, cuit, Cadena2, False)
                If objDeclaration.Declaration.Count > 0 Then
                    txtIDDT.Text = objDeclaration.Declaration(0).Declaracion
                    txtIDDT_Validated(Nothing, EventArgs.Empty)
                Else
                    txtIDDT.Clear()
                    LimpiezaControles()
                End If
            End If
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            Activate()
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            Activate()
            ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub tabChanged(sender As Object, e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Try
            ' The list is rebuilt on every visit, with one ConsultarDeclaraciones call per saved
            ' entry. Entries for which the service returns Nothing are skipped rather than shown.
            If TabControl1.SelectedTab.Equals(TabPageConsulta) Then
                lvDeclaraciones.Items.Clear()
                Cursor = Cursors.WaitCursor
                Dim llStatus As List(Of StatusDeclarations.StatusDeclarationsReflex) = StatusDeclarations.LoadDeclarations
                Dim objReflex = New ReflexService()
                For Each iddt As StatusDeclarations.StatusDeclarationsReflex In llStatus
                    Dim tmp = objReflex.ConsultarDeclaraciones(iddt.IDDT)
                    If tmp Is Nothing Then Continue For
                    Dim itm1 As New ListViewItem(iddt.IDDT)
                    itm1.SubItems.Add(iddt.AduanaDestino)
                    itm1.SubItems.Add(iddt.DestinacionFinal)
                    itm1.SubItems.Add(iddt.IdentificadorExterno)
                    itm1.SubItems.Add(tmp.Transferida)
                    itm1.SubItems.Add(tmp.Aduana)
                    itm1.SubItems.Add(tmp.CuitDespDst)
                    itm1.Tag = tmp.AutoCancelable
                    lvDeclaraciones.Items.Add(itm1)
                Next
                objReflex = Nothing
                Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Cursor = Cursors.Default
            Activate()
            ShowCriticalError(ex)
        End Try
    End Sub
#End Region
#Region "Validaciones"

    ''' <summary>
    ''' Runs when the transfer box loses focus. The office code is the three characters at
    ''' zero-based index 2 to 4 of the identifier. A mismatch with cboAduana resets the form and
    ''' shows Cadena361.
    ''' </summary>
    Private Sub txtIDDTTransf_Validated(sender As Object, e As System.EventArgs) Handles txtIDDTTransf.Validated
        Try
            If ValidateCombobox(cboAduana, RequiredValidator1, True) AndAlso ValidateTextbox(txtIDDTTransf, TextboxValidator1) Then
                TextboxValidator1.ErrorProvider.SetError(txtIDDT, String.Empty)
                ' SelectedValue is an Object, so this comparison is late-bound against the string
                ' slice.
                If cboAduana.SelectedValue <> txtIDDTTransf.Text.Substring(2, 3) Then
                    LimpiezaControles()
                    ShowMessageInfo(My.Resources.Cadenas.Cadena361)
                Else
                    lblDest.Visible = True
                    lblAdu.Visible = True
                    cboDest.Visible = True
                    cboAduanaDestino.Visible = True
                    btnConfirmar.Visible = True

                    lblIdent.Visible = True
                    txtIdent.Visible = True

                    ' Clearing the other box keeps the two entry modes exclusive for
                    ' btnConfirmarClick.
                    txtIDDT.Clear()
                    ' Both lists are queried for the database operation date. cboDest is
                    ' preselected by the index 5 to 8 slice and cboAduanaDestino by the office
                    ' slice.
                    OperationDate = objDatabase.GetOperationDate
                    lstSTA = objDatabase.QueryDB(Of STA)(String.Format(DB7, OperationDate.ToIso))
                    Dim lstBUR As List(Of BUR) = objDatabase.QueryDB(Of BUR)(String.Format(DB8, OperationDate.ToIso))

                    setCombo(cboDest, FormatSTA(lstSTA), txtIDDTTransf.Text.Substring(5, 4))
                    setCombo(cboAduanaDestino, FormatBUR(lstBUR), txtIDDTTransf.Text.Substring(2, 3))
                End If
            Else
                LimpiezaControles()
            End If
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors txtIDDTTransf_Validated for the plain identifier box, clearing the transfer box
    ''' instead. cboAduanaSelected also calls it directly after a pick.
    ''' </summary>
    Private Sub txtIDDT_Validated(sender As Object, e As System.EventArgs) Handles txtIDDT.Validated
        Try
            If ValidateCombobox(cboAduana, RequiredValidator1, True) AndAlso ValidateTextbox(txtIDDT, TextboxValidator1) Then
                TextboxValidator1.ErrorProvider.SetError(txtIDDTTransf, String.Empty)
                If cboAduana.SelectedValue <> txtIDDT.Text.Substring(2, 3) Then
                    LimpiezaControles()
                    ShowMessageInfo(My.Resources.Cadenas.Cadena361)
                Else
                    lblDest.Visible = True
                    lblAdu.Visible = True
                    cboDest.Visible = True
                    cboAduanaDestino.Visible = True
                    btnConfirmar.Visible = True

                    lblIdent.Visible = True
                    txtIdent.Visible = True

                    txtIDDTTransf.Clear()
                    OperationDate = objDatabase.GetOperationDate
                    lstSTA = objDatabase.QueryDB(Of STA)(String.Format(DB7, OperationDate.ToIso))
                    Dim lstBUR As List(Of BUR) = objDatabase.QueryDB(Of BUR)(String.Format(DB8, OperationDate.ToIso))

                    setCombo(cboDest, FormatSTA(lstSTA), txtIDDT.Text.Substring(5, 4))
                    setCombo(cboAduanaDestino, FormatBUR(lstBUR), txtIDDT.Text.Substring(2, 3))
                End If
            Else
                LimpiezaControles()
            End If
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            ShowCriticalError(ex)
        End Try
    End Sub

#End Region

End Class
