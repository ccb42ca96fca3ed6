' Holds the state of a value form: identifiers passed in at construction, adjustment totals, and
' the lists of invoices, concepts and responses it works on. The constructor attaches a column
' sorter to each of three list views and opens a Database that is also stored in db. Unchecking
' the "no sale contract" option recomputes the totals from lstConceptos. Checking the "yes" option
' redraws lvConcepto.
Imports DraftReader
Imports WelbeTo.Logging

Partial Public Class ValueSheet
    Inherits System.Windows.Forms.Form

    Private ReadOnly lvSorters As New List(Of ListViewColumnSorter)

    Private Property cuit As String
    Private Property aduana As String

    Private Property TotalAjusteIncluir As Decimal
    Private Property TotalAjusteDeducir As Decimal
    Private Property Total13a As Decimal
    Private Property Total19a As Decimal
    Private Property Total19c As Decimal

    Private Property Vendedor As String
    Private Property CondicionVTA As String

    Private Property lstFacturas As New List(Of TableFDVFacturas)
    Private Property lstConceptos As New List(Of TableFDVConceptos)

    Private Property lstFDVResponse As New List(Of jsonFDVConsultar)
    Private Property CurrentFDV As Integer = 0

    Private dbc As Database

    Private Property lvItemsSaved As New List(Of ListViewItem)

    Public Sub New(pCuit As String, pAduana As String)

        InitializeComponent()

        ' Each sorter is kept in lvSorters, so all three stay referenced for the life of the form.
        lvSorters.Add(New ListViewColumnSorter(lvConcepto))
        lvSorters.Add(New ListViewColumnSorter(lvFacturas))
        lvSorters.Add(New ListViewColumnSorter(lvHDV))

        cuit = pCuit
        aduana = pAduana

        dbc = New Database(AppGlobals.ConectionString, LogUtils.Logger(GetType(ValueSheet)))
        db = dbc

    End Sub

    Private Sub CalcularImportesTotales() Handles rbContratoVtaNo.CheckedChanged

        Dim listaIncluir = New String() {A40.kag, A40.kah, A40.kai, A40.kaj, A40.kak, A40.kal, A40.kam, A40.kan, A40.hjz, A40.hkb, A40.kao, A40.kap}
        Dim listaDeducir = New String() {A40.hkh, A40.hkj, A40.hkl, A40.hkn, A40.hkp, A40.kaq}

        ' Totals and labels are reset before summing, so repeated CheckedChanged events recompute
        ' rather than accumulate.
        TotalAjusteDeducir = 0
        TotalAjusteIncluir = 0

        lblTotalAjuDed.Text = 0
        lblTotalAjuInc.Text = 0

        Total13a = 0
        Total19a = 0
        Total19c = 0

        ' The checks are independent Ifs, so a concept whose code appears in several lists adds
        ' its Importe to each matching total. Only the two adjustment totals are shown in labels.
        For Each s As TableFDVConceptos In lstConceptos
            If listaDeducir.Contains(s?.Concepto) Then TotalAjusteDeducir += s?.Importe
            If listaIncluir.Contains(s?.Concepto) Then TotalAjusteIncluir += s?.Importe
            If A40.kar.Equals(s?.Concepto) Then Total13a += s?.Importe
            If A40.kas.Equals(s?.Concepto) Then Total19a += s?.Importe
            If A40.kat.Equals(s?.Concepto) Then Total19c += s?.Importe
        Next

        lblTotalAjuDed.Text = TotalAjusteDeducir
        lblTotalAjuInc.Text = TotalAjusteIncluir

    End Sub

#Region " FDV Funtions "

    Private Sub rbContratoVtaSi_PresentarLvConceptos() Handles rbContratoVtaSi.CheckedChanged
        ' No list is passed here, so PresentarLvConceptos only clears lvConcepto.
        PresentarLvConceptos()
    End Sub

    Private Sub PresentarLvConceptos(Optional pMyConcept As List(Of TableFDVConceptos) = Nothing)

        lvConcepto.Items.Clear()

        If Not pMyConcept Is Nothing Then

            ' Rows are sorted by Concepto. Only amounts above zero are shown, so a concept with
            ' Importe 0 or -5 is skipped. Codes kap and kaq are also left out, even though they
            ' count toward the inclusion and deduction totals.
            For Each s As TableFDVConceptos In pMyConcept.OrderBy(Function(a) a.Concepto)
                If s?.Importe > 0 Then
                    If Not A40.kap.Equals(s?.Concepto) Then
                        If Not A40.kaq.Equals(s?.Concepto) Then
                            Dim newItem As New ListViewItem(s?.Concepto.ToString)
                            newItem.SubItems.Add(s?.Moneda.ToString)
                            newItem.SubItems.Add(s?.Importe.ToString.FormatStringSRVToNumber(2))
                            lvConcepto.Items.Add(newItem)
                        End If
                    End If
                End If
            Next

        End If

    End Sub

#End Region

End Class
