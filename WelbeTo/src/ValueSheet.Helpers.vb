Imports DraftReader

' The members that ValueSheet's parts call under names no part writes: each is joined to the part
' that does the work under another name, or written from its callers.
Partial Public Class ValueSheet

    ' Sheet data of the shown sheet under the names RetrieveValueSheetData sends.
    Private ReadOnly Property EP As String
        Get
            Return CUITDesp
        End Get
    End Property

    Private ReadOnly Property EQ As String
        Get
            Return CUITImpo
        End Get
    End Property

    Private ReadOnly Property ER As Date
        Get
            Return Fechaoficializacion
        End Get
    End Property

    ' The list of the broker's sheets is lvHDV; its icons are the form's own list.
    Private ReadOnly Property lvConsultaHV As ListView
        Get
            Return lvHDV
        End Get
    End Property

    Private ReadOnly Property SmallImageList As New ImageList

    Private Sub ValueSheet_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The customs office the opener passes is the only one offered.
        SetComboBoxData(cboAduana, New List(Of Object) From {New b.g(Of String, String)(aduana, aduana)}, 0)
        LimpiaFDV()
    End Sub

    Private Sub txtVendedor_Validated(sender As Object, e As EventArgs) Handles txtVendedor.Validated
        ValidateVendedor()
    End Sub

    Private Sub txtFilter_TextChanged(sender As Object, e As EventArgs) Handles txtFilter.TextChanged
        ' Shows only the saved rows whose text holds the filter.
        If lvItemsSaved.Count = 0 Then lvItemsSaved.AddRange(lvHDV.Items.Cast(Of ListViewItem))
        lvHDV.Items.Clear()
        lvHDV.Items.AddRange(lvItemsSaved.FindAll(Function(i) i.Text.IndexOf(txtFilter.Text, StringComparison.OrdinalIgnoreCase) >= 0).ToArray)
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        ' The sheets' list, as the program's other lists are exported.
        lvHDV.ExportToCsv("HojasDeValor.csv", Nothing)
    End Sub

    Private Sub BtnConsultar_Click(sender As Object, e As EventArgs)
        lvItemsSaved.Clear()
        GridHV(New ValueSheetService().ConsultarTodasLasHojaValor(cuit))
    End Sub

    Private Sub RefreshSend(sender As Object, e As EventArgs)
        BtnConsultar_Click(sender, e)
    End Sub

    Private Sub CheckBoxes_CheckStateChanged(sender As Object, e As EventArgs)
        txtIDDT_Validated(sender, e)
    End Sub

    Private Function ValidarFormulario() As Boolean
        Return ValidateMandatoryElements() And ValidateVendedor()
    End Function

    Private Function Form2Json(estado As String) As jsonFDVConsultar
        Return RetrieveValueSheetData(estado)
    End Function

    Private Sub FDV2Form()
        LimpiaFDV()
    End Sub

    Private Sub LoadFromCurrentFDV(iter As String, loadGrid As Boolean)
        ConsultarHojaValor(iter, loadGrid)
    End Sub

    Private Function GetBienesValidator() As Boolean
        Return ValidateVendedor()
    End Function

    Private Function GetConceptosValidator() As Boolean
        Return ValidateErrors()
    End Function

    Private Function GetFacturasValidator() As Boolean
        Return IsValidateFacturaAndConcepto()
    End Function

    Private Sub ClearApplication()
        LimpiaFDV()
    End Sub

    Private Function ValueSheetConceptos() As List(Of TableFDVConceptos)
        Return LstConcepoAGuardar()
    End Function

    Private Function ValueSheetFacturas() As List(Of TableFDVFacturas)
        Return LstFacturaAGuardar()
    End Function

    Private Sub FillCombo(cbo As ComboBox, l As List(Of Object), index As Integer)
        SetComboBoxData(cbo, l, index)
    End Sub

    Private Function ListaCondicionVenta(incs As List(Of INC)) As Object
        Return PopulateIncumplimientoComboBox(incs)
    End Function

    Private Function ListaTipoAjuste() As Object
        Return PopulateComboBoxNiveles()
    End Function

    Private Function ConcatenaFactura(facturas As List(Of TableFDVFacturas)) As Object
        Return PopulateFacturasComboBox(facturas)
    End Function

    Private Sub ConcatenaNivel()
        CalcularImportesTotales()
    End Sub

    Private Sub GridConceptos(conceptos As List(Of TableFDVConceptos))
        PresentarLvConceptos(conceptos)
    End Sub

    Private Sub GridFacturas(facturas As List(Of TableFDVFacturas))
        PopulateFacturas(facturas)
    End Sub

    ' The list's column 3 holds the sheet's state.
    Private Shared Function Estado3(item As ListViewItem) As String
        Return If(item.SubItems.Count > 3, item.SubItems(3).Text, String.Empty)
    End Function

    Private Function lvHDV_EsEnviadaOficializacion(item As ListViewItem) As Boolean
        Return Estado3(item) = My.Resources.FDV_Enviado OrElse Estado3(item) = My.Resources.FDV_Confirmado
    End Function

    Private Function lvHDV_AfipTipoEstadoIsNullOrError(item As ListViewItem) As Boolean
        Return Not lvHDV_EsEnviadaOficializacion(item)
    End Function

    Private Function lvHDV_AfipTipoEstadoIsNull(item As ListViewItem) As Boolean
        Return String.IsNullOrEmpty(Estado3(item))
    End Function

    Private Function lvHDV_EsOficializable(item As ListViewItem) As Boolean
        Return Estado3(item) = My.Resources.FDV_Enviado
    End Function

    Private Function FindHDV(item As ListViewItem) As Boolean
        Return Not lvHDV_EsEnviadaOficializacion(item)
    End Function

    ' The concept rows of the on-screen list (column 0 the code) and of the sheets, by the
    ' condition-of-sale group they total into.
    Private Function Find13aC(i As ListViewItem) As Boolean
        Return i.SubItems(0).Text = A40.kar
    End Function

    Private Function Find13eC(i As ListViewItem) As Boolean
        Return i.SubItems(0).Text = A40.kap
    End Function

    Private Function Find19bC(i As ListViewItem) As Boolean
        Return i.SubItems(0).Text = A40.kaq
    End Function

    Private Function Find19dC(i As ListViewItem) As Boolean
        Return i.SubItems(0).Text = A40.kas
    End Function

    Private Function Find19cC(i As ListViewItem) As Boolean
        Return i.SubItems(0).Text = A40.kat
    End Function

    Private Function Find19bCd(i As ListViewItem) As Boolean
        Return i.SubItems(0).Text = ResourcesConst.COD_COND_VTA_19d
    End Function

    Private Function Find13aIntelisis(c As TableFDVConceptos) As Boolean
        Return c.Concepto = A40.kar
    End Function

    Private Function Find13eIntelisis(c As TableFDVConceptos) As Boolean
        Return c.Concepto = A40.kap
    End Function

    Private Function Find19bIntelisis(c As TableFDVConceptos) As Boolean
        Return c.Concepto = A40.kaq
    End Function

    Private Function Find19dIntelisis(c As TableFDVConceptos) As Boolean
        Return c.Concepto = A40.kas
    End Function

    Private Function Find19cIntelisis(c As TableFDVConceptos) As Boolean
        Return c.Concepto = A40.kat
    End Function

    Private Function Find19bdIntelisis(c As TableFDVConceptos) As Boolean
        Return c.Concepto = ResourcesConst.COD_COND_VTA_19d
    End Function

End Class

''' <summary>
''' The lists a new adjustment is checked against (ValueSheet.Buttons): which concepts of the sheet give
''' its currency.
''' </summary>
Friend Class Estado
    Public ListaDescInc As String()
    Public ListaConceptoIncluyeDtoIncluido As String()
    Public ConceptoAdd As String

    Public Function lstConceptos_EsUnConceptoGenerico(c As TableFDVConceptos) As Boolean
        Return c.Concepto = ConceptoAdd
    End Function

    Public Function lstConceptos_EsUnConceptoFlete(c As TableFDVConceptos) As Boolean
        Return ListaConceptoIncluyeDtoIncluido.Contains(c.Concepto)
    End Function

    Public Function lstConceptos_EsUnConceptoPrincipal(c As TableFDVConceptos) As Boolean
        Return ListaDescInc.Contains(c.Concepto)
    End Function
End Class
