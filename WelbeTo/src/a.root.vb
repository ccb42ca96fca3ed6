' A modal picker that queries customs declarations for a date range and an optional importer CUIT,
' lists them newest first, and returns the chosen ones in the public Declaration list. The caller
' opens it through the ShowDialog overload, which stores the office code, CUIT, confirmation text
' and checkbox mode in fields that the Load and click handlers read. The Consultar button fills
' the list view. A double-click, or the Seleccionar button, copies the selected or checked rows
' into Declaration and closes the form. Declaration stays empty when the user exits without
' choosing or answers No to the confirmation.
Imports System.Windows.Forms

Public Class ConsDeclarations

    Public Property Declaration As List(Of jsonDeclarationsResponse) = New List(Of jsonDeclarationsResponse)
    Private Property codAduana As String
    Private Property cuitDesp As String
    Private Property message As String
    Private Property checkboxs As Boolean
    Private ReadOnly lvColumnSorter As ListViewColumnSorter

    ''' <summary>
    ''' The parameters must be stored before MyBase.ShowDialog runs, because Load reads them. The
    ''' message's {0} receives the chosen declaration numbers, and a Nothing or empty message skips
    ''' the confirmation entirely.
    ''' </summary>
    Public Overloads Function ShowDialog(pBUR As String, pCuit As String,
                                        Optional pMessage As String = "Se ha seleccionado la declaración {0}. ¿Desea continuar?",
                                        Optional pCheckBoxes As Boolean = False) As Object

        codAduana = pBUR
        cuitDesp = pCuit
        message = pMessage
        checkboxs = pCheckBoxes
        Return MyBase.ShowDialog(Me.Owner)
    End Function


    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' The sorter is bound to lvDec only after InitializeComponent has created the control.
        lvColumnSorter = New ListViewColumnSorter(lvDec)
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    Private Sub PanelTitle_MouseDown(sender As Object, e As MouseEventArgs) Handles PanelTitle.MouseDown
        ' Dragging the title panel moves the form through WinAPI, and mouse capture is released
        ' before the move call.
        WinAPI.ReleaseCapture()
        WinAPI.MoveForm(Me.Handle)
    End Sub

    Private Sub ConsDeclarations_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            Activate()

            ' Checkbox mode is only ever switched on here and is never switched back off.
            If checkboxs Then
                lvDec.CheckBoxes = checkboxs
            End If

            Me.lblCuitDesp.Visible = True
            Me.lblCuitDesp.Text = cuitDesp
            ' Both pickers start at now, with From capped and To floored at now, so the initial
            ' range is the single current day. The ValueChanged handlers then shift these bounds.
            Me.dtpFDesde.Value = Now
            Me.dtpFDesde.MaxDate = Now
            Me.dtpFHasta.Value = Now
            Me.dtpFHasta.MinDate = Now

            AddHandler Me.dtpFDesde.ValueChanged, AddressOf dtpFDesde_ValueChanged
            AddHandler Me.dtpFHasta.ValueChanged, AddressOf dtpFHasta_ValueChanged

        Catch ex As Exception
            ' Any load failure is reported and the dialog closes.
            ShowMessageError(ex.Message)
            Me.Close()
        End Try

    End Sub

    Private Sub fillListView(lDec As List(Of jsonDeclarationsResponse))

        Dim lviDec As ListViewItem

        ' Rows are ordered by converting FechaOficializacion to DateTime, so a date text CType
        ' cannot parse raises an exception.
        For Each dec As jsonDeclarationsResponse In lDec.OrderByDescending(Function(a) CType(a.FechaOficializacion, DateTime))
            lviDec = New Windows.Forms.ListViewItem(dec.Declaracion)
            lviDec.SubItems.Add(dec.Importador)
            lviDec.SubItems.Add(dec.FechaOficializacion)
            lviDec.SubItems.Add(dec.Estado)
            lviDec.SubItems.Add(dec.Canal)
            lviDec.SubItems.Add(dec.TotalaPagar.FormatStringSRVToNumber(2))
            lviDec.SubItems.Add(dec.TotalaGarantizar.FormatStringSRVToNumber(2))
            ' A FechaAVC equal to avcMissing is shown blank.
            lviDec.SubItems.Add(If(ESTADODECL.avcMissing.Equals(dec.FechaAVC), "", dec.FechaAVC))
            lviDec.SubItems.Add(dec.IdentificadorAVC)
            lvDec.Items.Add(lviDec)
        Next

    End Sub

    ''' <summary>
    ''' This keeps From no later than To. For example, moving From to the 10th while To is the 5th
    ''' pushes To to the 10th. That change fires dtpFHasta_ValueChanged, which moves From's MaxDate
    ''' to the 10th.
    ''' </summary>
    Private Sub dtpFDesde_ValueChanged(sender As Object, e As EventArgs) Handles dtpFDesde.ValueChanged

        If dtpFHasta.Value < dtpFDesde.Value Then
            dtpFHasta.Value = dtpFDesde.Value
        End If
        dtpFHasta.MinDate = dtpFDesde.Value

    End Sub

    ''' <summary>
    ''' This mirrors the From handler: moving To before From pulls From back, and To then becomes
    ''' From's upper bound.
    ''' </summary>
    Private Sub dtpFHasta_ValueChanged(sender As Object, e As EventArgs) Handles dtpFHasta.ValueChanged

        If dtpFDesde.Value > dtpFHasta.Value Then
            dtpFDesde.Value = dtpFHasta.Value
        End If
        dtpFDesde.MaxDate = dtpFHasta.Value

    End Sub

    ''' <summary>
    ''' Only the first five columns are copied back, so the amounts and AVC fields are not returned
    ''' in Declaration.
    ''' </summary>
    Private Sub lvDec_DoubleClick(sender As Object, e As EventArgs) Handles lvDec.DoubleClick

        If lvDec.Items.Count > 0 Then
            Declaration.Clear()

            If checkboxs Then
                Dim LviDeclarations As List(Of ListViewItem) = lvDec.Items.Cast(Of ListViewItem).ToList().FindAll(Function(by) by.Checked)

                If LviDeclarations.Count = 0 Then
                    ' When nothing is checked, an error is shown and Declaration stays empty after
                    ' the earlier Clear.
                    ShowMessageError(My.Resources.Err034)
                    Return
                End If

                For Each Line As ListViewItem In LviDeclarations

                    Declaration.Add(New jsonDeclarationsResponse With
                            {
                            .Declaracion = Line.SubItems(0).Text,
                            .Importador = Line.SubItems(1).Text,
                            .FechaOficializacion = Line.SubItems(2).Text,
                            .Estado = Line.SubItems(3).Text,
                            .Canal = Line.SubItems(4).Text
                            })
                Next
            Else

                ' With no selection, the first row is selected, so single mode always returns
                ' exactly one declaration.
                If lvDec.SelectedItems.Count = 0 Then
                    lvDec.Items(0).Selected = True
                End If

                Declaration.Add(New jsonDeclarationsResponse With
                        {
                            .Declaracion = lvDec.SelectedItems(0).SubItems(0).Text,
                            .Importador = lvDec.SelectedItems(0).SubItems(1).Text,
                            .FechaOficializacion = lvDec.SelectedItems(0).SubItems(2).Text,
                            .Estado = lvDec.SelectedItems(0).SubItems(3).Text,
                            .Canal = lvDec.SelectedItems(0).SubItems(4).Text
                    })

            End If

            If Not String.IsNullOrEmpty(message) Then

                ' Several numbers are joined with the Label067 separator, so "123" and "456" fill
                ' {0} as "123", the separator, then "456". Answering No clears Declaration and
                ' keeps the dialog open.
                If ShowMessageQuestion(String.Format(message, String.Join(My.Resources.Label067, Declaration.Select(Function(db) db.Declaracion)))) = MsgBoxResult.No Then
                    Declaration.Clear()
                    Return
                End If

            End If

            Me.Close()
        End If

    End Sub

    Private Sub btnConsultar_Click(sender As Object, e As EventArgs) Handles btnConsultar.Click

        Try

            ' The importer CUIT is optional, but when it is filled in it must pass the validator.
            If String.IsNullOrEmpty(txtImpoCuit.Text) OrElse txtImpoCuit.ValidateTextbox(TextboxValidator1) Then

                If dtpFDesde.ValidateDatePicker(TextboxValidator1, My.Resources.Err032) Then

                    If dtpFHasta.ValidateDatePicker(TextboxValidator1, My.Resources.Err033) Then

                        lvDec.Items.Clear()
                        Declaration.Clear()
                        Me.Cursor = Cursors.WaitCursor

                        Dim srv As New AVCService()
                        ' Both dates are sent as dd/MM/yyyy strings, together with the CUIT and
                        ' office code given to ShowDialog.
                        Dim ListDec As List(Of jsonDeclarationsResponse) = srv.ConsultarDeclaraciones(dtpFDesde.Value.DateToString("dd/MM/yyyy"), dtpFHasta.Value.DateToString("dd/MM/yyyy"), cuitDesp, codAduana, txtImpoCuit.Text)
                        Me.Cursor = Cursors.Default

                        ' An empty result leaves the list and Declaration cleared.
                        If ListDec.Count = 0 Then
                            ShowMessageInfo(My.Resources.Err035)
                            Return
                        End If

                        fillListView(ListDec)
                    End If

                End If

            End If

        Catch bdEx As WelbeToException
            ' WelbeToException messages are shown as information, while any other exception is
            ' treated as critical. Both paths restore the cursor the query had set to wait.
            Me.Cursor = Cursors.Default
            Call Activate()
            ShowMessageInfo(bdEx.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Call Activate()
            ShowCriticalError(ex)
        End Try


    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnSeleccionar_Click(sender As Object, e As EventArgs) Handles btnSeleccionar.Click

        ' This reuses the double-click logic, which is why it passes a sender of Nothing.
        lvDec_DoubleClick(Nothing, EventArgs.Empty)

    End Sub

End Class
