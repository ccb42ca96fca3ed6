Imports System.Data.SqlClient
Imports DraftReader
Imports DraftReader.Extensions
Imports System.Web.Http
Imports System.Web.Http.SelfHost
Imports Newtonsoft.JSON
Imports KitWindowManager
Imports System.Web.UI

Partial Public Class IndividualLoad
    Inherits System.Windows.Forms.Form

    Private Sub dao(sender As Object, e As EventArgs) Handles btnDeleteSubItemsActualizar.Click
        Try
            If lvDeleteSubitems.Items.Count > 0 Then
                Dim checkedItems As List(Of ListViewItem) = lvDeleteSubitems.Items.Cast(Of ListViewItem).ToList().FindAll(Function(x) x.Checked)
                If lvDeleteSubitems.Items.Count <= 2 Then
                    ScreenUtils.ShowMessageError(Literales.jft)
                    Exit Sub
                ElseIf checkedItems.Count = 0 Then
                    ScreenUtils.ShowMessageError(Literales.jen)
                    Exit Sub
                ElseIf (lvDeleteSubitems.Items.Count - checkedItems.Count) < 2 Then
                    ScreenUtils.ShowMessageError(Literales.jfu)
                    Exit Sub
                ElseIf ScreenUtils.ShowMessageQuestion(Literales.jfv) = MsgBoxResult.No Then
                    Exit Sub
                End If
                Dim wasOpen As Boolean = DDTUtils.IsDDTLocked(iddt, False)
                Me.Cursor = Cursors.WaitCursor
                Dim art As ART
                Dim ldsbt As List(Of SBT) = czq.QueryDB(Of SBT)(String.Format(Literales.jfw, iddt, cboDeleteSubitemsItems.SelectedValue))
                Dim sbtsToDelete As List(Of SBT) = ldsbt.FindAll(Function(y) checkedItems.Any(Function(g) y.ISBT = g.Text))
                Dim sbtsSaved As List(Of SBT) = ldsbt.FindAll(Function(y) Not checkedItems.Any(Function(g) y.ISBT = g.Text))
                Dim sbtmsbtfob As Decimal = sbtsToDelete.Sum(Function(a) a.MSBTFOB).Value
                Dim sbtmsbtfobdol As Decimal = sbtsToDelete.Sum(Function(a) a.MSBTFOBDOL).Value
                Dim sbtqsbtuntdcl As Decimal = sbtsToDelete.Sum(Function(a) a.QSBTUNTDCL).Value
                Dim sbtqsbtuntdsp As Decimal = sbtsToDelete.Sum(Function(a) a.QSBTUNTDSP).Value
                Dim sbtqsbtuntest As Decimal = sbtsToDelete.Sum(Function(a) a.QSBTUNTEST).Value
                Dim sbtsbtde As Decimal = sbtsToDelete.Sum(Function(a) a.QSBTDE).Value
                Dim price_list_items As List(Of ART) = czq.QueryDB(Of ART)(String.Format(Literales.jfx, iddt, cboDeleteSubitemsItems.SelectedValue))
                art = price_list_items.FirstOrDefault()
                If Not art.MARTFOB.HasValue Then art.MARTFOB = 0D
                If Not art.MARTFOBDOL.HasValue Then art.MARTFOBDOL = 0D
                If Not art.MARTFOBDOL.HasValue Then art.MARTFOBDOL = 0D
                If Not art.QARTUNTDCL.HasValue Then art.QARTUNTDCL = 0D
                If Not art.QARTUNTEST.HasValue Then art.QARTUNTEST = 0D
                If Not art.QARTDE.HasValue Then art.QARTDE = 0D
                If Not art.QARTUNTDSP.HasValue Then art.QARTUNTDSP = 0D
                If Not art.MARTUNITAR.HasValue Then art.MARTUNITAR = 0D
                If Not art.QARTKGRNET.HasValue Then art.QARTKGRNET = 0D
                art.MARTFOB -= sbtmsbtfob
                art.MARTFOBDOL -= sbtmsbtfobdol
                art.QARTUNTDCL -= sbtqsbtuntdcl
                art.QARTUNTEST -= sbtqsbtuntest
                art.QARTDE -= sbtsbtde
                art.QARTUNTDSP -= sbtqsbtuntdsp
                art.MARTUNITAR = art.MARTFOB / art.QARTUNTDCL
                If art.CARTUNTDCL = Literales.hit Then
                    art.QARTKGRNET -= sbtqsbtuntdcl
                ElseIf art.CARTUNTEST = Literales.hit Then
                    art.QARTKGRNET -= sbtqsbtuntest
                End If
                'delete sbt
                Dim ldsbtr As New List(Of String)
                'query que elimina las fraciones marcadas por el user y apila las fracciones despues
                ldsbtr.Add(String.Format(Literales.jfy, iddt, cboDeleteSubitemsItems.SelectedValue, String.Join(Literales.hzv, checkedItems.Select(Function(x) x.Text))))
                For c As Integer = 0 To sbtsSaved.Count - 1
                    ldsbtr.Add(String.Format(Literales.jfz,
                                             iddt,
                                             cboDeleteSubitemsItems.SelectedValue,
                                             (c + 1).ToString.PadLeft(4, "0"c),
                                             sbtsSaved(c).ISBT))
                Next
                ldsbtr.Add(String.Format(Literales.jga,
                                         art.MARTFOB.FormaToNumDatabase(2),
                                         art.MARTFOBDOL.FormaToNumDatabase(2),
                                         art.QARTUNTDCL.FormaToNumDatabase(2),
                                         art.QARTUNTEST.FormaToNumDatabase(2),
                                         art.QARTDE.FormaToNumDatabase(2),
                                         art.QARTUNTDSP.FormaToNumDatabase(2),
                                         art.MARTUNITAR.FormaToNumDatabase(5),
                                         art.QARTKGRNET.FormaToNumDatabase(4),
                                         iddt,
                                         cboDeleteSubitemsItems.SelectedValue))
                ldsbtr.Add(String.Format(Literales.iao,
                                         iddt))
                If ldsbtr.Count > 0 Then
                    czq.ModifyInDB(ldsbtr)
                End If

                'llenar lv
                Dim localArts = czq.QueryDB(Of ART)(String.Format(Literales.jed, iddt))
                CleanScreen(localArts)
                _FillDeleteSubitems()

                Me.Cursor = Cursors.Default
                If wasOpen Then
                    DDTUtils.DDTInnerList.SelectDDT(iddt, False)
                End If
                Activate()
                ScreenUtils.ShowMessageInfo(Literales.jgb)
            End If
        Catch ex2 As WelbeToException
            Me.Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowMessageInfo(ex2.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub dap(sender As Object, e As EventArgs) Handles btnDeleteItems.Click
        Try
            Dim to_delete_items As List(Of ListViewItem) = (From x As ListViewItem In lvDeleteItems.Items Where x.Checked).ToList()
            If to_delete_items.Count = 0 Then
                ScreenUtils.ShowMessageError(Literales.jen)
                Exit Sub
            ElseIf ScreenUtils.ShowMessageQuestion(Literales.jgc) = MsgBoxResult.No Then
                Exit Sub
            End If
            Dim wasOpen As Boolean = DDTUtils.IsDDTLocked(iddt, False)
            Me.Cursor = Cursors.WaitCursor

            czs((From z As ListViewItem In to_delete_items
                 Order By z.SubItems(2).Text Descending).ToList)

            czw()

            Me.Cursor = Cursors.Default
            If wasOpen Then
                DDTUtils.DDTInnerList.SelectDDT(iddt, False)
            End If
            ScreenUtils.ShowMessageInfo(Literales.jgd)
        Catch ex2 As WelbeToException
            Me.Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowMessageInfo(ex2.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub czw() Handles lvSufijos.DoubleClick
        lvDeleteItems.Items.Clear()
        Dim arts = czq.QueryDB(Of ART)(String.Format(Literales.jed, iddt))
        Dim sbts = czq.QueryDB(Of SBT)(String.Format(Literales.jge, iddt))
        For Each item In arts
            Dim itm = New ListViewItem(item.NARTEXT)
            itm.SubItems.Add(item.IESPNCE)
            itm.SubItems.Add(item.CARTPAYORI)
            itm.SubItems.Add(czs(sbts.Find(Function(x) x.NART = item.NART)?.CSBTSVL))
            itm.SubItems.Add(item.NART)
            lvDeleteItems.Items.Add(itm)
        Next
    End Sub

    Private Function czs(value As String) As String
        If String.IsNullOrEmpty(value) OrElse Not value.Contains(Literales.jgf) Then Return Literales.gut
        Dim result As String = Nothing
        Dim vals As String() = value?.Split(New Char() {"-"c}, StringSplitOptions.RemoveEmptyEntries)
        For i As Integer = 0 To vals.Length - 1
            Dim m As String = vals(i)
            If m?.StartsWith(Literales.jgf) Then
                result = m.Replace(Literales.jgf, Literales.gut)
                If result.Substring(result.Length - 1, 1) = Literales.jgg Then
                    result = result.Substring(0, result.Length - 1)
                End If
            End If
        Next
        Return result
    End Function

    Private Sub czs(items As List(Of ListViewItem))
        For Each z As ListViewItem In items
            Dim irts As New List(Of SqlParameter)
            irts.Add(New SqlParameter() With {.ParameterName = Literales.jgh, .SqlDbType = SqlDbType.NVarChar, .Direction = ParameterDirection.Input, .Value = z.SubItems(4).Text})
            irts.Add(New SqlParameter() With {.ParameterName = Literales.jgi, .SqlDbType = SqlDbType.NVarChar, .Direction = ParameterDirection.Input, .Value = iddt})
            czq.Execute(Literales.jgj, irts)
        Next
    End Sub

    Private Sub daq(sender As Object, e As EventArgs) Handles rbDeleteSubItems.CheckedChanged
        If rbDeleteSubItems.Checked Then
            lvDeleteItems.Visible = False
            btnDeleteItems.Visible = False
            lblDeleteSubitems.Visible = True
            lvDeleteSubitems.Visible = True
            btnDeleteSubItemsActualizar.Visible = True
            cboDeleteSubitemsItems.Visible = True

            Dim arts = czq.QueryDB(Of ART)(String.Format(Literales.jgk, iddt))

            SetListItems(cboDeleteSubitemsItems, GetListItems(arts), 0)
        End If
    End Sub

    Private Sub dar(sender As Object, e As EventArgs)
        If rbDeleteItems.Checked Then
            lvDeleteItems.Visible = True
            btnDeleteItems.Visible = True
            lblDeleteSubitems.Visible = False
            lvDeleteSubitems.Visible = False
            btnDeleteSubItemsActualizar.Visible = False
            cboDeleteSubitemsItems.Visible = False
            czw()
        End If
    End Sub

End Class
