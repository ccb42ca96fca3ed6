' Prepares, registers and tracks LNA records for declaration identifiers belonging to one CUIT,
' using two tabs. In the preparation tab, an identifier is typed or picked from ConsDeclarations,
' checked, and looked up into Declaration. The user then chooses a required annex file and an
' optional additional file, and btnSaveLNA adds a row to lvLNAToRegister whose Tag holds both
' files' bytes. btnSave calls RegistrarLNA for each row and can then forward the identifiers
' through EnviarAFIPLNA after an AFIPLogin. The consult tab reloads from ConsultarTodaslasLNA,
' keeps its rows in lvItemsSaved for txtFilter, and acts on checked rows. Column positions are
' shared between the code that builds each list and the code that reads it, so they must change
' together.
Imports System.Drawing.Text
Imports System.Text.RegularExpressions
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports DraftReader.Extensions
Public Class PresentLNA

    Private Property cuit As String
    Private Property aduana As String
    Private Property iddtext As String

    ''' <summary>
    ''' Holds the identifier, importer and officialization date for the current entry. It is filled
    ''' by txtIDDT_Validated or replaced by the pick in btnIDDT_Click, and btnSaveLNA_Click reads it
    ''' to build the first three columns of the row to register.
    ''' </summary>
    Public Property Declaration As New jsonDeclarationsResponse()
    ''' <summary>
    ''' Holds one sorter per list view so that both sorters stay referenced for the life of the
    ''' form.
    ''' </summary>
    Private ReadOnly lvColumnSorter As New List(Of ListViewColumnSorter)

    ''' <summary>
    ''' The annex dialog's FileName is the form's record of the chosen annex. It is cleared whenever
    ''' the identifier changes or a row is saved, and btnSaveLNA_Click refuses to save while it is
    ''' empty.
    ''' </summary>
    Dim openFileDialogAnexo As New OpenFileDialog()
    Dim openFileDialogAdicional As New OpenFileDialog()

    ''' <summary>
    ''' Holds every row built by the last PopulateLNA. txtFilter_TextChanged rebuilds lvLNA from
    ''' this list, so filtering never calls the service again.
    ''' </summary>
    Private Property lvItemsSaved As New List(Of ListViewItem)

    ''' <summary>
    ''' pIddtext decides how errors are handled. Nothing means normal use. Any other value, even an
    ''' empty string, shows the title panel, and a non-empty value is looked up as the form loads.
    ''' </summary>
    Sub New(pCuit As String, pAduana As String, Optional pIddtext As String = Nothing)
        MyBase.New()    ' This call is required by the designer.

        InitializeComponent()    ' Add any initialization after the InitializeComponent() call.

        ' The two sorters are for lvLNA (consult tab) and lvLNAToRegister (preparation tab).
        lvColumnSorter.Add(New ListViewColumnSorter(Me.lvLNA))
        lvColumnSorter.Add(New ListViewColumnSorter(Me.lvLNAToRegister))

        cuit = pCuit
        aduana = pAduana
        iddtext = pIddtext

    End Sub
