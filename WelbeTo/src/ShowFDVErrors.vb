''' <summary>
''' Modal form that lists, one row per line, the error text carried by a list of FDV responses. The
''' caller passes the list through the ShowDialog overload, which stores it before the form opens;
''' the Load handler then reads that stored list. It sets the title from the first entry, and fills
''' the list view only from entries whose Estado is the sent or confirmed status. Dragging the title
''' panel moves the borderless window.
''' </summary>
Public Class ShowFDVErrors

    Dim mFDVResponde As List(Of jsonFDVConsultarTodas)

    ''' <summary>
    ''' The list must be stored before MyBase.ShowDialog runs, because Load fires inside that call
    ''' and reads mFDVResponde.
    ''' </summary>
    Public Function ShowDialog(pFDVResponde As List(Of jsonFDVConsultarTodas)) As Object
        mFDVResponde = pFDVResponde
        Return MyBase.ShowDialog(Owner)
    End Function

    Private ReadOnly ListViewColumnSorter As ListViewColumnSorter

    Sub New()
        InitializeComponent()
        ' The sorter is built only after InitializeComponent, since lvShowErrors does not exist
        ' before then.
        ListViewColumnSorter = New ListViewColumnSorter(Me.lvShowErrors)
    End Sub

    Private Sub ShowFDVErrors_MouseDown(sender As Object, e As MouseEventArgs) Handles PanelTitle.MouseDown
        ReleaseCapture()
        MoveForm(Me.Handle)
    End Sub

    Private Sub ShowFDVErrors_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' An empty list makes mFDVResponde(0) throw, and the Catch below reports it.
            Me.lblFormTitle.Text = String.Format(My.Resources.ErrorAFIP_Acciones, mFDVResponde(0).Iddtext)
            For Each FDV As jsonFDVConsultarTodas In mFDVResponde.FindAll(Function(item) item.Estado = My.Resources.FDV_Enviado Or item.Estado = My.Resources.FDV_Confirmado)
                Dim Errores() As String = FDV.ErroresAFIP.Split(New String() {My.Resources.Carac_SaltoLinea}, StringSplitOptions.RemoveEmptyEntries)
                For Each Error1 As String In Errores
                    ' RemoveEmptyEntries keeps pieces that hold only spaces, so the Trim test
                    ' skips them.
                    If Not String.IsNullOrEmpty(Error1.Trim) Then
                        ' The first column shows the converted HojaNumero plus one, so a stored 0
                        ' appears as 1.
                        Dim lvi As ListViewItem = New ListViewItem(CStr(DraftReader.Extensions.FormaToNum(FDV.HojaNumero, 0) + 1))
                        lvi.SubItems.Add(Error1)
                        lvShowErrors.Items.Add(lvi)
                    End If
                Next
            Next
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
