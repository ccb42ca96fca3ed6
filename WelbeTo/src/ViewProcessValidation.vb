' Shows a form listing the validation outcome of a set of read files, with one row per file and
' five status columns coloured by their value. The constructor stores the list and attaches a
' column sorter to the list view. On Load the form stamps the current time into the hour label and
' builds the rows. Double-clicking an error row opens a dialog with that row's stored results.
Imports System.Windows.Forms

Public Class ViewProcessValidation

    Private mLisFiles As New List(Of ReadFiles)
    Private ReadOnly objListViewSorter As ListViewColumnSorter

    Sub New(pFiles As List(Of ReadFiles))

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        objListViewSorter = New ListViewColumnSorter(lvDestinations)
        ' The list is kept as given and only read later by ShowList on Load, so it must be filled
        ' before the form is shown.
        mLisFiles = pFiles
    End Sub

    Private Sub Init(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Activate()
            ' The label's designer text serves as a composite format string, so it needs a {0}
            ' placeholder for the time.
            lblHour.Text = String.Format(lblHour.Text, Now.ToString(My.Resources.ViewProcess_DateFormat))
            ShowList()
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
            ' Any failure while loading is reported and then closes the form, so it never stays
            ' open half-filled.
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Text equal to the WAR name turns red and text equal to the OK name turns green. Anything
    ''' else, ERR included, turns blue, and every cell is made bold.
    ''' </summary>
    Private Sub Formatea(ByRef pSubItem As ListViewItem.ListViewSubItem)
        Select Case pSubItem.Text
            Case ReadFiles.StatusEnum.WAR.ToString()
                pSubItem.ForeColor = Color.Red
            Case ReadFiles.StatusEnum.OK.ToString()
                pSubItem.ForeColor = Color.Green
            Case Else
                pSubItem.ForeColor = Color.Blue
        End Select
        pSubItem.Font = New Drawing.Font(pSubItem.Font, Drawing.FontStyle.Bold)
    End Sub

    Private Sub ShowList()

        For Each item As ReadFiles In mLisFiles
            Dim myItem As ListViewItem
            ' Error rows are labelled by file name and keep their result list in Tag for the
            ' double-click dialog. Other rows use IDDT and have no Tag.
            If item.Status = ReadFiles.StatusEnum.ERR Then
                myItem = New ListViewItem(item.FileName)
                myItem.Tag = item.ResultFile
            Else
                myItem = New ListViewItem(item.ResultFile(0).IDDT)
            End If
            ' Every row reads element 0, so ResultFile must hold at least one result, even for ERR
            ' files.
            myItem.SubItems.Add(item.ResultFile(0).EstSegGen)
            Formatea(myItem.SubItems(myItem.SubItems.Count - 1))
            myItem.SubItems.Add(item.ResultFile(0).EstIngBr)
            Formatea(myItem.SubItems(myItem.SubItems.Count - 1))
            myItem.SubItems.Add(item.ResultFile(0).EstItems)
            Formatea(myItem.SubItems(myItem.SubItems.Count - 1))
            myItem.SubItems.Add(item.ResultFile(0).EstDocs)
            Formatea(myItem.SubItems(myItem.SubItems.Count - 1))
            myItem.SubItems.Add(item.ResultFile(0).EstBultos)
            Formatea(myItem.SubItems(myItem.SubItems.Count - 1))
            ' Without this, the per-cell colours and fonts from Formatea would be replaced by the
            ' item's own style.
            myItem.UseItemStyleForSubItems = False
            lvDestinations.Items.Add(myItem)
        Next
    End Sub

    Private Sub lvDestinations_DoubleClick(sender As System.Object, e As System.EventArgs) Handles lvDestinations.DoubleClick
        Try
            ' Only rows carrying a Tag, which are the ERR rows, open the detail dialog.
            If lvDestinations.SelectedItems.Count > 0 AndAlso lvDestinations.SelectedItems(0).Tag IsNot Nothing Then
                Dim frmSE As New ShowErrors
                frmSE.ShowDialog(lvDestinations.SelectedItems(0).Text, CType(lvDestinations.SelectedItems(0).Tag, List(Of Result)))
            End If
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub
End Class
