Imports DraftReader

Partial Public Class IndividualLoad
    Inherits System.Windows.Forms.Form

    Private Property iddt As String
    Private Property lvItemsSaved As New List(Of ListViewItem)

    Private _selectedSufijo As String

    Private _sbts As List(Of SBT)

    Private ReadOnly _columnSorter As New List(Of ListViewColumnSorter)

    Private _db As Database


    Public Sub New(pIDDT As String)

        InitializeComponent()

        _columnSorter.Add(New ListViewColumnSorter(lvSufijos))
        _columnSorter.Add(New ListViewColumnSorter(lvItemsPeso))
        _columnSorter.Add(New ListViewColumnSorter(lvPeso))
        _columnSorter.Add(New ListViewColumnSorter(lvItemsFOB))
        _columnSorter.Add(New ListViewColumnSorter(lvFob))
        _columnSorter.Add(New ListViewColumnSorter(lvDetail))
        _columnSorter.Add(New ListViewColumnSorter(lvDeleteItems))
        _columnSorter.Add(New ListViewColumnSorter(lvDeleteSubitems))

        iddt = pIDDT

        _db = New Database(AppGlobals.ConectionString, Logging.LogUtils.Logger(GetType(IndividualLoad)))
        _dbBackup = _db
        czq = _db
        db = _db

    End Sub

    Private Sub IndividualLoad_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try

            Me.Activate()

            btnActualizarTree_Click()

            AddHandler cboNroItem.SelectedIndexChanged, AddressOf cboNroItem_SelectedIndexChanged

            'In Delete Item
            AddHandler rbDeleteItems.CheckedChanged, AddressOf dar

            'In Delete Subitems
            AddHandler cboDeleteSubitemsItems.SelectedIndexChanged, AddressOf _ChangeDeleteSubitem

        Catch ex As Exception
            ScreenUtils.ShowMessageError(ex.Message)
            Close()
        End Try

    End Sub

    Private Sub btnActualizarTree_Click()

        Dim dataArticulos As List(Of ART) =
                _db.QueryDB(Of ART)(String.Format(My.Resources.CGN_cns_QueryNroitemByDT_IndividualLoad, iddt))

        SetListItems(cboNroItem, GetListItems(dataArticulos))

        SetTree(dataArticulos)

        LoadFobItems(dataArticulos)

        LoadArtsIntoListview(dataArticulos)

        SetDeleteItems(dataArticulos)

        _FillInfo()

    End Sub


#Region "SetListItems"

    Private Sub SetListItems(cbo As ComboBox, items As List(Of Object), Optional index As Integer = -1)

        cbo.BeginUpdate()

        cbo.DisplayMember = My.Resources.CGN_Str_DisplayMember

        cbo.ValueMember = My.Resources.CGN_Str_ValueMember

        cbo.Enabled = items.Count <> 0

        cbo.DataSource = items

        cbo.SelectedIndex = If(items.Count = 0, -1, index)

        cbo.EndUpdate()

    End Sub

#End Region


#Region "GetListItems"

    Private Function GetListItems(articulos As List(Of ART)) As Object

        Dim lItems = New List(Of Object)

        ' determinar el critero de display value.

        lItems.AddRange(articulos.Select(Function(y) New ComboItem(Of String, String)(y.NART, String.Format(My.Resources.CGN_Str_MyComboBoxItemNART, y.NARTEXT, y.IESPNCE))))

        Return lItems

    End Function

    Private Function GetListItems(sbts As List(Of SBT)) As Object

        Dim lItems = New List(Of Object)

        ' determinar el critero de display value.

        lItems.AddRange(sbts.Select(Function(y) New ComboItem(Of String, String)(y.ISBT, y.ISBT)))

        Return lItems

    End Function

#End Region


#Region "btnSelectAll"

    Private Sub btnSelectAllTree_Click(sender As Object, e As EventArgs) Handles btnSelectAllSuf.Click

        For Each node As TreeNode In TVItems.Nodes.Cast(Of TreeNode).ToList()
            node.Checked = True

            For Each subnode As TreeNode In node.Nodes.Cast(Of TreeNode).ToList()
                subnode.Checked = True
            Next

        Next

    End Sub

#End Region


#Region "btnSelectNone"

    Private Sub btnSelectNoneTree_Click(sender As Object, e As EventArgs) Handles btnSelectNoneSuf.Click

        For Each node As TreeNode In TVItems.Nodes.Cast(Of TreeNode).ToList()
            node.Checked = False
            For Each subnode As TreeNode In node.Nodes.Cast(Of TreeNode).ToList()
                subnode.Checked = False
            Next
        Next

    End Sub

#End Region


