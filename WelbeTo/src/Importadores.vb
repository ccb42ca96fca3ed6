' A form that lists, registers and stops the importers/exporters linked to the CUIT passed to its
' constructor. On load, and again after each register or stop action, it fetches the full list
' from IMPOService and rebuilds the list view through llenarListView. That rebuild also refreshes
' lvItemsSaved, the snapshot the filter box draws its rows from, so every reload must go through
' llenarListView. The export button passes the list view to ControlExtensions.ExportToCsv.
Imports System.Data.SqlClient
Imports FontAwesome.Sharp
Imports log4net
Imports log4net.Repository.Hierarchy
Imports DraftReader

Public Class Importadores

    Private Property cuit As String

    Private ReadOnly imporListViewComparer As ListViewColumnSorter
    ''' <summary>
    ''' Snapshot of every row from the last reload. The filter searches this list rather than the
    ''' visible items, so rows hidden by one filter text come back when the text changes.
    ''' </summary>
    Private Property lvItemsSaved As New List(Of ListViewItem)

#Region " Metodos Constructores "
    Public Sub New(pCuit As String)
        InitializeComponent()
        imporListViewComparer = New ListViewColumnSorter(lvIMPO)
        Me.cuit = pCuit
    End Sub
#End Region

#Region " Cargar "
    Private Sub Importadores_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Activate()
            lblCuitDesp.Visible = True
            lblCuitDesp.Text = cuit
            lvIMPO.Items.Clear()
            Me.Cursor = Cursors.WaitCursor

            Dim importService = New IMPOService()
            Dim todosImpo = importService.ConsultarImportadores(cuit)

            Me.Cursor = Cursors.Default
            ' An empty result only shows a notice, and the list stays cleared.
            If (todosImpo.Count = 0) Then
                ShowMessageInfo("No se encontraron importadores/exportadores asociados a este despachante")
            Else
                llenarListView(todosImpo)
            End If

        Catch ex As Exception
            ' Any failure while loading resets the cursor, shows the message and closes the form,
            ' so it never stays open half-loaded.
            Me.Cursor = Cursors.Default
            ShowMessageError(ex.Message)
            Close()
        End Try
    End Sub
#End Region

#Region " Registrar importador "
    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Try
            If ControlExtensions.ValidateTextbox(txtImpo, TextboxValidator1) Then
                ' Answering No cancels the action before any service call is made.
                If ShowMessageQuestion("¿Desea agregar el ImportadorExportador?") = MsgBoxResult.No Then Exit Sub

                Me.Cursor = Cursors.WaitCursor
                Dim importService = New IMPOService()
                importService.RegistrarImportador(txtImpo.Text, cuit, GetKitID.GetKITID(), b.Client.NroCliente)
                Me.Cursor = Cursors.Default
                ShowMessageInfo($"Se registró correctamente el importador {txtImpo.Text}")
                ' The textbox is cleared and the list is reloaded from the service, so the new
                ' importer appears and the filter snapshot is refreshed.
                txtImpo.Text = Nothing
                Dim todosImpo = importService.ConsultarImportadores(cuit)
                llenarListView(todosImpo)
            End If
        Catch ex As WelbeToException
            Me.Cursor = Cursors.Default
            Activate()
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Activate()
            ShowCriticalError(ex)
        End Try
    End Sub
#End Region

