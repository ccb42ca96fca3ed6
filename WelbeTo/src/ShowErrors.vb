' Shows a dialog listing validation results for one file, one ListView row per Result. ShowDialog
' stores the file name and results before the base dialog opens, so the Load handler can read
' them. If the name marks a target file, Load also queries the database for that file's articles
' and shows two groups of them, counted and listed by their CARTETA value. Dragging the title
' panel moves the borderless form.
Imports DraftReader

Public Class ShowErrors
    Private pFileName As String
    Private pResult As New List(Of Result)
    Private ReadOnly lvwColumnSorter As ListViewColumnSorter
    Private pelverexDB As Database

    ''' <summary>
    ''' Use this overload rather than the base ShowDialog, since Load reads these fields.
    ''' </summary>
    Public Function ShowDialog(pFileName As String, pResult As List(Of Result)) As Object
        Me.pFileName = pFileName
        Me.pResult = pResult
        Return MyBase.ShowDialog(Owner)
    End Function

    Public Sub New()
        InitializeComponent()
        ' Create an instance of a ListView column sorter and assign it
        ' to the ListView control.
        lvwColumnSorter = New ListViewColumnSorter(lvShowErrors)

        pelverexDB = New Database(Settings.csintDB, WelbeTo.Logging.LogUtils.Logger(GetType(ShowErrors)))

    End Sub

    Private Sub FORM_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PanelTitle.MouseDown
        Native.ReleaseCapture()
        Native.MoveForm(Handle)
    End Sub

    Private Sub ShowErrors_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Try

            lblFormTitle.Text = String.Format(lng.ShowErrors_Formato_Error, pFileName)

            ' The extra article panels appear only for a 16-character name ending with
            ' FWD_Extension; any other name gets just the generic title.
            If pFileName.Length = 16 AndAlso pFileName.EndsWith(Settings.FWD_Extension) Then

                lblFormTitle.Text = String.Format(lng.ShowErrors_Formato_Error_TargetFWD, pFileName)

                ' Single quotes are doubled so the file name stays one SQL string literal.
                Dim listArticulosFichero = pelverexDB.QueryDB(Of ART)(String.Format(lng.sqlARTByFWD, pFileName.Replace("'", "''")))
                ' The label's design text is its own format template. Articles whose CARTETA is
                ' neither AGREGAR nor MANTENER appear in neither box.
                lblItemsInv.Text = String.Format(lblItemsInv.Text, listArticulosFichero.FindAll(Function([let]) [let].CARTETA = Settings.ART_CARTETA_AGREGAR).Count)
                txtItemsInval.Text = String.Join(lng.ShowErrors_ItemsInv, listArticulosFichero.FindAll(Function(loe) loe.CARTETA = Settings.ART_CARTETA_AGREGAR).Select(Function(lof) lof.NARTEXT))
                lblItemsVal.Text = String.Format(lblItemsVal.Text, listArticulosFichero.FindAll(Function(log) log.CARTETA = Settings.ART_CARTETA_MANTENER).Count)
                txtItemsVal.Text = String.Join(lng.ShowErrors_ItemsInv, listArticulosFichero.FindAll(Function(loh) loh.CARTETA = Settings.ART_CARTETA_MANTENER).Select(Function(loi) loi.NARTEXT))

                lblItemsInv.Visible = True
                txtItemsInval.Visible = True
                lblItemsVal.Visible = True
                txtItemsVal.Visible = True

            End If

            Me.Activate()


            ' Columns follow Causante, Item, Numero, Descripcion.
            For Each result In pResult

                Dim row As New ListViewItem(result.Causante)
                row.SubItems.Add(result.Item)
                row.SubItems.Add(result.Numero)
                row.SubItems.Add(result.Descripcion)

                lvShowErrors.Items.Add(row)

            Next

        Catch ex As Exception
            ' Rows already added before an exception stay in the list.
            ScreenUtils.ShowCriticalError(ex)
        End Try

    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

End Class
