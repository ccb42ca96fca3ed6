' Builds the article detail grid and the sub-item deletion list for the current iddt. _FillInfo
' loads ART rows, or takes a given list, and writes a totals row plus one 20-column row per
' article into lvDetail. It then snapshots every row into lvItemsSaved, which the filter box uses
' to rebuild lvDetail. A double-click opens ShowDataItem for an article row and reloads the grid
' only when that dialog reports changed data. The deletion side fills czn and lvDeleteSubitems
' from the combo selection, and the select and unselect buttons act on whichever list
' rbDeleteItems picks.
Imports FontAwesome.Sharp
Imports DraftReader

Partial Public Class IndividualLoad
    Inherits Form

#Region "==== ATTRIBUTES ==============================================================================================="
    ''' <summary>
    ''' Lista de las sub partidas que se pueden borrar
    ''' </summary>
    Private czn As List(Of SBT)

    ' iddt and lvItemsSaved (the saved items) are declared in IndividualLoad.vb.

#End Region

#Region "==== METHODS =================================================================================================="
    ''' <summary>
    ''' When e is given it is shown as is; when omitted, the ART rows for iddt are read from the
    ''' database, as the double-click reload does.
    ''' </summary>
    Private Sub _FillInfo(Optional e As List(Of ART) = Nothing)
        lvDetail.Items.Clear()

        ' A null iddt becomes an empty string, and each single quote is doubled so the value stays
        ' inside the quoted SQL literal below.
        Dim dti As String = If(iddt, "").Replace("'", "''")

        'Validación si hay articulos seleccionados
        If IsNothing(e) Then e = czq.QueryDB(Of ART)($"SELECT * FROM [ART] WHERE [DTI]='{dti}'")

        ' The first row is a totals row: its text is ICO and filler NARTEXT fills every column
        ' except 10 to 15, which hold the sums.
        Dim it As New ListViewItem(ICO.ToString())
        it.SubItems.Add(NARTEXT.ToString())
        it.SubItems.Add(NARTEXT.ToString())
        it.SubItems.Add(NARTEXT.ToString())
        it.SubItems.Add(NARTEXT.ToString())
        it.SubItems.Add(NARTEXT.ToString())
        it.SubItems.Add(NARTEXT.ToString())
        it.SubItems.Add(NARTEXT.ToString())
        it.SubItems.Add(NARTEXT.ToString())
        it.SubItems.Add(NARTEXT.ToString())
        ' These six sums sit in columns 10 to 15, the same columns as QARTKGRNET through
        ' MARTAJUDED in the article rows below. Sum skips null values and gives 0 for an empty
        ' list.
        it.SubItems.Add(e.Sum(Function(log) log.QARTKGRNET)?.ToString())
        it.SubItems.Add(e.Sum(Function(loh) loh.MARTFOB)?.ToString())
        it.SubItems.Add(e.Sum(Function(loi) loi.MARTFLE)?.ToString())
        it.SubItems.Add(e.Sum(Function(loj) loj.MARTASS)?.ToString())
        it.SubItems.Add(e.Sum(Function(lok) lok.MARTAJUINC)?.ToString())
        it.SubItems.Add(e.Sum(Function(lol) lol.MARTAJUDED)?.ToString())
        it.SubItems.Add(NARTEXT.ToString())
        it.SubItems.Add(NARTEXT.ToString())
        it.SubItems.Add(NARTEXT.ToString())
        it.SubItems.Add(NARTEXT.ToString())
        it.Tag = ART_ID
        lvDetail.Items.Add(it)

        ' Every SBT row for iddt is loaded once here and reused for each article in the loop.
        Dim Items = czq.QueryDB(Of SBT)($"SELECT * FROM [SBT] WHERE [DTI]='{dti}'")

        For Each artItem In e

            Dim item As New ListViewItem(artItem.NARTEXT?.ToString())
            ' For example, three SBT rows with the article's NART give Resources.diffs, while one
            ' or none give Resources.same.
            item.SubItems.Add(If(Items.FindAll(Function(y) y.NART = artItem.NART)?.Count > 1, Resources.diffs, Resources.same))
            item.SubItems.Add(artItem.IESPNCE?.ToString())
            item.SubItems.Add(artItem.LISTA?.ToString())
            item.SubItems.Add(artItem.CARTPAYORI?.ToString())
            item.SubItems.Add(artItem.CARTPAYPRC?.ToString())
            item.SubItems.Add(artItem.CARTUNTDCL?.ToString())
            item.SubItems.Add(artItem.QARTUNTDCL?.ToString())
            item.SubItems.Add(artItem.CARTUNTEST?.ToString())
            item.SubItems.Add(artItem.QARTUNTEST?.ToString())
            item.SubItems.Add(artItem.QARTKGRNET?.ToString())
            item.SubItems.Add(artItem.MARTFOB?.ToString())
            item.SubItems.Add(artItem.MARTFLE?.ToString())
            item.SubItems.Add(artItem.MARTASS?.ToString())
            item.SubItems.Add(artItem.MARTAJUINC?.ToString())
            item.SubItems.Add(artItem.MARTAJUDED?.ToString())
            item.SubItems.Add(artItem.MARTUNITAR?.ToString())
            item.SubItems.Add(artItem.CARTCODEAN?.ToString())
            item.SubItems.Add(artItem.MARTINSCON?.ToString())
            item.SubItems.Add(artItem.MARTINSTMP?.ToString())
            ' The Tag keeps NART as text, and the double-click handler hands it to ShowDataItem.
            item.Tag = artItem.NART?.ToString()

            lvDetail.Items.Add(item)

        Next

        ' This runs after every row is added, so the snapshot holds the totals row and all article
        ' rows that the filter restores from.
        lvItemsSaved = lvDetail.Items.Cast(Of ListViewItem).ToList()
    End Sub

    Private Sub _DoubleClickEvent(sender As Object, e As EventArgs) Handles lvDetail.DoubleClick
        Try
            ' The totals row is recognised by its ICO text and never opens the dialog.
            If lvDetail.SelectedItems.Count > 0 AndAlso Not ICO.Equals(lvDetail.SelectedItems(0).Text) Then
                Dim sd As New ShowDataItem()
                sd.ShowDialog(iddt, lvDetail.SelectedItems(0).Text, lvDetail.SelectedItems(0).Tag)
                ' The grid is rebuilt only when the dialog reports an update; the call without
                ' arguments queries ART again.
                If Not sd?.IsUpdateData Then Return
                _FillInfo()
            End If
        Catch ex As WelbeToException
            ' WelbeToException messages are shown as information, and any other exception as a
            ' critical error.
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub _ExportToCsvEvent(sender As Object, e As EventArgs) Handles btnExport.Click
        ' The export is given ART_ID, the same value stored in the totals row Tag.
        lvDetail.ExportToCsv(ART_ID, Nothing)
    End Sub

    Private Sub _FilterEvent(sender As Object, e As EventArgs) Handles txtFilter.TextChanged
        Try
            ' BeginUpdate holds off redrawing while the list is cleared and refilled, until
            ' EndUpdate.
            lvDetail.BeginUpdate()
            lvDetail.Items.Clear()
            lvDetail.SelectedItems.Clear()

            ' Validating Information
            If String.IsNullOrEmpty(txtFilter.Text) Then
                ' An empty filter puts back every saved row, the totals row included.
                lvDetail.Items.AddRange(lvItemsSaved.ToArray())
            Else
                ' A row is kept when any of its 20 cells, upper-cased, contains the filter text.
                ' Indices 0 to 19 need at least 20 columns, which both row kinds from _FillInfo
                ' have.
                For Each item In lvItemsSaved.FindAll(Function(at)
                                                          Return at.SubItems(0).Text.ToUpper().Contains(txtFilter.Text) OrElse at.SubItems(1).Text.ToUpper().Contains(txtFilter.Text) OrElse at.SubItems(2).Text.ToUpper().Contains(txtFilter.Text) OrElse at.SubItems(3).Text.ToUpper().Contains(txtFilter.Text) OrElse at.SubItems(4).Text.ToUpper().Contains(txtFilter.Text) OrElse at.SubItems(5).Text.ToUpper().Contains(txtFilter.Text) OrElse at.SubItems(6).Text.ToUpper().Contains(txtFilter.Text) OrElse at.SubItems(7).Text.ToUpper().Contains(txtFilter.Text) OrElse at.SubItems(8).Text.ToUpper().Contains(txtFilter.Text) OrElse at.SubItems(9).Text.ToUpper().Contains(txtFilter.Text) OrElse at.SubItems(10).Text.ToUpper().Contains(txtFilter.Text) OrElse at.SubItems(11).Text.ToUpper().Contains(txtFilter.Text) OrElse at.SubItems(12).Text.ToUpper().Contains(txtFilter.Text) OrElse at.SubItems(13).Text.ToUpper().Contains(txtFilter.Text) OrElse at.SubItems(14).Text.ToUpper().Contains(txtFilter.Text) OrElse at.SubItems(15).Text.ToUpper().Contains(txtFilter.Text) OrElse at.SubItems(16).Text.ToUpper().Contains(txtFilter.Text) OrElse at.SubItems(17).Text.ToUpper().Contains(txtFilter.Text) OrElse at.SubItems(18).Text.ToUpper().Contains(txtFilter.Text) OrElse at.SubItems(19).Text.ToUpper().Contains(txtFilter.Text)
                                                      End Function)
                    lvDetail.Items.Add(item)
                Next
            End If

            lvDetail.EndUpdate()
        Catch ex As Exception
            ScreenUtils.ShowMessageError(ex.Message)
        End Try
    End Sub
#End Region

#Region "==== EVENTS ==================================================================================================="

    Private Sub _ChangeDeleteSubitem(sender As Object, e As EventArgs)
        ' A SelectedIndex of -1 means nothing is chosen, so the list is left as it is.
        If cboDeleteSubitemsItems.SelectedIndex <= -1 Then Return
        _FillDeleteSubitems()
    End Sub


#End Region

    Private Sub _FillDeleteSubitems()
        lvDeleteSubitems.Items.Clear()

        Dim dti As String = If(iddt, "").Replace("'", "''")
        ' The combo's SelectedValue gives the ART_ID to match, quoted the same way as iddt.
        Dim itemId As String = Convert.ToString(cboDeleteSubitemsItems.SelectedValue).Replace("'", "''")

        ' The join adds NARTEXT from the ART row with the same DTI and NART. The result is kept in
        ' czn for the deletion step.
        czn = czq.QueryDB(Of SBT)($"SELECT [SBT].*, [ART].[NARTEXT] FROM [SBT] INNER JOIN [ART] ON [SBT].[DTI]=[ART].[DTI] AND [SBT].[NART]=[ART].[NART] WHERE [SBT].[DTI]='{dti}' AND [SBT].[ART_ID]='{itemId}'")

        ' With no matching rows, lvDeleteSubitems stays empty after the Clear above.
        If czn.Count <= 0 Then Return

        Dim it As ListViewItem
        For Each li In czn
            it = New ListViewItem(li.ISBT)
            ' Each row shows ISBT in the first column and czs applied to CSBTSVL in the second.
            it.SubItems.Add(czs(li?.CSBTSVL))
            lvDeleteSubitems.Items.Add(it)
        Next

    End Sub

    Private Sub _EnableAllCheck(sender As Object, e As EventArgs) Handles btnDeleteSubItemsSelectAll.Click
        ' rbDeleteItems decides which list is checked: lvDeleteItems when it is on, otherwise
        ' lvDeleteSubitems.
        If rbDeleteItems.Checked Then
            For Each it As ListViewItem In lvDeleteItems.Items
                it.Checked = True
            Next
        Else
            For Each it As ListViewItem In lvDeleteSubitems.Items
                it.Checked = True
            Next
        End If
    End Sub

    ''' <summary>
    ''' Deshabilita todos los checks
    ''' </summary>
    ''' <param name="sender">No Requerido</param>
    ''' <param name="e">No Requerido</param>
    Private Sub _DisableAllCheck(sender As Object, e As EventArgs) Handles btnDeleteSubItemsUnSelectAll.Click
        ' This uses the same rbDeleteItems choice as _EnableAllCheck, so both buttons act on the
        ' same list.
        If rbDeleteItems.Checked Then
            For Each it As ListViewItem In lvDeleteItems.Items
                it.Checked = False
            Next
        Else
            For Each it As ListViewItem In lvDeleteSubitems.Items
                it.Checked = False
            Next
        End If
    End Sub
End Class
