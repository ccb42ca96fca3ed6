' Shows one SIMI record and its interventions in a dialog. ShowDialog(simi) stores the record in
' mSimi before the form opens. The Load handler then fills the header labels from that record,
' fetches the interventions through SIMIService using the record's despachante CUIT and Iddtext,
' and fills lvBloqueos ordered by intervention code. The export button writes a block of record
' fields above the list contents into a CSV. Load and export both read mSimi only through
' null-conditional access, so a missing record leaves those values empty.
Imports DraftReader.Extensions
Imports System.Text
Imports System.Windows.Forms

Public Class MOASIMIsIntervenciones
    'Atributos locales
    Private ReadOnly lvwColumnSorter As ListViewColumnSorter
    ''' <summary>
    ''' Set only by the ShowDialog(simi) overload, so opening the form any other way leaves it
    ''' Nothing.
    ''' </summary>
    Private mSimi As TableITLSIMIs


#Region "Métodos públicos"
    Public Sub New()
        InitializeComponent()
        ' This must run after InitializeComponent, because lvBloqueos does not exist before then.
        lvwColumnSorter = New ListViewColumnSorter(lvBloqueos)
    End Sub
#End Region

#Region "Eventos private"
    Private Sub Panel1_MouseDown(sender As Object, e As MouseEventArgs) Handles PanelTitle.MouseDown
        ReleaseCapture()
        ' Releases the mouse capture before handing the form handle to MoveForm, so that dragging
        ' PanelTitle is handled by that routine.
        MoveForm(Me.Handle)
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnSALIR_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        ' Reuses the btnExit handler, so both buttons close the form the same way.
        btnExit_Click(Nothing, EventArgs.Empty)
    End Sub

    Private Sub frmMOAIntervencionesLista_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Activate()
            'Cabecera
            lblCuitDesp.Text = mSimi?.CuitDespachante
            lblImportador.Text = mSimi?.CuitImpoExpo
            lblDeclaration.Text = mSimi?.Iddtext
            ' Unlike the export, this does not check HasValue before formatting the date.
            lblFechaOficializacion.Text = mSimi?.FechaOficializacion.DateToString(FORMATO_FECHA)
            lblEstadoDescripcion.Text = mSimi?.Estado

            ' Limpio las intervenciones
            lvBloqueos.Items.Clear()

            Me.Cursor = Cursors.WaitCursor
            Dim simiService As New SIMIService
            Dim intervenciones = simiService.ConsSIMIIntervenciones(mSimi?.CuitDespachante, mSimi?.Iddtext)
            'Cargo los bloqueos del SIMI
            If intervenciones.Count > 0 Then Populate_lviBloqueos(intervenciones)
            Me.Cursor = Cursors.Default
        Catch iEx As WelbeToException
            Me.Cursor = Cursors.Default
            Me.Activate()
            ShowMessageInfo(iEx.Message)
            Me.Close()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Me.Activate()
            ShowMessageError(ex.Message)
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' 'Determinación del estado de la intervención
    ''' </summary>
    Private Sub FechaEstadoSubIntervenciones(strAlta As String, fechaText As String, ByRef subItem As ListViewItem.ListViewSubItem)
        ' Select Case True runs the first matching case. ALTA turns the cell red, and the BAJA
        ' constant or the literal "BAJA" turns it green. Any other status keeps the current color,
        ' but the text is still set and made bold.
        Select Case True
            Case strAlta = ITEM_ESTADO_INTEVENCION_ALTA
                subItem.ForeColor = Color.Red
            Case strAlta = ITEM_ESTADO_INTEVENCION_BAJA OrElse strAlta = "BAJA"
                subItem.ForeColor = Color.Green
        End Select
        subItem.Text = $"{fechaText}"
        subItem.Font = New Font(subItem.Font, FontStyle.Bold)
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Try
            Dim ret As New StringBuilder()

            ' The multi-line literal produces two lines, the print time and the declaration.
            ret.AppendLine($"Fecha de impresión: {Date.Now.DateToString(FORMATO_FECHA_HORA)}
Declaración: {mSimi?.Iddtext}")
            ret.AppendLine($"XXXXXXXXXXXXXXXXXXXXXXXXX: {mSimi?.CuitImpoExpo}")
            ret.AppendLine($"Despachante: {mSimi?.CuitDespachante}")
            ret.AppendLine($"Estado: {mSimi?.Estado}")
            ' A Nothing condition counts as False, so the date is left empty when it has no value
            ' or mSimi is Nothing.
            ret.AppendLine($"Fecha de oficialización de la destinación: {If(mSimi?.FechaOficializacion.HasValue, mSimi?.FechaOficializacion.DateToString(FORMATO_FECHA), Nothing)}")
            ret.AppendLine($"Vencimiento de la SIMI: {If(mSimi?.FechaVencimientoSIMI.HasValue, mSimi?.FechaVencimientoSIMI.DateToString(FORMATO_FECHA), Nothing)}")
            ret.AppendLine($"Solicita LNA: {mSimi?.IndicadorLNA}")
            ret.AppendLine($"Fecha de vencimiento de la LNA: {If(mSimi?.FechaVencimientoLNA.HasValue, mSimi?.FechaVencimientoLNA.DateToString(FORMATO_FECHA), Nothing)}")
            ret.AppendLine($"Solicita LA: {mSimi?.IndicadorLA}")
            ret.AppendLine($"Fecha de vencimiento de la LA: {If(mSimi?.FechaVencimientoLA.HasValue, mSimi?.FechaVencimientoLA.DateToString(FORMATO_FECHA), Nothing)}")
            ret.AppendLine($"Solicita DJCP: {mSimi?.IndicadorDJCP}")
            ret.AppendLine($"Fecha de vencimiento DJCP: {If(mSimi?.FechaVencimientoDJCP.HasValue, mSimi?.FechaVencimientoDJCP.DateToString(FORMATO_FECHA), Nothing)}")
            ret.AppendLine($"Cantidad de intervenciones pendientes: {mSimi?.CantidadPendiente}")

            ' Each call writes two line breaks, which gives four empty lines between the header
            ' block and the list data.
            ret.AppendLine(Environment.NewLine)
            ret.AppendLine(Environment.NewLine)

            ' The file name is built from Iddtext, and the header text is passed along with the
            ' list.
            lvBloqueos.ExportToCsv($"Intervenciones_de_SIMI_{mSimi?.Iddtext}", ret.ToString)
        Catch ex As Exception
            ShowMessageError(ex.Message)
        End Try
    End Sub
#End Region

#Region "Métodos privados"
    Private Async Sub Populate_lviBloqueos(lista As List(Of jsonSIMIIntervencionesConsulta))
        Await lvBloqueos.PopulateListView(
            Function(t As jsonSIMIIntervencionesConsulta) As ListViewItem
                Dim lvwi As New ListViewItem
                If t IsNot Nothing Then
                    lvwi = New ListViewItem(t.CodigoIntervencion?.ToString())
                    ' The new item has exactly one subitem (Count - 1 = 0). That cell is colored
                    ' by status and its text is the intervention code. The later subitems give the
                    ' columns state, start, end and observations.
                    FechaEstadoSubIntervenciones(t.EstadoIntervencion, t.CodigoIntervencion, lvwi.SubItems(lvwi.SubItems.Count - 1))
                    'Estado
                    lvwi.SubItems.Add($"{t.EstadoIntervencion} - {t.DescripcionEstado}")
                    'Fecha Alta
                    lvwi.SubItems.Add(If(t.FechaInicioBloqueo IsNot Nothing, t.FechaInicioBloqueo.DateToString(FORMATO_FECHA), INDEFINIDO))
                    'Fecha Baja
                    lvwi.SubItems.Add(If(t.FechaFinBloqueo IsNot Nothing, t.FechaFinBloqueo.DateToString(FORMATO_FECHA), INDEFINIDO))
                    'Observaciones
                    lvwi.SubItems.Add(t.Observaciones?.ToString())
                    ' Without this, the item's own style would override the color and bold font
                    ' set on the first cell.
                    lvwi.UseItemStyleForSubItems = False
                    Return lvwi
                Else
                    Return Nothing
                End If
            End Function,
            lista.OrderBy(Function(p) p.CodigoIntervencion).ToList())
    End Sub
#End Region

    ''' <summary>
    ''' Stores the record first so that Load can read it, then shows the form modally with the base
    ''' Owner.
    ''' </summary>
    Public Overloads Function ShowDialog(simi As TableITLSIMIs) As Object
        Me.mSimi = simi
        Return MyBase.ShowDialog(MyBase.Owner)
    End Function
End Class
