''' <summary>
''' Result of reading interface files: one row per file with its declaration and status; a
''' double-click on a file with errors lists them.
''' </summary>
Public Class ViewProcessFile
    Inherits Form

    Private ReadOnly mLisFiles As List(Of ReadFiles)
    Private ReadOnly objListViewSorter As ListViewColumnSorter
    Friend WithEvents lvFiles As ListView

    Sub New(pFiles As List(Of ReadFiles))
        Me.Text = "Resultado de la lectura de archivos"
        lvFiles = New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True}
        lvFiles.Columns.Add("Archivo", 250)
        lvFiles.Columns.Add("IDDT", 200)
        lvFiles.Columns.Add("Estado", 100)
        Me.Controls.Add(lvFiles)
        objListViewSorter = New ListViewColumnSorter(lvFiles)
        mLisFiles = pFiles
    End Sub

    Private Sub ViewProcessFile_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each item As ReadFiles In mLisFiles
            Dim row As New ListViewItem(item.FileName)
            row.SubItems.Add(If(item.Status = ReadFiles.StatusEnum.ERR, String.Empty, item.ResultFile(0).IDDT))
            row.SubItems.Add(item.Status.ToString())
            If item.Status <> ReadFiles.StatusEnum.OK Then row.Tag = item.ResultFile
            row.ForeColor = If(item.Status = ReadFiles.StatusEnum.OK, Color.Green, Color.Red)
            lvFiles.Items.Add(row)
        Next
    End Sub

    Private Sub lvFiles_DoubleClick(sender As Object, e As EventArgs) Handles lvFiles.DoubleClick
        Try
            If lvFiles.SelectedItems.Count > 0 AndAlso lvFiles.SelectedItems(0).Tag IsNot Nothing Then
                Dim frmSE As New ShowErrors
                frmSE.ShowDialog(lvFiles.SelectedItems(0).Text, CType(lvFiles.SelectedItems(0).Tag, List(Of Result)))
            End If
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

End Class