#Region "cboNroItem"

    Private Sub cboNroItem_SelectedIndexChanged(sender As Object, e As EventArgs)

        If cboNroItem.SelectedIndex > -1 Then

            RemoveHandler cboSBT.SelectedIndexChanged, AddressOf cboSBT_SelectedIndexChanged
            cboSBT.SelectedIndex = -1
            lvSufijos.Items.Clear()
            txtSufijo.Clear()
            cboSBT.Enabled = False
            lvSufijos.Enabled = False
            txtSufijo.Enabled = False
            btnActualizar.Enabled = False

            _sbts =
                _db.QueryDB(Of SBT)(
                    String.Format(My.Resources.CGN_cns_QueryIsbtByArticulo_IndividualLoad, iddt, cboNroItem.SelectedValue))

            If _sbts.Count > 0 Then

                If _sbts(0).ISBT = My.Resources.CGN_Str_NO_ISBT_IndividualLoad Then

                    SetListViewSufijos(My.Resources.CGN_Str_NO_ISBT_IndividualLoad)

                Else

                    SetListItems(cboSBT, GetListItems(_sbts))

                    lvSufijos.Items.Clear()

                    RemoveHandler cboSBT.SelectedIndexChanged, AddressOf cboSBT_SelectedIndexChanged
                    AddHandler cboSBT.SelectedIndexChanged, AddressOf cboSBT_SelectedIndexChanged

                End If

            End If

        End If

    End Sub

    Private Sub SetListViewSufijos(isbtValue As String)

        lvSufijos.Enabled = True

        Dim sufijos As String = _sbts.Find(
                Function(y)
                    Return y.ISBT = isbtValue
                End Function)?.CSBTSVL

        If sufijos IsNot Nothing Then

            For Each suf As String In sufijos.Split("-"c)

                If Not String.IsNullOrEmpty(suf) Then _
                lvSufijos.Items.Add(New ListViewItem(suf))

            Next

        End If

    End Sub

    Private Sub SetTree(articulos As List(Of ART))

        For Each articulo As ART In articulos

            Dim mainNode As New TreeNode With {.Tag = articulo.NART, .Text = articulo.NARTEXT, .Name = articulo.NARTEXT}

            TVItems.Nodes.Add(mainNode)

            Dim sbts = _db.QueryDB(Of SBT)(String.Format(My.Resources.CGN_cns_QueryIsbtByArticuloTree_IndividualLoad, iddt, articulo.NART))

            For Each sbtItem In sbts
                TVItems.Nodes(articulo.NARTEXT).Nodes.Add(sbtItem.ISBT)
            Next

        Next

    End Sub

    Private Sub cboSBT_SelectedIndexChanged(sender As Object, e As EventArgs)

        If cboSBT.SelectedIndex > -1 Then

            lvSufijos.Items.Clear()

            SetListViewSufijos(CStr(cboSBT.SelectedValue))

        End If

    End Sub

#End Region

    Private Sub lvSufijos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvSufijos.DoubleClick

        If lvSufijos.SelectedItems.Count > 0 Then

            _selectedSufijo = lvSufijos.SelectedItems(0).Text
            _currentSufix = _selectedSufijo

            Select Case True

                Case _selectedSufijo.StartsWith(My.Resources.CGN_Str_SUFIX_String_IndividualLoad)

                    ' seteos para tipo string

                    txtSufijo.Enabled = True

                    txtSufijo.MaxLength = 20

                    txtSufijo.TextAlign = HorizontalAlignment.Left

                    TextboxValidator1.SetRegularExpression(txtSufijo, My.Resources.CGN_cns_CADENA_DetailAdd)

                    TextboxValidator1.SetRegExErrorMessage(txtSufijo, My.Resources.CGN_Str_MSGERR_STRING_IndividualLoad)

                    TextboxValidator1.SetDataType(txtSufijo, DataTypeConstants.String)


                Case _selectedSufijo.StartsWith(My.Resources.CGN_Str_SUFIX_Date_IndividualLoad)

                    ' seteos para tipo fecha

                    txtSufijo.Enabled = True

                    txtSufijo.MaxLength = 6

                    txtSufijo.TextAlign = HorizontalAlignment.Right

                    TextboxValidator1.SetRegularExpression(txtSufijo, My.Resources.CGN_cns_FECHAESPECIAL_IndividualLoad)

                    TextboxValidator1.SetRegExErrorMessage(txtSufijo, My.Resources.CGN_Str_MSGERR_DATE_IndividualLoad)

                    TextboxValidator1.SetDataType(txtSufijo, DataTypeConstants.String)

                Case Else

                    ' seteos para tipo numero

                    txtSufijo.Enabled = True

                    txtSufijo.MaxLength = 2

                    txtSufijo.TextAlign = HorizontalAlignment.Right

                    TextboxValidator1.SetRegularExpression(txtSufijo, "^[0-9]+$")

                    TextboxValidator1.SetRegExErrorMessage(txtSufijo, My.Resources.CGN_Str_MSGERR_NUMBER_IndividualLoad)

                    TextboxValidator1.SetDataType(txtSufijo, DataTypeConstants.String)

            End Select

            lblSuf.Text = _selectedSufijo.Substring(0, 2)

            lblSuf.Visible = True

            txtSufijo.Text = _selectedSufijo.Substring(3, _selectedSufijo.Length - 4)

            btnActualizar.Enabled = True

        End If

    End Sub

End Class
