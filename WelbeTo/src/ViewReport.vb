Imports DraftReader

''' <summary>
''' Form listing the declarations returned for the two values passed to the constructor, split into
''' a valid list view and an invalid one, with filtering, CSV export and supervisor deletion of
''' invalid rows.
''' </summary>
Public Class ViewReport
    ''' <summary>
    ''' Filled once by the constructor, then formatted into the GrillaDDT query on load and shown in
    ''' the two header labels.
    ''' </summary>
    Private pCDDTAGR, pCDDTBUR As String

    ''' <summary>
    ''' Gets one sorter for the valid list view and one for the invalid list view in the
    ''' constructor.
    ''' </summary>
    Private ReadOnly lstSorter As List(Of ListViewColumnSorter) = New List(Of ListViewColumnSorter)()

    ''' <summary>
    ''' Full unfiltered rows of each list view, captured at the end of LoadListViews; the filter
    ''' handlers rebuild the visible rows from these same ListViewItem objects.
    ''' </summary>
    Private Property lvItemsValidSaved As List(Of ListViewItem) = New List(Of ListViewItem)()
    Private Property lvItemsInvalidSaved As List(Of ListViewItem) = New List(Of ListViewItem)()

    Sub New(ByVal pCDDTAGR As String, ByVal pCDDTBUR As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        lstSorter.Add(New ListViewColumnSorter(lvDeclarationVal))
        lstSorter.Add(New ListViewColumnSorter(lvDeclarationInVal))

        Me.pCDDTAGR = pCDDTAGR
        Me.pCDDTBUR = pCDDTBUR
    End Sub

    ''' <summary>
    ''' Runs the query, normalizes the rows with CheckIfValid, then fills the grids; any exception
    ''' shows a critical error and closes the form.
    ''' </summary>
    Private Sub ViewReport_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Me.Activate()
            Dim qry = String.Format(My.Resources.GrillaDDT, Me.pCDDTAGR, Me.pCDDTBUR)
            Dim lstUserDDTs = (New Database() With {
                .ConectionString = AppGlobals.ConectionString
            }).QueryDB(Of UserDDTs)(qry)

            ' Must run before LoadListViews, which reads the status fields and item counts that
            ' CheckIfValid rewrites in place.
            CheckIfValid(lstUserDDTs)

            ' With no rows, the labels are left unset and both list views stay empty.
            If lstUserDDTs.Count > 0 Then
                lblCuitImp.Text = Me.pCDDTAGR
                lblCodAdu.Text = Me.pCDDTBUR
                LoadListViews(lstUserDDTs)
            End If
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Function to load the item into the proper listview
    ''' </summary>
    Private Sub LoadListViews(ByVal lst As List(Of DraftReader.UserDDTs))
        Dim lvItem As ListViewItem

        ' Each declaration becomes one row; subitem 2 holds IDDT, which the delete handler passes
        ' to the stored procedure.
        For Each itm In lst
            lvItem = New ListViewItem(itm.IEXT)
            lvItem.SubItems.Add(itm.LDDTNOMFOD)
            lvItem.SubItems.Add(itm.IDDT)
            lvItem.SubItems.Add(itm.ISTA)
            lvItem.SubItems.Add(itm.CDDTSTUSGG)

            ' The last subitem is the status just added, so its code is replaced by a coloured
            ' display text.
            SetStateDescription(lvItem.SubItems(lvItem.SubItems.Count - 1))

            lvItem.SubItems.Add(itm.CDDTSTUBUL)

            SetStateDescription(lvItem.SubItems(lvItem.SubItems.Count - 1))

            lvItem.SubItems.Add(CStr(itm.NITEM))
            ' Without this, the per-subitem colours and bold fonts set below would be overridden
            ' by the row style.
            lvItem.UseItemStyleForSubItems = False

            ' A row is valid only when both statuses equal DeclaracionEstadoValido and no item is
            ' invalid; for example, both statuses valid with NITEMINVAL = 2 still sends the row to
            ' the invalid list.
            If (My.Resources.DeclaracionEstadoValido.Equals(itm.CDDTSTUSGG) AndAlso My.Resources.DeclaracionEstadoValido.Equals(itm.CDDTSTUBUL) AndAlso itm.NITEMINVAL = 0) Then
                lvDeclarationVal.Items.Add(lvItem)
            Else

                ' At this point the last subitem is the NITEM count, so it is highlighted when the
                ' declaration has items and none are invalid.
                If (itm.NITEMINVAL = 0 AndAlso itm.NITEM > 0) Then
                    Dim subIt As ListViewItem.ListViewSubItem = lvItem.SubItems(lvItem.SubItems.Count - 1)
                    subIt.ForeColor = Color.Green
                    subIt.Font = New Font(subIt.Font, FontStyle.Bold)
                End If
                lvItem.SubItems.Add(CStr(itm.NITEMVAL))
                lvItem.SubItems.Add(CStr(itm.NITEMINVAL))
                ' One query per invalid row fetches its articles, joined with " ## ", so two
                ' articles A and B show as "A ## B" and no articles leave an empty column.
                Dim lstArt = (New Database() With {
                    .ConectionString = AppGlobals.ConectionString
                }).QueryDB(Of ART)(String.Format(My.Resources.ArticleByDDT, itm.IDDT))
                lvItem.SubItems.Add(String.Join(" ## ", lstArt.[Select](Function(ByVal [do]) [do].NARTEXT)))
                lvDeclarationInVal.Items.Add(lvItem)
            End If

        Next

        ' Taken after every row is added, so the snapshots match the unfiltered grids.
        lvItemsInvalidSaved = lvDeclarationInVal.Items.Cast(Of ListViewItem)().ToList()
        lvItemsValidSaved = lvDeclarationVal.Items.Cast(Of ListViewItem)().ToList()
    End Sub

    ''' <summary>
    ''' Formats the given item with its state
    ''' </summary>
    Private Sub SetStateDescription(ByRef itm As ListViewItem.ListViewSubItem)
        ' Any text other than the two state constants falls to the blue LoadedDMD case, and the
        ' state code itself is replaced in the grid.
        Select Case itm.Text
            Case My.Resources.DeclaracionEstadoInvalido
                itm.ForeColor = Color.Red
                itm.Text = My.Resources.FilledGR
            Case My.Resources.DeclaracionEstadoValido
                itm.ForeColor = Color.Green
                itm.Text = My.Resources.AsignedGR
            Case Else
                itm.ForeColor = Color.Blue
                itm.Text = My.Resources.LoadedDMD
        End Select
        itm.Font = New Font(itm.Font, FontStyle.Bold)
    End Sub

#Region "Tools"
    ''' <summary>
    ''' Check the real state of the declaration based on the reference date
    ''' It changes the state if nedded and makes the proper checkings
    ''' </summary>
    Public Shared Sub CheckIfValid(ByVal lst As List(Of DraftReader.UserDDTs))
        ' Reads the reference date from the first row of the PRMDateById query, so at least one
        ' row with a date-convertible CPRMVAL is required or CDate or the indexer throws.
        Dim lPRM_DT = (New Database() With {
            .ConectionString = AppGlobals.ConectionString
        }).QueryDB(Of PRM)(My.Resources.PRMDateById)(0)
        Dim tmpDate = CDate(lPRM_DT.CPRMVAL)

        ' Rewrites each item in place, which is why the caller reads these fields only after this
        ' call.
        For Each itm In lst
            ' Only declarations whose DDDTOFICIA equals the reference date keep statuses derived
            ' from their stored codes; all others are forced invalid.
            If (tmpDate = itm.DDDTOFICIA) Then
                itm.CDDTSTUSGG = CStr(GetSt(itm.CDDTSTUSGG))
                itm.CDDTSTUBUL = CStr(GetSt(itm.CDDTSTUBUL))
                ' NITEM = 0 gives DeclaracionSinItems; otherwise any invalid item makes ITEMS
                ' invalid, else GetSt maps the stored ITEMS code.
                itm.ITEMS = CStr(If(itm.NITEM <> 0, If(itm.NITEMINVAL > 0, My.Resources.DeclaracionEstadoInvalido, GetSt(itm.ITEMS)), My.Resources.DeclaracionSinItems))
            Else
                itm.CDDTSTUSGG = My.Resources.DeclaracionEstadoInvalido
                itm.CDDTSTUBUL = My.Resources.DeclaracionEstadoInvalido
                itm.ITEMS = If(itm.NITEM <> 0, My.Resources.DeclaracionEstadoInvalido, My.Resources.DeclaracionSinItems)
                ' For example NITEM = 5, NITEMVAL = 3 and NITEMINVAL = 2 become 0 and 5, so every
                ' item counts as invalid.
                If itm.NITEMVAL > 0 AndAlso My.Resources.DeclaracionEstadoInvalido.Equals(itm.CDDTSTUSGG) Then
                    itm.NITEMVAL = 0
                    itm.NITEMINVAL = itm.NITEM
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only the State_Correct code maps to the valid constant; any other value, including Nothing,
    ''' maps to invalid.
    ''' </summary>
    Private Shared Function GetSt(ByVal p1 As String) As Object
        If My.Resources.State_Correct.Equals(p1) Then
            Return My.Resources.DeclaracionEstadoValido
        Else
            Return My.Resources.DeclaracionEstadoInvalido
        End If
    End Function
#End Region

    ''' <summary>
    ''' Users without the Supervisor role get no message; the handler simply returns.
    ''' </summary>
    Private Sub btnBorrar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBorrar.Click
        Try
            If Not Permission.IsAllowed(ERole.Supervisor) Then
                Return
            End If

            Dim xlistview = New List(Of ListViewItem)()
            ' Only checked rows currently shown in the invalid list view are collected, so rows
            ' hidden by the filter are never deleted.
            xlistview = lvDeclarationInVal.Items.Cast(Of ListViewItem)().ToList().FindAll(Function(ex) ex.Checked)

            If xlistview.Count = 0 Then
                ScreenUtils.ShowMessageError(My.Resources.NoneItemSelected)
                Return
            End If

            If (ScreenUtils.ShowMessageQuestion((My.Resources.DeleteMsg)) = MsgBoxResult.No) Then
                Return
            End If
            Cursor = Cursors.WaitCursor
            Dim db = New Database() With {
                .ConectionString = AppGlobals.ConectionString
            }

            ' Each row is deleted through SP_DeleteDR using the IDDT text from subitem 2, then
            ' removed from the grid by its current index.
            For Each item In xlistview
                db.Execute(My.Resources.SP_DeleteDR, New List(Of SqlClient.SqlParameter)({
                    New SqlClient.SqlParameter() With {
                        .ParameterName = My.Resources.pIDDT,
                        .SqlDbType = SqlDbType.NVarChar,
                        .Direction = ParameterDirection.Input,
                        .Value = item.SubItems(2).Text
                    }
                }))
                lvDeclarationInVal.Items.RemoveAt(item.Index)
            Next

            ' Also drops the deleted rows from the saved list, otherwise clearing the filter would
            ' show them again.
            lvItemsInvalidSaved.RemoveAll(Function(it) xlistview.Contains(it))

            Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo((My.Resources.SuccessMsg))
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnExportInvalidDeclarations_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExportInvalidDeclarations.Click
        lvDeclarationInVal.ExportToCsv(My.Resources.ReportGrids_Invalid, Nothing)
    End Sub

    Private Sub btnExportValidDeclarations_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExportValidDeclarations.Click
        lvDeclarationVal.ExportToCsv(My.Resources.ReportGrids_Valid, Nothing)
    End Sub

    ''' <summary>
    ''' Rebuilds the invalid grid from the saved rows on every keystroke; an empty filter restores
    ''' all of them.
    ''' </summary>
    Private Sub txtFilterInValid_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFilterInValid.TextChanged
        Try
            lvDeclarationInVal.BeginUpdate()
            lvDeclarationInVal.Items.Clear()
            lvDeclarationInVal.SelectedItems.Clear()

            If String.IsNullOrEmpty(txtFilterInValid.Text) Then
                lvDeclarationInVal.Items.AddRange(lvItemsInvalidSaved.ToArray())
            Else
                ' Matches the first four columns; column text is upper-cased while the typed text
                ' is used as is.
                Dim lvItems = lvItemsInvalidSaved.FindAll(Function(ex) ex.Text.ToUpper().Contains(txtFilterInValid.Text) OrElse ex.SubItems(1).Text.ToUpper().Contains(txtFilterInValid.Text) OrElse ex.SubItems(2).Text.ToUpper().Contains(txtFilterInValid.Text) OrElse ex.SubItems(3).Text.ToUpper().Contains(txtFilterInValid.Text))
                For Each itm In lvItems
                    lvDeclarationInVal.Items.Add(itm)
                Next
            End If
            lvDeclarationInVal.EndUpdate()
        Catch ex As Exception
            ScreenUtils.ShowMessageError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same rebuild as the invalid filter, applied to the valid grid and its saved rows.
    ''' </summary>
    Private Sub txtFilterValid_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFilterValid.TextChanged
        Try
            lvDeclarationVal.BeginUpdate()
            lvDeclarationVal.Items.Clear()
            lvDeclarationVal.SelectedItems.Clear()

            If String.IsNullOrEmpty(txtFilterValid.Text) Then
                lvDeclarationVal.Items.AddRange(lvItemsValidSaved.ToArray())
            Else
                Dim lvItems = lvItemsValidSaved.FindAll(Function(ex) ex.Text.ToUpper().Contains(txtFilterValid.Text) OrElse ex.SubItems(1).Text.ToUpper().Contains(txtFilterValid.Text) OrElse ex.SubItems(2).Text.ToUpper().Contains(txtFilterValid.Text) OrElse ex.SubItems(3).Text.ToUpper().Contains(txtFilterValid.Text))
                For Each itm In lvItems
                    lvDeclarationVal.Items.Add(itm)
                Next
            End If
            lvDeclarationVal.EndUpdate()
        Catch ex As Exception
            ScreenUtils.ShowMessageError(ex.Message)
        End Try
    End Sub
End Class
