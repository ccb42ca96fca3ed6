''' <summary>
''' Shows the messages that MSGService returns for one CUIT in lvMSG, one row for each information
''' entry of each exporter, and lets the user filter and export them. The constructor stores the
''' CUIT and attaches a column sorter. On Load the service is called once, the date label is filled,
''' and Cargar fills the list and keeps a snapshot of its rows. FilterList rebuilds the visible rows
''' from that snapshot on each text change.
''' </summary>
Public Class MSGConsulta

    Public Sub New(ByVal pCuit As String)
        ' La llamada es necesaria para el diseñador.
        InitializeComponent()
        ' The sorter is created after InitializeComponent because lvMSG exists only once the
        ' designer code has run.
        _LvSorter = New ListViewColumnSorter(lvMSG)
        cuit = pCuit
    End Sub


#Region " Objects "

    Private Property cuit As String
    ''' <summary>
    ''' Holds every row as loaded, since filtering removes rows from the control itself; it starts
    ''' empty, so filtering before a load shows no rows.
    ''' </summary>
    Private Property lvItemsSaved As List(Of ListViewItem) = New List(Of ListViewItem)
    ' Create an instance of a ListView column sorter and assign it 
    ' to the ListView control.
    Private ReadOnly _LvSorter As ListViewColumnSorter

#End Region

    Private Sub MSGConsulta_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try
            'carga el grid
            Me.Activate()
            lblCuitDesp.Visible = True
            lblCuitDesp.Text = cuit

            lvMSG.Items.Clear()

            Me.Cursor = Cursors.WaitCursor
            Dim sverOperaciones As MSGService = New MSGService
            ' If this call throws, the Catch block resets the cursor instead of the next line.
            Dim list As jsonMessajesConsultarTodos = sverOperaciones.ConsultarMensajes(cuit)
            Me.Cursor = Cursors.Default
            lblFechaCall.Text = list.Fecha
            lblFechaCall.Visible = True

            ' A null list and an empty list both count as no messages; the form stays open with
            ' only the header labels filled.
            If list.Exportadores Is Nothing OrElse list.Exportadores.Count = 0 Then
                ScreenUtils.ShowMessageInfo("No se encontraron mensajes")
            Else
                Cargar(list)
            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageError(ex.Message)
            Close()
        End Try

    End Sub


    ''' <summary>
    ''' Carga Grid
    ''' </summary>
    ''' <param name="pLista"></param>
    ''' <remarks></remarks>
    Private Sub Cargar(ByVal pLista As jsonMessajesConsultarTodos)

        ' An exporter with three information entries gives three rows, each repeating its exporter
        ' name and observation.
        For Each oper As jsonMessajesConsultarTodos.Exporters In pLista.Exportadores
            For Each info As String In oper.Informacion

                Dim LvItem As New ListViewItem(oper.Exportador)

                LvItem.SubItems.Add(info)
                LvItem.SubItems.Add(oper.Observacion)
                lvMSG.Items.Add(LvItem)

            Next
        Next

        ' Snapshot taken only after all rows are added, so it matches the full grid.
        lvItemsSaved = lvMSG.Items.Cast(Of ListViewItem).ToList()

    End Sub

    Private Sub FilterList(sender As Object, e As EventArgs) Handles txtFilter.TextChanged ' Busca y Actualiza al ingresar datos

        'carga el grid
        Try
            lvMSG.BeginUpdate()
            lvMSG.Items.Clear()
            lvMSG.SelectedItems.Clear()

            ' An empty filter restores every saved row in load order.
            If String.IsNullOrEmpty(txtFilter.Text) Then
                lvMSG.Items.AddRange(lvItemsSaved.ToArray())
            Else
                ' A row is kept when its first, second or third column, upper-cased, contains the
                ' filter text.
                For Each lvItem In lvItemsSaved.FindAll(Function(item) item.Text.ToUpper().Contains(txtFilter.Text) OrElse item.SubItems(1).Text.ToUpper().Contains(txtFilter.Text) OrElse item.SubItems(2).Text.ToUpper().Contains(txtFilter.Text))
                    lvMSG.Items.Add(lvItem)
                Next
            End If
            lvMSG.EndUpdate()
        Catch ex As Exception
            ScreenUtils.ShowMessageError(ex.Message)
        End Try
    End Sub


    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        lvMSG.ExportToCsv("MSG.csv", Nothing)
    End Sub

End Class
