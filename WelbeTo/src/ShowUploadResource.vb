' Provides a dialog that lets the user pick a resource action, list the declarations stored for
' the CUIT and customs code passed to the constructor, and upload the checked ones as provisional
' shared resources. Choosing the only option in cboResource triggers LoadPuestoDestino, which
' builds the list view and terminal combo on first use and then reloads both from the database and
' InfoService. Pressing Aceptar runs UploadResources, which validates the kit process and
' connected customs before sending each checked declaration. The caller can read UploadResource
' after closing to learn whether an upload batch was confirmed.
Imports System.Text
Imports DraftReader
Imports Newtonsoft.Json

Public Class ShowUploadResource

    ''' <summary>
    ''' Created once, the first time the declaration list view is built, and bound to that list
    ''' view.
    ''' </summary>
    Dim lvwColumnSorter As ListViewColumnSorter

    ''' <summary>
    ''' Holds pCuit; it is escaped into the declaration query.
    ''' </summary>
    Private Property CDDTAGR As String
    ''' <summary>
    ''' Holds pAduana; it filters the query and must equal the customs code reported by the
    ''' connected kit before uploading.
    ''' </summary>
    Private Property CDDTBUR As String

    ''' <summary>
    ''' Starts False and is set True only after the user confirms an upload, even if every single
    ''' registration failed.
    ''' </summary>
    Public Property UploadResource As Boolean

    Private db As Database

    ''' <summary>
    ''' Only stores the filter values and opens the database; no data is loaded until a resource
    ''' option is selected.
    ''' </summary>
    Public Sub New(pCuit As String, pAduana As String)

        InitializeComponent()

        CDDTAGR = pCuit
        CDDTBUR = pAduana

        db = New Database(AppGlobals.ConectionString, Logging.LogUtils.Logger(GetType(ShowUploadResource)))

    End Sub

    ''' <summary>
    ''' Releases mouse capture before calling MoveForm with the window handle, so pressing on the
    ''' title panel drags the form.
    ''' </summary>
    Private Sub PanelTitle_MouseDown(sender As Object, e As MouseEventArgs) Handles PanelTitle.MouseDown
        ReleaseCapture()
        MoveForm(Handle)
    End Sub

    Private Sub ShowUploadResource_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            Activate()

            ' The handler is attached only after the combo is filled, so binding the data source
            ' cannot raise the invalid-selection message. Setting index 0 afterwards fires it once
            ' and loads the declaration view.
            FillCombobox(cboResource, GetResourceOption())
            AddHandler cboResource.SelectedIndexChanged, AddressOf cboResource_SelectedIndexChanged
            cboResource.SelectedIndex = 0

        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try


    End Sub

    ''' <summary>
    ''' Each option is a (value, label) tuple, matching the Item1/Item2 members that FillCombobox
    ''' binds.
    ''' </summary>
    Private Function GetResourceOption() As Object

        Return New List(Of Object) From {
            New Tuple(Of String, String)(App.PROVISORIO_NOMBRE_RECURSO_AGREGAR, "Agregar recurso provisorio")
        }

    End Function


    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click

        Try

            ' Same guard as in the selection handler, because FillCombobox leaves the combo with
            ' no selection.
            If cboResource.SelectedIndex = -1 Then
                ScreenUtils.ShowMessageInfo(My.Resources.ERROR_IMPORTAR_RECURSO_INVALIDO)
                Return
            End If

            ' The comparison uses late binding on SelectedValue, which holds Item1 of the bound
            ' tuple.
            If cboResource.SelectedValue = App.PROVISORIO_NOMBRE_RECURSO_AGREGAR Then
                UploadResources()
            End If

        Catch ex As WelbeToException
            Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            ScreenUtils.ShowCriticalError(ex)
        End Try

    End Sub

    Private Sub LoadPuestoDestino()

        ' Controls are created and added only on the first call. Later calls reuse them and only
        ' clear the text, reload the declarations and refill the terminals.
        If lvDeclarations Is Nothing Then

            lvDeclarations = New ListView
            ColumnHeader18 = New ColumnHeader()
            ColumnHeader8 = New ColumnHeader()
            ColumnHeader17 = New ColumnHeader()
            ColumnHeader1 = New ColumnHeader()
            ColumnHeader7 = New ColumnHeader()
            ColumnHeader4 = New ColumnHeader()
            lblPuestoDestino = New Label()
            cboPuestoDestino = New ComboBox()
            txtInfoAdic = New TextBox()
            lblInfoAdic = New Label()

            PanelBody.Controls.Add(lvDeclarations)
            PanelBody.Controls.Add(txtInfoAdic)
            PanelBody.Controls.Add(lblInfoAdic)
            PanelBody.Controls.Add(lblPuestoDestino)
            PanelBody.Controls.Add(cboPuestoDestino)

            '
            'lvDeclarations
            '
            lvDeclarations.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            lvDeclarations.CheckBoxes = True
            lvDeclarations.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {ColumnHeader8, ColumnHeader17, ColumnHeader1, ColumnHeader7, ColumnHeader4, ColumnHeader18})
            lvDeclarations.FullRowSelect = True
            lvDeclarations.HideSelection = False
            lvDeclarations.Location = New System.Drawing.Point(8, 37)
            lvDeclarations.MultiSelect = False
            lvDeclarations.Name = Global.FIn.rIn.JboP
            lvDeclarations.Size = New System.Drawing.Size(779, 290)
            lvDeclarations.TabIndex = 7
            lvDeclarations.UseCompatibleStateImageBehavior = False
            lvDeclarations.View = System.Windows.Forms.View.Details
            '
            'ColumnHeader8
            '
            ColumnHeader8.Text = Global.FIn.rIn.JaJH
            ColumnHeader8.Width = 104
            '
            'ColumnHeader17
            '
            ColumnHeader17.Text = Global.FIn.rIn.JbpU
            ColumnHeader17.Width = 180
            '
            'ColumnHeader1
            '
            ColumnHeader1.Text = Global.FIn.rIn.IUfkv
            ColumnHeader1.Width = 150
            '
            'ColumnHeader7
            '
            ColumnHeader7.Text = Global.FIn.rIn.MnP
            ColumnHeader7.Width = 92
            '
            'ColumnHeader4
            '
            ColumnHeader4.Text = Global.FIn.rIn.IXYkd
            ColumnHeader4.Width = 111
            '
            'ColumnHeader18
            '
            ColumnHeader18.Text = Global.FIn.rIn.JbpW
            ColumnHeader18.Width = 120
            '
            'lblPuestoDestino
            '
            lblPuestoDestino.AutoSize = True
            lblPuestoDestino.Location = New System.Drawing.Point(426, 344)
            lblPuestoDestino.Name = Global.FIn.rIn.JbpX
            lblPuestoDestino.Size = New System.Drawing.Size(79, 13)
            lblPuestoDestino.TabIndex = 10
            lblPuestoDestino.Text = Global.FIn.rIn.JbpY
            '
            'cboPuestoDestino
            '
            cboPuestoDestino.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            cboPuestoDestino.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
            cboPuestoDestino.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
            cboPuestoDestino.Enabled = False
            cboPuestoDestino.FormattingEnabled = True
            cboPuestoDestino.Location = New System.Drawing.Point(511, 341)
            cboPuestoDestino.MaxDropDownItems = 20
            cboPuestoDestino.Name = Global.FIn.rIn.JbpZ
            Me.RequiredValidator1.SetCustomValidationEnabled(cboPuestoDestino, True)
            Me.RequiredValidator1.SetDisplayName(cboPuestoDestino, Global.FIn.rIn.JbqA)
            Me.RequiredValidator1.SetRequired(cboPuestoDestino, False)
            cboPuestoDestino.Size = New System.Drawing.Size(239, 21)
            cboPuestoDestino.TabIndex = 11
            '
            'txtInfoAdic
            '
            txtInfoAdic.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            txtInfoAdic.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            txtInfoAdic.Enabled = True
            txtInfoAdic.Location = New System.Drawing.Point(86, 338)
            txtInfoAdic.MaxLength = 100
            txtInfoAdic.Multiline = True
            txtInfoAdic.Name = Global.FIn.rIn.JbqB
            txtInfoAdic.Size = New System.Drawing.Size(319, 134)
            txtInfoAdic.TabIndex = 9
            '
            'lblInfoAdic
            '
            lblInfoAdic.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            lblInfoAdic.AutoSize = True
            lblInfoAdic.Location = New System.Drawing.Point(6, 341)
            lblInfoAdic.Name = Global.FIn.rIn.JbqC
            lblInfoAdic.Size = New System.Drawing.Size(74, 13)
            lblInfoAdic.TabIndex = 8
            lblInfoAdic.Text = Global.FIn.rIn.JaevP

            ' Guarded so the sorter is not created twice if this block is ever reached again.
            If lvwColumnSorter Is Nothing Then
                lvwColumnSorter = New ListViewColumnSorter(lvDeclarations)
            End If


        End If

        txtInfoAdic.Clear()

        LoadDeclarations()

        ' GetAllTerminals may fail while the wait cursor is shown; the callers' Catch blocks reset
        ' it.
        Me.Cursor = Cursors.WaitCursor
        Dim terminals = InfoService.GetAllTerminals()
        Me.Cursor = Cursors.Default

        ' With no terminals the combo keeps its previous contents, or stays disabled as created.
        If terminals.Count > 0 Then

            FillCombobox(cboPuestoDestino, GetTerminalsOptions(terminals))

        End If


    End Sub

    ''' <summary>
    ''' Binds a list of tuples: Item1 becomes SelectedValue and Item2 the shown text. An empty list
    ''' binds Nothing. Selection is cleared afterwards, so the user must pick explicitly.
    ''' </summary>
    Private Sub FillCombobox(pCombo As ComboBox, pOptions As List(Of Object))

        pCombo.BeginUpdate()
        pCombo.DisplayMember = "Item2"
        pCombo.ValueMember = "Item1"
        pCombo.Enabled = True
        pCombo.DataSource = If(pOptions.Count > 0, pOptions, Nothing)
        pCombo.SelectedIndex = -1
        pCombo.EndUpdate()

    End Sub

    Private Function GetTerminalsOptions(pTerminals As List(Of jsonTerminalsInfo)) As Object

        Dim options As New List(Of Object)

        ' The label falls back to the ID when the name is empty, e.g. IdentPuesto "T01" with no
        ' name shows "T01 - T01".
        options.AddRange(From terminal As jsonTerminalsInfo In pTerminals Select New Tuple(Of String, String)(terminal.IdentPuesto, String.Format("{0} - {1}", terminal.IdentPuesto, If(String.IsNullOrEmpty(terminal.NombreEquipo), terminal.IdentPuesto, terminal.NombreEquipo))))

        Return options

    End Function

    ''' <summary>
    ''' Column order matters because UploadResources reads sub-item 2 (IDDT) and sub-item 5
    ''' (NDDTIMMIOE) by position.
    ''' </summary>
    Private Sub LoadDeclarations()
        Dim lvLine As ListViewItem

        Me.lvDeclarations.Items.Clear()

        ' Both filter values are quote-escaped and then formatted into the SQL text from
        ' resources.
        Dim ddts = db.QueryDB(Of DDT)(String.Format(My.Resources.SELECT_DDT_MOVIL, EscapeSqlValue(CDDTAGR), EscapeSqlValue(CDDTBUR)))

        For Each ddt In ddts
            lvLine = New ListViewItem(ddt.IEXT)
            lvLine.SubItems.Add(ddt.LDDTNOMFOD)
            lvLine.SubItems.Add(ddt.IDDT)
            lvLine.SubItems.Add(ddt.ISTA)
            lvLine.SubItems.Add(ddt.CDDTBUR)
            lvLine.SubItems.Add(ddt.NDDTIMMIOE)

            lvDeclarations.Items.Add(lvLine)
        Next

    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value such as O'Brien becomes O''Brien inside a quoted literal.
    ''' Nothing stays Nothing.
    ''' </summary>
    Private Shared Function EscapeSqlValue(pValue As String) As String
        If pValue Is Nothing Then Return Nothing
        Return pValue.Replace("'", "''")
    End Function

    Private Sub cboResource_SelectedIndexChanged(sender As Object, e As EventArgs)

        Try

            If cboResource.SelectedIndex = -1 Then
                ScreenUtils.ShowMessageInfo(My.Resources.ERROR_IMPORTAR_RECURSO_INVALIDO)
                Return
            End If

            If cboResource.SelectedValue = App.PROVISORIO_NOMBRE_RECURSO_AGREGAR Then
                LoadPuestoDestino()
            End If

        Catch ex As WelbeToException
            ' Resets the cursor in case the failure happened while the wait cursor was shown.
            Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            ScreenUtils.ShowCriticalError(ex)
        End Try

    End Sub

    Private Sub UploadResources()

        ' Uses the check boxes, not the row selection, to decide which declarations to upload.
        Dim selectedDeclarations As List(Of ListViewItem) = lvDeclarations.Items.Cast(Of ListViewItem).ToList.FindAll(Function(e) e.Checked)

        If selectedDeclarations.Count = 0 Then
            ScreenUtils.ShowMessageError(My.Resources.SELECT_AT_LEAST_ONE_DDT)
            Return
        End If

        ' Continues when no terminal text is typed, or when ValidateCombobox returns True for the
        ' typed value.
        If String.IsNullOrEmpty(cboPuestoDestino.Text) OrElse ControlExtensions.ValidateCombobox(cboPuestoDestino, RequiredValidator1, True) Then

            ' A running process named AppGlobals.KitExeName is required; otherwise the user gets
            ' the connect message through the WelbeToException handler.
            Dim intiService As Process = Process.GetProcessesByName(AppGlobals.KitExeName).FirstOrDefault
            If intiService Is Nothing Then Throw New WelbeToException(My.Resources.CONNECT_DRAFT_READER)

            ' An empty connected customs code and a code different from CDDTBUR both stop the
            ' upload before any confirmation is asked.
            Dim curBur = KitOperations.ValidationManager.GetConnectedBur
            If Not String.IsNullOrEmpty(curBur) Then
                If Not CDDTBUR.Equals(curBur) Then
                    Throw New WelbeToException(My.Resources.ERROR_GENERAR_RECURSO_DIFERENTE_ADUANA)
                End If
            Else
                Throw New WelbeToException(My.Resources.ERROR_IMPORTAR_RECURSO_DDT_DESCONOCIDO)
            End If

            ' Any answer other than No proceeds.
            If ScreenUtils.ShowMessageQuestion(My.Resources.CONFIRM_RESOURCE_UPLOAD) <> MsgBoxResult.No Then

                Me.Cursor = Cursors.WaitCursor

                Dim sharedResourcesService As New SharedResourcesService
                Dim sb As New StringBuilder
                For Each lvl As ListViewItem In selectedDeclarations
                    ' The resource name is built from the machine name and the declaration's IDDT
                    ' sub-item.
                    Dim rID As String = String.Format(My.Resources.NOMBRE_RECURSO_DDT, Environment.MachineName, lvl.SubItems(2).Text)
                    ' Each declaration is registered in its own Try, so one failure is recorded in
                    ' the summary and the loop moves on to the rest.
                    Try

                        ' The declaration's data set from db.GenerateDataSet is serialized to JSON
                        ' and sent together with the kit ID, the additional info text, the chosen
                        ' terminal value and sub-item 5.
                        sharedResourcesService.RegisterProvisorioResource(rID, GetKitID.GetKITID(), JsonConvert.SerializeObject(db.GenerateDataSet(lvl.SubItems(2).Text, 0, Nothing, Nothing, Nothing)), txtInfoAdic.Text, cboPuestoDestino.SelectedValue, lvl.SubItems(5).Text)
                        sb.AppendLine(String.Format(My.Resources.RECURSO_AGREGADO_OK, lvl.SubItems(2).Text, rID))
                    Catch exp As Exception
                        sb.AppendLine(String.Format(My.Resources.RECURSO_AGREGADO_OK, lvl.SubItems(2).Text, exp.Message))
                    End Try
                Next

                ' Clears the input and unchecks every row, so pressing Aceptar again does not
                ' resend the same batch.
                txtInfoAdic.Clear()

                For Each itm As ListViewItem In lvDeclarations.Items
                    itm.Checked = False
                Next

                Me.Cursor = Cursors.Default
                UploadResource = True

                ' Shows the header message followed by one line per processed declaration.
                ScreenUtils.ShowMessageInfo(My.Resources.RECURSOS_AGREGADOS_OK + sb.ToString)

            End If

        End If

    End Sub



End Class
