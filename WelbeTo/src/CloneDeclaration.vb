' Lets the user pick declarations for one agent and customs office, queue them with a target
' office, agent, identifier and copy count, and then clone each queued entry that many times in
' the database. On load the office combo and the source list are filled. Double-clicking a row in
' either list copies its values into the edit fields and removes that row. Insertar validates
' those fields and appends a row to the queue. BeginClone calls Clonar once per copy and shows the
' resulting identifiers.
Imports DraftReader

Public Class CloneDeclaration

    ''' <summary>
    ''' One column sorter per list view, kept for the life of the form.
    ''' </summary>
    Private ReadOnly _Sorters As New List(Of ListViewColumnSorter)
    ''' <summary>
    ''' The agent and office codes from the constructor, used only to filter the source query.
    ''' </summary>
    Private Property CDDTAGR As String
    Private Property CDDTBUR As String
    Private db As DraftReader.Database

    Sub New(ByVal pCuit As String, ByVal pAduana As String)

        ' Llamada necesaria para diseñador.
        InitializeComponent()

        _Sorters.Add(New ListViewColumnSorter(lvDec))
        _Sorters.Add(New ListViewColumnSorter(lvDecAProc))
        CDDTAGR = pCuit
        CDDTBUR = pAduana
        db = New DraftReader.Database(AppGlobals.ConectionString, Logging.LogUtils.Logger(GetType(CloneDeclaration)))
    End Sub
    Private Function GetAduanas(aduanas As List(Of BUR)) As Object
        Dim resp As New List(Of Object)
        ' Each office becomes a tuple with the code in Item1 as the value and "code)name" in Item2
        ' as the text, so code 001 named X shows as "001)X".
        resp.AddRange(aduanas.Select(Function(a) New Tuple(Of String, String)(a.CBUR, String.Format("{0}){1}", a.CBUR, a.LBUR))))
        Return resp
    End Function
    Private Sub FillComboBoxes(combo As ComboBox, source As List(Of Object))

        combo.BeginUpdate()
        combo.DisplayMember = "Item2"
        combo.ValueMember = "Item1"
        combo.Enabled = True
        combo.DataSource = source
        ' Set after binding, so no office starts preselected.
        combo.SelectedIndex = -1
        combo.EndUpdate()


    End Sub

    Private Sub CloneDeclaration_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Activate()
            ' The office query is formatted with the current date. Any failure here or in
            ' CompletaListView shows the error and closes the form.
            Dim aduanas = db.QueryDB(Of DraftReader.BUR)(String.Format(My.Resources.Common.SQLBURCloneDeclaration, Now.ToIso))
            FillComboBoxes(cboAduana, GetAduanas(aduanas))
            CompletaListView()
        Catch ex As Exception
            ScreenUtils.ShowMessageError(ex.Message)
            Me.Close()
        End Try
    End Sub
    Private Sub CompletaListView()
        lvDec.Items.Clear()
        ' Single quotes are doubled because the codes are placed inside SQL string literals, and
        ' Nothing becomes an empty string.
        Dim Selection = db.QueryDB(Of DraftReader.DDT)(String.Format(My.Resources.Common.SQLDDTCloneDDT, If(CDDTAGR, "").Replace("'", "''"), If(CDDTBUR, "").Replace("'", "''")))
        Dim Item As ListViewItem
        ' Rows are shown ordered by office, then agent, then id.
        For Each x As DraftReader.DDT In Selection.OrderBy(Function(e) e.CDDTBUR).ThenBy(Function(e) e.CDDTAGR).ThenBy(Function(e) e.IDDT)
            Item = New ListViewItem(x.IDDT.ToString)
            Item.SubItems.Add(x.CDDTBUR)
            Item.SubItems.Add(x.CDDTAGR)
            Item.SubItems.Add(x.NDDTIMMIOE)
            Item.SubItems.Add(x.LDDTNOMIOE)
            Item.SubItems.Add(x.LDDTNOMFOD)
            Item.SubItems.Add(x.IEXT)
            lvDec.Items.Add(Item)
        Next

    End Sub
    Private Sub CopyFromDeclNoProc(ByVal sender As Object, ByVal e As EventArgs) Handles lvDec.DoubleClick
        If lvDec.SelectedItems.Count > 0 Then
            Dim item = lvDec.SelectedItems(0)

            ' Si existe el documento lo lleno con la informacion.
            txtIdentificador.Text = item.SubItems(0).Text
            txtDesp.Text = item.SubItems(2).Text
            ' FindString matches the first item whose text starts with the office code, which
            ' works because the display text begins with the code. It gives -1 when nothing
            ' matches.
            cboAduana.SelectedIndex = cboAduana.FindString(item.SubItems(1).Text)
            txtIdent.Text = item.SubItems(6).Text
            txtCopys.Text = "1"
            ' The row leaves the source list, and nothing on this form refills that list after
            ' load.
            lvDec.Items.Remove(item)

        End If
    End Sub
    Private Sub CopyFromDeclProc(ByVal sender As Object, ByVal e As EventArgs) Handles lvDecAProc.DoubleClick
        If lvDecAProc.SelectedItems.Count > 0 Then
            Dim item = lvDecAProc.SelectedItems(0)

            ' Si existe el documento lo lleno con la informacion.
            txtIdentificador.Text = item.SubItems(0).Text
            txtDesp.Text = item.SubItems(2).Text
            cboAduana.SelectedIndex = cboAduana.FindString(item.SubItems(1).Text)
            txtIdent.Text = item.SubItems(3).Text
            ' The queue keeps the copy count in column 4, so it is restored here, whereas a source
            ' row always starts with 1.
            txtCopys.Text = item.SubItems(4).Text
            lvDecAProc.Items.Remove(item)

        End If
    End Sub
    Private Sub Insertar(ByVal sender As Object, ByVal e As EventArgs) Handles btnInsertar.Click
        Try
            ' An identifier exists only after a double-click. AndAlso stops at the first validator
            ' that fails.
            If Not String.IsNullOrEmpty(txtIdentificador.Text) AndAlso ControlExtensions.ValidateTextbox(txtDesp, TextboxValidator1) AndAlso ControlExtensions.ValidateCombobox(cboAduana, RequiredValidator1, True) AndAlso ControlExtensions.ValidateTextbox(txtCopys, TextboxValidator1) Then
                Dim Item As New ListViewItem(txtIdentificador.Text)
                Item.SubItems.Add(cboAduana.SelectedValue.ToString)
                Item.SubItems.Add(txtDesp.Text)
                ' The identifier is queued after FiltraCharsSuf has run on it, and Clonar receives
                ' that filtered text.
                Item.SubItems.Add(DraftReader.Extensions.FiltraCharsSuf(txtIdent.Text, False))
                Item.SubItems.Add(txtCopys.Text)
                lvDecAProc.Items.Add(Item)
                btnCreate.Enabled = True
                txtDesp.Text = Nothing
                cboAduana.SelectedIndex = -1
                txtIdent.Text = Nothing
                txtIdentificador.Text = Nothing
                txtCopys.Text = Nothing
            End If
        Catch ex As Exception
            ScreenUtils.ShowMessageError(ex.Message)
        End Try
    End Sub
    Private Sub BeginClone(ByVal sender As Object, ByVal e As EventArgs) Handles btnCreate.Click
        Try

            If lvDecAProc.Items.Count = 0 Then
                ScreenUtils.ShowMessageError("No hay items para Copiar")
                Return
            End If

            If ScreenUtils.ShowMessageQuestion(My.Resources.Common.MessageConfirmClone) = MsgBoxResult.No Then
                Exit Sub
            End If
            If Not AccessKeys.AccessControlFunction(RoleKeys.CrearDeclaraciones) Then
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            Dim GuidList As New Dictionary(Of String, String)
            ' Por cada item del listview, inserto segun las copys
            For Each item As ListViewItem In lvDecAProc.Items
                ' With 3 copies of id G, the keys are G-01, G-02 and G-03. Non-numeric copy text
                ' makes CInt throw. Queuing the same id twice makes Add throw a duplicate-key
                ' error after the first clones are already written.
                For i As Integer = 1 To CInt(item.SubItems(4).Text)
                    GuidList.Add(String.Format("{0}-{1:00}", item.SubItems(0).Text, i), Clonar(item.SubItems(0).Text, item.SubItems(1).Text, item.SubItems(2).Text, item.SubItems(3).Text))
                Next
            Next
            Dim result As String = Nothing
            For Each kvp In GuidList
                ' Each clone adds one formatted line pairing its key with the value Clonar
                ' returned.
                result &= String.Format(My.Resources.Common.MensajeClonar, kvp.Key, kvp.Value, My.Resources.Common.MensajeClonarFin)
            Next
            ' After success both lists are emptied and Create is disabled until another row is
            ' inserted.
            lvDec.Items.Clear()
            lvDecAProc.Items.Clear()
            btnCreate.Enabled = False
            Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo(My.Resources.Common.MessageCloneAlert & result)
        Catch IEx As WelbeToException
            Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowMessageInfo(IEx.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub
    Private Function Clonar(ByVal guid As String, Optional ByVal Bur As String = Nothing, Optional ByVal Despachante As String = Nothing, Optional ByVal Ident As String = Nothing) As Object
        ' The next internal number is read first, the dataset is built with it, bulk inserted, and
        ' only then is the counter updated. The value returned is the named column of the first
        ' row in the named table.
        Dim NextIdDDTEXT As Integer = db.GetNextNroInt
        ' Obtengo el Dataset completo
        Dim ds As DataSet = db.GenerateDataSet(guid, NextIdDDTEXT, Bur, Despachante, Ident)
        db.BulkInsert(ds)
        db.UpdateNroInt(NextIdDDTEXT)
        Return ds.Tables(My.Resources.Common.Table).Rows(0).Item(My.Resources.Common.ColumnName).ToString
    End Function

End Class