#Region " Métodos "

    Private Sub llenarListView(ByVal pjsonIMPO As List(Of jsonIMPOConsultaTodos))
        lvIMPO.Items.Clear()
        ' Rows are added in order of CUITImpoExpo text, and the filter keeps that order.
        For Each iItem In pjsonIMPO.OrderBy(Function(ii) ii.CUITImpoExpo)

            Dim item = New ListViewItem(iItem.CUITImpoExpo)
            item.SubItems.Add(iItem.RazonSocial?.ToString())
            item.SubItems.Add(iItem.IVAADREDUCCION)
            ' The sub-item just added is the last one, so this index passes the raw IVA code to
            ' AddShortComEx, which replaces it with a short coloured label.
            AddShortComEx(item.SubItems(item.SubItems.Count - 1))
            item.SubItems.Add(iItem.GANANEXIMICION)
            AddShortComEx(item.SubItems(item.SubItems.Count - 1))
            ' A missing update date leaves the cell empty instead of formatting Nothing.
            item.SubItems.Add(If(iItem.FechaHoraUltimaActualizacionIVA Is Nothing, String.Empty, iItem.FechaHoraUltimaActualizacionIVA.DateToString(FormatoFechaHoraMostrar)))
            item.SubItems.Add(If(iItem.FechaHoraUltimaActualizacionGAN Is Nothing, String.Empty, iItem.FechaHoraUltimaActualizacionGAN.DateToString(FormatoFechaHoraMostrar)))
            ' Without this, the row's style would override the per-cell colours and bold font set
            ' by AddShortComEx.
            item.UseItemStyleForSubItems = False
            lvIMPO.Items.Add(item)
        Next

        lvItemsSaved = lvIMPO.Items.Cast(Of ListViewItem).ToList()
    End Sub

    Private Sub AddShortComEx(ByRef item As ListViewItem.ListViewSubItem)

        ' The cell text is compared with the EnumDatosImporta values. SinDefinir becomes red
        ' SINDATOS, SoloIVA becomes green MINIMO, and anything else becomes blue COMPLETO.
        Select Case item.Text
            Case EnumDatosImporta.SinDefinir
                item.ForeColor = Color.Red
                item.Text = Constantes.SINDATOS
                Exit Select

            Case EnumDatosImporta.SoloIVA
                item.ForeColor = Color.Green
                item.Text = Constantes.MINIMO
            Case Else
                item.ForeColor = Color.Blue
                item.Text = Constantes.COMPLETO
        End Select

        ' Bold is applied in all three cases.
        item.Font = New Font(item.Font, FontStyle.Bold)
    End Sub

    'Text Filters filter adapted from http://www.codeproject.com/Tips/501552/Filter-ListView-item
    Private Sub txtFilter_TextChanged(sender As Object, e As EventArgs) Handles txtFilter.TextChanged
        Try
            'START - bind items from Listview with List<
            With lvIMPO

                ' BeginUpdate and EndUpdate stop the control from repainting after each row added.
                .BeginUpdate()
                .Items.Clear()
                .SelectedItems.Clear()

                ' An empty filter restores every saved row.
                If String.IsNullOrEmpty(txtFilter.Text) Then
                    .Items.AddRange(lvItemsSaved.ToArray())
                Else
                    ' A row matches when any of its six columns, indexes 0 to 5, contains the
                    ' filter text after the column text is uppercased. Each match is re-added from
                    ' the snapshot.
                    For Each item As ListViewItem In lvItemsSaved.FindAll(Function(lvi As ListViewItem) lvi.Text.ToUpper.Contains(txtFilter.Text) OrElse lvi.SubItems(1).Text.ToUpper.Contains(txtFilter.Text) OrElse lvi.SubItems(2).Text.ToUpper.Contains(txtFilter.Text) OrElse lvi.SubItems(3).Text.ToUpper.Contains(txtFilter.Text) OrElse lvi.SubItems(4).Text.ToUpper.Contains(txtFilter.Text) OrElse lvi.SubItems(5).Text.ToUpper.Contains(txtFilter.Text))
                        .Items.Add(item)
                    Next
                End If

                .EndUpdate()

            End With
        Catch ex As Exception
            ShowMessageError(ex.Message)
        End Try

    End Sub

#End Region

#Region "Stop importing"
    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        Try

            Dim selectedItems As New List(Of ListViewItem)
            ' Only checked rows in the list view's current items count, so rows hidden by the
            ' filter are never sent.
            selectedItems = lvIMPO.Items.Cast(Of ListViewItem).ToList().FindAll(Function(a) a.Checked = True)
            If selectedItems.Count = 0 Then
                ShowMessageError("Para poder dejar de importar es necesario seleccionar el/los importadore(s). Verifique.")
            Else
                If ShowMessageQuestion("¿Confirma dejar de importar desde la fecha el/los importadore(s) seleccioinado(s)?") = MsgBoxResult.No Then
                    Exit Sub
                End If

                ' The selected CUITs are joined with Constantes.pDosPuntos into one string for a
                ' single service call.
                Dim strCuits As String = String.Join(Constantes.pDosPuntos, selectedItems.Select(Function(a) a.Text).ToList())
                Me.Cursor = Cursors.WaitCursor

                Dim importService = New IMPOService()
                importService.DetenerImportadores(cuit, strCuits)

                Me.Cursor = Cursors.Default
                ShowMessageInfo("Se registró correctamente las fechas de finalización para los importadore(s) seleccionado(s). Se enviarán tomados como importadores en el subarchivo de exportaciones definitivas oficiales. Ver Terminos y Condiciones.")
                ' Reloading refreshes the rows and the filter snapshot after the stop is recorded.
                Dim todosImpo = importService.ConsultarImportadores(cuit)
                llenarListView(todosImpo)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ShowMessageError(ex.Message)
        End Try
    End Sub

#End Region

#Region "Export to Csv"

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        ControlExtensions.ExportToCsv(lvIMPO, "Exporta_importadores_listado.csv", Nothing)
    End Sub

#End Region

End Class