#Region "Functions"
    ''' <summary>
    ''' PanelTitle is made visible only when an identifier was passed in. Mouse capture is released
    ''' before the window handle is passed to MoveForm.
    ''' </summary>
    Private Sub PanelTitle_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PanelTitle.MouseDown
        ReleaseCapture()
        MoveForm(Handle)
    End Sub
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            Dim agenyServ As New AduanasService
            ' Fills the customs combo with the formatted list from AduanasService and preselects
            ' the aduana value passed to the constructor.
            agenyServ.setcombo(Me.cboAduana, agenyServ.FormatADU(agenyServ.GetAduanas()), aduana)

            If Not iddtext Is Nothing Then

                PanelTitle.Visible = True
                Panel1.BorderStyle = BorderStyle.FixedSingle

                ' For example, opening with an empty pIddtext shows the title panel and border but
                ' makes no lookup.
                If Not String.IsNullOrEmpty(iddtext) Then
                    Me.txtIDDT.Text = iddtext

                    ' Because sender is Nothing, errors from the lookup are rethrown instead of
                    ' being shown there. They land in the Catch blocks below, which show the
                    ' message and close the form.
                    Me.txtIDDT_Validated(Nothing, EventArgs.Empty)

                End If

            End If

        Catch ex As WelbeToException
            ' Cleared so that closing does not look the identifier up again.
            txtIDDT.Clear()
            ShowMessageInfo(ex.Message)
            Me.Close()
        Catch ex As Exception
            txtIDDT.Clear()
            ShowMessageError(ex.Message)
            Me.Close()
        End Try

    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnInfo_Click(sender As Object, e As EventArgs) Handles btnShowStatus.Click
        Dim si As New ShowInfo
        ' The text shown is three definition lines, a blank line and the FAQ line, built by
        ' InfoLNAText.
        si.ShowDialog(ResourcesMessages.DT_01_LNA, InfoLNAText)
    End Sub

    Private Function InfoLNAText() As String
        Dim sb As New Text.StringBuilder()

        sb.AppendLine(ResourcesMessages.LNADEF_1_PI)
        sb.AppendLine(ResourcesMessages.LNADEF_2_PI)
        sb.AppendLine(ResourcesMessages.LNADEF_3_PI)
        sb.AppendLine(String.Empty)
        sb.AppendLine(ResourcesMessages.CF_faqRecord_PI)

        Return sb.ToString()

    End Function

    Private Sub btnSelectAnexo_Click(sender As Object, e As EventArgs) Handles btnSelectAnexo.Click
        Try
            ' Clearing FileName first means that cancelling the dialog leaves no annex chosen,
            ' rather than keeping an earlier choice.
            openFileDialogAnexo.FileName = Nothing
            openFileDialogAnexo.Filter = ResourcesMessages.Openfd_Filter
            openFileDialogAnexo.Multiselect = False
            openFileDialogAnexo.ShowDialog()
        Catch ex As Exception
            ShowCriticalError(ex)
        End Try

    End Sub
    Private Sub btnSelectAdicional_Click(sender As Object, e As EventArgs) Handles btnSelectAdicional.Click
        Try
            ' Same clearing as for the annex. The additional file is not required by
            ' btnSaveLNA_Click.
            openFileDialogAdicional.FileName = Nothing
            openFileDialogAdicional.Filter = ResourcesMessages.Openfd_Filter
            openFileDialogAdicional.Multiselect = False
            openFileDialogAdicional.ShowDialog()
        Catch ex As Exception
            ShowCriticalError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Removes one row from the rows to register. If nothing is selected, the first row is selected
    ''' and removed. With several rows selected, only the first selected one goes. An empty list
    ''' does nothing.
    ''' </summary>
    Private Sub btnDeleteDeclaration_Click(sender As Object, e As EventArgs) Handles btnDeleteDeclaration.Click
        Dim lvItem As ListViewItem
        If lvLNAToRegister.Items.Count > 0 Then
            If lvLNAToRegister.SelectedItems.Count = 0 Then
                lvLNAToRegister.Items(0).Selected = True
            End If

            lvItem = lvLNAToRegister.SelectedItems(0)
            lvLNAToRegister.Items.Remove(lvItem)

        End If
    End Sub
    ''' <summary>
    ''' Checks the identifier against the LNAIDDTREG pattern and looks it up for this CUIT with
    ''' ConsultarLNA. The first result is copied field by field into Declaration. An empty box is
    ''' ignored, and an identifier that does not match the pattern is cleared before the error is
    ''' raised.
    ''' </summary>
    Private Sub txtIDDT_Validated(sender As Object, e As EventArgs) Handles txtIDDT.Validated
        Try

            If Not String.IsNullOrEmpty(txtIDDT.Text) Then

                If (Not Regex.IsMatch(txtIDDT.Text, ResourcesMessages.LNAIDDTREG)) Then
                    txtIDDT.Clear()
                    Throw New WelbeToException(ResourcesMessages.EX_valIdDT)
                End If

                ' File choices made for the previous identifier are dropped, so they cannot be
                ' attached to the new one.
                openFileDialogAnexo.FileName = Nothing
                openFileDialogAdicional.FileName = Nothing

                Me.Cursor = Cursors.WaitCursor
                Dim lnaSvc As New LNAService
                Dim dec As List(Of jsonDeclarationsResponse)
                dec = lnaSvc.ConsultarLNA(txtIDDT.Text, Me.cuit)
                Me.Cursor = Cursors.Default


                ' Only the first match is used. With none, Declaration keeps its current values only
                ' when they belong to the typed identifier.
                If dec.Count > 0 Then
                    Declaration.Declaracion = dec.Item(0).Declaracion
                    Declaration.Importador = dec.Item(0).Importador
                    Declaration.FechaOficializacion = dec.Item(0).FechaOficializacion
                ElseIf Not txtIDDT.Text.Equals(Declaration.Declaracion) Then
                    Declaration.Declaracion = txtIDDT.Text
                    Declaration.Importador = Nothing
                    Declaration.FechaOficializacion = Nothing
                End If

            End If

        Catch ex As WelbeToException

            Me.Cursor = Cursors.Default

            ' When the form was opened for a given identifier and this is called directly rather
            ' than by the event, errors go back to the caller, so Form_Load shows the message and
            ' closes the form. Otherwise the field is cleared and the message is shown here.
            If Me.iddtext Is Nothing OrElse sender IsNot Nothing Then

                txtIDDT.Clear()

                Me.Activate()

                ShowMessageInfo(ex.Message)

            Else
                ' Throw ex sends the error up to the direct caller, either Form_Load or
                ' btnIDDT_Click.
                Throw ex
            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Default

            If Me.iddtext Is Nothing OrElse sender IsNot Nothing Then

                txtIDDT.Clear()

                Me.Activate()

                ShowCriticalError(ex)

            Else
                Throw ex
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Requires a valid customs selection, then opens ConsDeclarations for that customs and CUIT.
    ''' The first declaration picked replaces Declaration and goes through the same validation and
    ''' lookup as a typed identifier.
    ''' </summary>
    Private Sub btnIDDT_Click(sender As Object, e As EventArgs) Handles btnIDDT.Click
        Try
            If cboAduana.ValidateCombobox(RequiredValidator1, True) Then

                Dim consDT As New ConsDeclarations

                consDT.ShowDialog(Me.cboAduana.SelectedValue, cuit, ResourcesLabels.btnIDDT, False)

                If (consDT.Declaration.Count > 0) Then
                    Declaration = consDT.Declaration.Item(0)
                    txtIDDT.Text = Me.Declaration.Declaracion
                    ' The call passes sender Nothing. So when the form was opened with an
                    ' identifier, lookup errors are not handled by txtIDDT_Validated and reach
                    ' this Catch, which shows them as critical errors.
                    txtIDDT_Validated(Nothing, EventArgs.Empty)
                Else
                    txtIDDT.Clear()
                End If

                ' File choices are cleared whether or not a declaration was picked.
                openFileDialogAnexo.FileName = Nothing
                openFileDialogAdicional.FileName = Nothing

            End If
        Catch ex As Exception
            ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Checks, in this order, the identifier pattern, a non-empty observation and a chosen annex,
    ''' and reports the first failure as information. It then adds a row to lvLNAToRegister. A row
    ''' that already has the same identifier is replaced only if the user answers Yes.
    ''' </summary>
    Private Sub btnSaveLNA_Click(sender As Object, e As EventArgs) Handles btnSaveLNA.Click
        Try

            If String.IsNullOrEmpty(txtIDDT.Text) OrElse (Not Regex.IsMatch(txtIDDT.Text, ResourcesMessages.LNAIDDTREG)) Then
                Throw New WelbeToException(ResourcesMessages.EX_valIdDT)
            End If

            If String.IsNullOrEmpty(txtObservaciones.Text) Then
                Throw New WelbeToException(ResourcesMessages.EX_Lna_Obs)
            End If

            ' In Visual Basic, comparing a string to Nothing with = treats Nothing as an empty
            ' string, so an empty FileName also fails this check.
            If openFileDialogAnexo.FileName = Nothing Then
                Throw New WelbeToException(ResourcesMessages.EX_Lna_No_Anexo)
            End If

            ' The existing row is found by the text in txtIDDT, while the new row's first column
            ' comes from Declaration.Declaracion.
            Dim lvItem = Me.lvLNAToRegister.SearchByKey(txtIDDT.Text)

            Dim rsp As MsgBoxResult
            If IsNothing(lvItem) Then
                rsp = MsgBoxResult.Yes
            Else
                rsp = ShowMessageQuestion(ResourcesMessages.QT_IDDT_OV_REGPRE)
            End If

            If rsp = MsgBoxResult.Yes Then

                If Not IsNothing(lvItem) Then
                    lvLNAToRegister.Items.Remove(lvItem)
                End If

                ' The file bytes are read now and stored with the row. Later changes to the files
                ' on disk do not affect what btnSave_Click registers.
                Dim anexo As Byte() = System.IO.File.ReadAllBytes(openFileDialogAnexo.FileName())

                Dim adicional As Byte() = Nothing

                ' The additional file is read only when its FileName differs from
                ' ResourcesLabels.cmbNot. Otherwise adicional stays Nothing and is stored as the
                ' second value of the Tag.
                If Not Me.openFileDialogAdicional.FileName = ResourcesLabels.cmbNot Then
                    adicional = System.IO.File.ReadAllBytes(openFileDialogAdicional.FileName())
                End If

                ' Column layout: 0 identifier, 1 importer, 2 date in SHDATE format, 3
                ' observations, 4 annex name, 5 additional name. btnSave_Click reads columns 0, 2
                ' and 3 and the Tag's first and second values by these positions.
                lvItem = New ListViewItem(Me.Declaration?.Declaracion)
                lvItem.SubItems.Add(Me.Declaration?.Importador)
                ' The date is stored as text and parsed back with the same SHDATE format in
                ' btnSave_Click, so both places must use one format.
                lvItem.SubItems.Add(Me.Declaration?.FechaOficializacion.DateToString(ResourcesMessages.SHDATE))
                lvItem.SubItems.Add(Me.txtObservaciones.Text)
                lvItem.SubItems.Add(Me.openFileDialogAnexo.SafeFileName)
                lvItem.SubItems.Add(Me.openFileDialogAdicional.SafeFileName)
                lvItem.Tag = New Item(Of Byte(), Byte())(anexo, adicional)

                lvLNAToRegister.Items.Add(lvItem)

                txtIDDT.Clear()
                txtObservaciones.Clear()
                openFileDialogAnexo.FileName = Nothing
                openFileDialogAdicional.FileName = Nothing

            End If

        Catch ex As WelbeToException
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            ShowCriticalError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Registers every prepared row in list order, then clears the list and reports success. After
    ''' a second confirmation, it sends the registered identifiers through EnviarAFIPLNA, joined
    ''' with C_SCOMMA, using the credentials from AFIPLogin.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            If lvLNAToRegister.Items.Count > 0 Then

                If ShowMessageQuestion(ResourcesMessages.QT_SND_AFIPLNA) = MsgBoxResult.No Then
                    Return
                End If

                Cursor = Cursors.WaitCursor

                Dim lnaSvc As New LNAService

                Dim list As New List(Of String)

                ' If RegistrarLNA throws on any row, the loop stops and the Catch reports it. The
                ' list is not cleared, including rows already registered.
                For Each lvItem As ListViewItem In lvLNAToRegister.Items
                    lnaSvc.RegistrarLNA(lvItem.SubItems(0).Text, Me.cuit,
                                        lvItem.SubItems(2).Text.StringToDate(ResourcesMessages.SHDATE),
                                        lvItem.SubItems(3).Text,
                                        lvItem.Tag.first, lvItem.Tag.second)

                    ' Identifiers are collected only after their registration call returns, so
                    ' list holds the rows that reached the service.
                    list.Add(lvItem.SubItems(0).Text)
                Next

                Cursor = Cursors.Default

                lvLNAToRegister.Items.Clear()

                ShowMessageInfo(ResourcesMessages.INFO_SVLNA)

                ' Answering No here still leaves the rows registered and the list cleared. Only
                ' the sending step is skipped.
                If ShowMessageQuestion(ResourcesMessages.QT_SND_AFIPLNA2) = MsgBoxResult.No Then
                    Return
                End If

                Cursor = Cursors.WaitCursor

                Dim Sessions As String() = lnaSvc.GetSessionActivesForKitID()

                Cursor = Cursors.Default

                Dim afip As New AFIPLogin
                afip.ShowDialog(Sessions, False)

                ' Continues only when a user name was given and, if there are no active sessions,
                ' a token as well. For example, with two active sessions, a user and no token,
                ' sending proceeds. With zero sessions and no token, it stops with a message.
                If String.IsNullOrEmpty(afip.User) OrElse (Sessions.Length = 0 AndAlso String.IsNullOrEmpty(afip.Token)) Then
                    ShowMessageInfo(ResourcesMessages.INFO_NO_LOGIN_AFIP)
                    Return
                End If

                Dim clist = String.Join(Constants.C_SCOMMA, list)

                Cursor = Cursors.WaitCursor

                lnaSvc.EnviarAFIPLNA(afip.User, afip.Clave, afip.Token, clist)

                Cursor = Cursors.Default

                ShowMessageInfo(ResourcesMessages.INFO_SND_AFIPLNA)
            End If

        Catch ex As WelbeToException
            Cursor = Cursors.Default
            Me.Activate()
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            Me.Activate()
            ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the checked consult rows through EnviarAFIPLNA. If any checked row satisfies
    ''' lvItemRejectedCheck, the whole action is refused. The rest are narrowed to those that
    ''' satisfy lvItemSignedCheck before confirmation and login.
    ''' </summary>
    Private Sub btnSendAfip_Click(sender As Object, e As EventArgs) Handles btnSendAfip.Click

        Try

            Dim lvLNAItemsSel = Me.lvLNA.Items.Cast(Of ListViewItem).ToList().FindAll(Function(ByVal ADU As ListViewItem) ADU.Checked())

            Dim RejectedItems = lvLNAItemsSel.FindAll(AddressOf lvItemRejectedCheck)

            If RejectedItems.Count > 0 Then
                ShowMessageError(ResourcesMessages.EX_RECHAZ_DREP)
                Exit Sub
            End If

            lvLNAItemsSel = lvLNAItemsSel.FindAll(AddressOf lvItemSignedCheck)

            If (lvLNAItemsSel.Count = 0) Then
                ShowMessageError(ResourcesMessages.INFO_NO_LNA_SEL_PRES)
                Exit Sub
            End If

            If ShowMessageQuestion(ResourcesMessages.QT_SND_AFIPLNA) = MsgBoxResult.No Then
                Exit Sub
            End If

            Dim lnaSvc As New LNAService
            Me.Cursor = Cursors.WaitCursor
            Dim Sessions As String() = lnaSvc.GetSessionActivesForKitID()
            Me.Cursor = Cursors.Default

            Dim afip As New AFIPLogin
            afip.ShowDialog(Sessions, False)

            If String.IsNullOrEmpty(afip.User) OrElse (Sessions.Length = 0 AndAlso String.IsNullOrEmpty(afip.Token)) Then
                ShowMessageInfo(ResourcesMessages.INFO_NO_LOGIN_AFIP)
                Exit Sub
            End If
            ' The identifiers sent are the first column of each kept row, joined with C_SCOMMA.
            Dim list As String = String.Join(Constants.C_SCOMMA, lvLNAItemsSel.Select(Function(bur) bur.Text).ToList())

            Cursor = Cursors.WaitCursor
            lnaSvc.EnviarAFIPLNA(afip.User, afip.Clave, afip.Token, list)

            ' Reloads the consult list so the new states show. The reload only happens when
            ' tpConsultarLNA is the selected tab.
            Call TabControl_SelectedIndexChanged(Nothing, EventArgs.Empty)

            Cursor = Cursors.Default

            ShowMessageInfo(ResourcesMessages.INFO_SND_AFIPLNA)

        Catch ex As WelbeToException
            Me.Cursor = Cursors.Default
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ShowCriticalError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Reloads lvLNA from the service only when the consult tab is selected. The button handlers
    ''' call it with sender Nothing to refresh after they change records.
    ''' </summary>
    Private Sub TabControl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl.SelectedIndexChanged
        Try
            If TabControl.SelectedTab.Equals(tpConsultarLNA) Then
                Me.lvLNA.Items.Clear()
                Me.Cursor = Cursors.WaitCursor
                Dim lnaSvc As New LNAService
                Dim lst = lnaSvc.ConsultarTodaslasLNA(Me.cuit)
                Me.Cursor = Cursors.Default

                ' PopulateLNA is an Async Sub, so this call returns before the list is filled.
                ' Exceptions thrown after its first Await do not reach this Try.
                PopulateLNA(lst.OrderByDescending(Function(q) q.FechaEstado).ToList())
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
    ''' Builds one row per record and stores the returned rows in lvItemsSaved for filtering. Column
    ''' layout: 0 identifier, 1 officialization date, 2 CUIT, 3 company name, 4 observations, 5
    ''' annex, 6 additional, 7 status, 8 status date, 9 presentation date.
    ''' </summary>
    Private Async Sub PopulateLNA(ByVal e As List(Of jsonLNAConsultarTodas))

        Me.lvItemsSaved = Await lvLNA.PopulateListView(
                    Function(x)
                        Dim item As ListViewItem = New ListViewItem()
                        If Not x Is Nothing Then
                            item = New ListViewItem(x.Iddtext?.ToString())
                            ' A missing date is shown as ResourcesLabels.cmbNot instead of an
                            ' empty cell. Present dates go through ToString and are reformatted
                            ' with DateToString.
                            item.SubItems.Add(If(Not x.FechaOficializacion.HasValue, ResourcesLabels.cmbNot, x.FechaOficializacion.ToString().DateToString(ResourcesMessages.SHDATE)))
                            item.SubItems.Add(x.CUITImpoExpo?.ToString())
                            item.SubItems.Add(x.RazonSocialImpoExpo?.ToString())
                            item.SubItems.Add(x.Observaciones)
                            item.SubItems.Add(x.FileAnexo)
                            item.SubItems.Add(x.FileAdicional)
                            item.SubItems.Add(x.Estado?.ToString())
                            item.SubItems.Add(If(Not x.FechaEstado.HasValue, ResourcesLabels.cmbNot, x.FechaEstado.ToString().DateToString(ResourcesMessages.SHDATETIME)))
                            item.SubItems.Add(If(Not x.FechaPresentacionLNA.HasValue, ResourcesLabels.cmbNot, x.FechaPresentacionLNA.ToString().DateToString(ResourcesMessages.SHDATETIME)))
                            ' The Resultado value is kept in Tag so lvLNA_DoubleClick can hand it
                            ' to ShowCODErrors without another query.
                            item.Tag = x?.Resultado
                            Return item
                        End If

                        ' A Nothing record produces Nothing, not an empty row.
                        Return Nothing

                    End Function,
                     e.OrderByDescending(Function(q) q.FechaEstado).ToList())

    End Sub

    Private Sub lvLNA_DoubleClick(sender As Object, e As EventArgs) Handles lvLNA.DoubleClick

        If lvLNA.SelectedItems.Count > 0 Then
            ' The detail dialog opens only when the status column (index 7) equals lblSIM or
            ' lblSFC. The title is lblImported, except lblExported for lblSFC.
            If ResourcesLabels.lblSIM.Equals(lvLNA.SelectedItems(0).SubItems(7).Text) OrElse ResourcesLabels.lblSFC.Equals(lvLNA.SelectedItems(0).SubItems(7).Text) Then
                Dim ConsTitle As String = ResourcesLabels.lblImported
                If ResourcesLabels.lblSFC.Equals(lvLNA.SelectedItems(0).SubItems(7).Text) Then
                    ConsTitle = ResourcesLabels.lblExported
                End If
                Dim errorsLNA As New ShowCODErrors
                errorsLNA.ShowDialog(lvLNA.SelectedItems(0).SubItems(0).Text, lvLNA.SelectedItems(0).Tag, ConsTitle)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Rebuilds lvLNA from lvItemsSaved. An empty filter restores every row. Otherwise a row is
    ''' kept if the upper-cased text of any of its ten columns contains the filter, so a filter of
    ''' "ABC" matches a status of "abc". BeginUpdate and EndUpdate keep the list from redrawing
    ''' while items change.
    ''' </summary>
    Private Sub txtFilter_TextChanged(sender As Object, e As EventArgs) Handles txtFilter.TextChanged
        Try
            lvLNA.BeginUpdate()
            lvLNA.Items.Clear()
            lvLNA.SelectedItems.Clear()

            If (String.IsNullOrEmpty(txtFilter.Text)) Then
                lvLNA.Items.AddRange(Me.lvItemsSaved.ToArray())
            Else
                lvLNA.Items.AddRange(Me.lvItemsSaved.FindAll(Function(x)

                                                                 Return x.Text.ToUpper().Contains(txtFilter.Text) OrElse
                                                             x.SubItems(1).Text.ToUpper().Contains(txtFilter.Text) OrElse
                                                             x.SubItems(2).Text.ToUpper().Contains(txtFilter.Text) OrElse
                                                             x.SubItems(3).Text.ToUpper().Contains(txtFilter.Text) OrElse
                                                             x.SubItems(4).Text.ToUpper().Contains(txtFilter.Text) OrElse
                                                             x.SubItems(5).Text.ToUpper().Contains(txtFilter.Text) OrElse
                                                             x.SubItems(6).Text.ToUpper().Contains(txtFilter.Text) OrElse
                                                             x.SubItems(7).Text.ToUpper().Contains(txtFilter.Text) OrElse
                                                             x.SubItems(8).Text.ToUpper().Contains(txtFilter.Text) OrElse
                                                             x.SubItems(9).Text.ToUpper().Contains(txtFilter.Text)
                                                         End Function).ToArray())
            End If

            Me.lvLNA.EndUpdate()
        Catch ex As Exception
            ShowMessageError(ex.Message)
        End Try
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Call TabControl_SelectedIndexChanged(Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Deletes checked consult rows with BorrarLNA. The same rejected-row check as sending refuses
    ''' the whole action. The rest are narrowed by lvItemStoppedCheck, and the user must confirm
    ''' before deletion.
    ''' </summary>
    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        Try
            Dim lvLNAItemsSel = Me.lvLNA.Items.Cast(Of ListViewItem).ToList().FindAll(Function(ByVal ADU As ListViewItem) ADU.Checked())

            Dim RejectedItems = lvLNAItemsSel.FindAll(AddressOf lvItemRejectedCheck)

            If RejectedItems.Count > 0 Then
                ShowMessageError(ResourcesMessages.EX_RECHAZ_DREP)
                Exit Sub
            End If

            lvLNAItemsSel = lvLNAItemsSel.FindAll(AddressOf lvItemStoppedCheck)

            If (lvLNAItemsSel.Count = 0) Then
                ShowMessageError(ResourcesMessages.INFO_NO_LNA_SEL_AN)
                Exit Sub
            End If

            If ShowMessageQuestion(ResourcesMessages.QT_DEL_REG) = MsgBoxResult.No Then
                Exit Sub
            End If

            Dim drepList As String = String.Join(Constants.C_SCOMMA, lvLNAItemsSel.Select(Function(bur) bur.Text).ToList())

            Me.Cursor = Cursors.WaitCursor

            Dim lna As New LNAService()

            lna.BorrarLNA(drepList)
            Me.Cursor = Cursors.Default
            Call TabControl_SelectedIndexChanged(Nothing, EventArgs.Empty)

            ShowMessageInfo(ResourcesMessages.INFO_DEL_REG)

        Catch ex As WelbeToException
            Me.Cursor = Cursors.Default
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ShowMessageError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a save path for each checked row in turn and downloads only those confirmed with
    ''' OK. For example, with three rows checked and the second dialog cancelled, two files are
    ''' saved and the completion message still shows.
    ''' </summary>
    Private Sub btnDownloadLNA_Click(sender As Object, e As EventArgs) Handles btnDownload.Click
        Try

            Dim lvItemsSeleccionada As New List(Of ListViewItem)

            Dim lvDRepItems = Me.lvLNA.Items.Cast(Of ListViewItem).ToList()
            lvItemsSeleccionada = lvDRepItems.FindAll(Function(ByVal ADU As ListViewItem) ADU.Checked())

            If lvItemsSeleccionada.Count = 0 Then
                ShowMessageError(ResourcesMessages.EX_NO_DREP_SEL)
                Exit Sub
            End If

            If ShowMessageQuestion(ResourcesMessages.QT_DWNDRDREP) = MsgBoxResult.No Then
                Exit Sub
            End If
            ' Records whether at least one download ran, so the completion message is skipped when
            ' every dialog was cancelled.
            Dim proc As Boolean = False

            For i As Integer = 0 To lvItemsSeleccionada.Count - 1

                Dim sf As New SaveFileDialog

                sf.Filter = ResourcesMessages.zipFiles

                sf.Title = String.Format(ResourcesMessages.SaveDTTitle, lvItemsSeleccionada(i).SubItems(0).Text)
                sf.FileName = String.Format(ResourcesMessages.SaveBLFile, lvItemsSeleccionada(i).SubItems(0).Text)

                Dim save = sf.ShowDialog()

                If DialogResult.OK.Equals(save) Then


                    Cursor = Cursors.WaitCursor

                    Dim drepSVC As New LNAService
                    ' An exception here ends the loop, so rows after it are not offered for
                    ' download.
                    drepSVC.DescargarLNA(Me.cuit, lvItemsSeleccionada(i).SubItems(0).Text, sf.FileName)

                    Cursor = Cursors.Default
                    proc = True
                End If
            Next

            If proc Then
                ShowMessageInfo(ResourcesMessages.DoneZipFilesDel)
            End If

        Catch ex As WelbeToException
            Me.Cursor = Cursors.Default
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ShowMessageError(ex.Message)
        End Try
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click

        ' Exports the rows currently in lvLNA, which after filtering may be a subset of
        ' lvItemsSaved.
        Me.lvLNA.ExportToCsv(ResourcesMessages.ExportLNAsFileTitle, Nothing)

    End Sub

#End Region
End Class
