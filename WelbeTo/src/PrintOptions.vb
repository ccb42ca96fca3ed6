' A modal dialog that gathers the page range, partial range, printer, reference and output name
' for one report, then fills a PrinterProperties object for the caller. ShowDialog stores the
' caller's values in private properties. The Load handler uses them to fill the text boxes and
' combos. The Print and PDF buttons run the same validation chain, then SetEntryForPrint copies
' the inputs into PrintProperties and the dialog closes with OK. PrintProperties is created in
' Load, so it is Nothing until the form has loaded and holds user choices only after an OK result.
Imports KitWindowManager.Models
Imports System.Text.RegularExpressions

Public Class PrintOptions
    Private Property HojaDesdeRecibida As Integer
    Private Property HojaHastaRecibida As Integer
    Private Property HojasCaratulaRecibida As Integer
    Private Property OperacionRecibida As String
    Private Property CUITImpoRecibido As String
    Private Property DefaultPrinter As String
    Private Property IDDTRecibida As String
    Public Property PrintProperties As PrinterProperties

    ''' <summary>
    ''' The received values must be stored before MyBase.ShowDialog runs, because the Load handler
    ''' reads them. The result comes back untyped (Object), wrapping the DialogResult.
    ''' </summary>
    Public Function ShowDialog(iddt As String, operacion As String, hojaDesde As Integer, hojaHasta As Integer, hojasCaratula As Integer, cuitImpo As String)

        Me.OperacionRecibida = operacion
        Me.HojaDesdeRecibida = hojaDesde
        Me.HojaHastaRecibida = hojaHasta
        Me.HojasCaratulaRecibida = hojasCaratula
        Me.CUITImpoRecibido = cuitImpo
        Me.IDDTRecibida = iddt

        Return MyBase.ShowDialog(Me.Owner)

    End Function

#Region "My Form Functions"

    ''' <summary>
    ''' Releases mouse capture and passes the window handle to MoveForm, so pressing on the title
    ''' panel lets the user drag the form.
    ''' </summary>
    Private Sub PanelTitle_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PanelTitle.MouseDown
        ReleaseCapture()
        MoveForm(Me.Handle)
    End Sub


    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: partials, page range, name, then printer. The first failure
    ''' shows its own message and leaves the dialog open. A WelbeToException is shown as information
    ''' and any other exception as an error.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            If Not ValidateForm() Then
                Exit Sub
            End If

            If Not ValidateInputRangePages() Then
                Exit Sub
            End If

            If Not ValidateHasName() Then
                Exit Sub
            End If

            If cboPrinter.SelectedIndex = -1 Then
                ShowMessageError(LANG_WELBETO_ERROR_NO_PRINTER_SELECTED)
                Exit Sub
            End If

            SetEntryForPrint(True)

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()


        Catch ex As WelbeToException
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            ShowMessageError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same chain as printing, but no printer is required, and HasPrint is set to False.
    ''' </summary>
    Private Sub btnPDF_Click(sender As Object, e As EventArgs) Handles btnPDF.Click
        Try
            If Not ValidateForm() Then
                Exit Sub
            End If

            If Not ValidateInputRangePages() Then
                Exit Sub
            End If

            If Not ValidateHasName() Then
                Exit Sub
            End If

            SetEntryForPrint(False)

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()


        Catch ex As WelbeToException
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            ShowMessageError(ex.Message)
        End Try
    End Sub

    Private Sub PrintOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Offsets from the screen centre, e.g. a 1920x1080 screen with a 400x300 form gives x
            ' = 960 + 200 - 30 = 1130 and y = 540 - 300 + 50 = 290. The Double results are
            ' converted to integers by the Point constructor.
            Dim x = (Screen.PrimaryScreen.Bounds.Right / 2) + (Me.Width / 2) - 30
            Dim y = (Screen.PrimaryScreen.Bounds.Bottom / 2) - Me.Height + 50
            Me.Location = New Point(x, y)

            ' A fresh PrinterProperties on every load, so values from an earlier use of the form
            ' do not carry over.
            Me.PrintProperties = New PrinterProperties()
            Me.lblOperacion.Text = getNombreDReporte(OperacionRecibida)

            txtDesde.Text = HojaDesdeRecibida
            txtHasta.Text = HojaHastaRecibida
            txtName.Text = IDDTRecibida
            ' Each partial combo gets its own list of 1 to 5, with the first entry (1) selected.
            FillComboPartial(cboParcialInicial, FillListPartialNumber(), 0)
            FillComboPartial(cboParcialHasta, FillListPartialNumber(), 0)
            Dim lstPrinters = GetListPrinters()
            Me.DefaultPrinter = GetDefaultPrinter()
            ' Selects the default printer's position in the list. If the list is Nothing or lacks
            ' the default, the index is -1, leaving no printer selected, which btnPrint_Click then
            ' rejects.
            FillComboPartial(cboPrinter, ConvertPrinters(lstPrinters), If(lstPrinters Is Nothing, -1, lstPrinters.IndexOf(Me.DefaultPrinter)))

            ' Keeps the dialog open after loading. On any load error it closes with Abort instead.
            Me.DialogResult = Windows.Forms.DialogResult.None
            Me.Activate()

        Catch ex As Exception
            ShowMessageError(ex.Message)
            Me.DialogResult = Windows.Forms.DialogResult.Abort
            Me.Close()
        End Try
    End Sub
#End Region

#Region "Form Functions"
    ''' <summary>
    ''' "All" restores the editable, full received range.
    ''' </summary>
    Private Sub rbTodas_CheckedChanged(sender As Object, e As EventArgs) Handles rbTodas.CheckedChanged
        If rbTodas.Checked Then
            txtDesde.ReadOnly = False
            txtHasta.ReadOnly = False
            txtDesde.Text = HojaDesdeRecibida
            txtHasta.Text = HojaHastaRecibida
        End If
    End Sub

    ''' <summary>
    ''' Fixes the range to page 1 only. These values still pass through ValidateInputRangePages
    ''' against the received bounds.
    ''' </summary>
    Private Sub rbPrimera_CheckedChanged(sender As Object, e As EventArgs) Handles rbPrimera.CheckedChanged
        If rbPrimera.Checked Then
            txtDesde.ReadOnly = True
            txtHasta.ReadOnly = True
            txtDesde.Text = 1
            txtHasta.Text = 1
        End If
    End Sub

    ''' <summary>
    ''' Fixes the range to pages 1 through the received cover page count.
    ''' </summary>
    Private Sub rbItems_CheckedChanged(sender As Object, e As EventArgs) Handles rbItems.CheckedChanged
        If rbItems.Checked Then
            txtDesde.ReadOnly = True
            txtHasta.ReadOnly = True
            txtDesde.Text = 1
            txtHasta.Text = Me.HojasCaratulaRecibida
        End If
    End Sub

    ''' <summary>
    ''' Re-enters itself on the UI thread when called from another thread. Key and Value match the
    ''' KeyValuePair items built below. An empty list clears the data source. selected must be -1 or
    ''' a valid index, or ComboBox throws.
    ''' </summary>
    Private Sub FillComboPartial(cbo As ComboBox, lst As List(Of Object), Optional selected As Integer = -1)
        If Me.InvokeRequired Then
            Me.Invoke(New DelegateEvent(Sub() FillComboPartial(cbo, lst, selected)))
            Exit Sub
        End If

        cbo.BeginUpdate()
        cbo.DisplayMember = "Key"
        cbo.ValueMember = "Value"
        cbo.Enabled = True
        cbo.DataSource = If(lst.Count > 0, lst, Nothing)
        cbo.SelectedIndex = selected
        cbo.EndUpdate()
    End Sub

    ''' <summary>
    ''' A Nothing list yields an empty result. Each printer name serves as both display text and
    ''' value.
    ''' </summary>
    Private Function ConvertPrinters(lst As List(Of String))
        Dim lstResult As New List(Of Object)

        For Each item In If(lst, New List(Of String))
            lstResult.Add(New KeyValuePair(Of String, String)(item, item))
        Next

        Return lstResult
    End Function

    ''' <summary>
    ''' Partial numbers 1 to 5, each shown and valued as itself.
    ''' </summary>
    Private Function FillListPartialNumber() As Object
        Dim lstResult As New List(Of Object)

        For i = 1 To 5
            lstResult.Add(New KeyValuePair(Of Integer, Integer)(i, i))
        Next

        Return lstResult
    End Function

    ''' <summary>
    ''' Any change to the first reference clears the second one. The second stays read-only while
    ''' the first is empty.
    ''' </summary>
    Private Sub txtReferencia1_Validated(sender As Object, e As EventArgs) Handles txtReferencia1.Validated
        Me.txtReferencia2.Clear()
        Me.txtReferencia2.ReadOnly = String.IsNullOrEmpty(Me.txtReferencia1.Text)
    End Sub

    ''' <summary>
    ''' The name must be non-empty and match the LANG_REGEX_STRING_NAME pattern.
    ''' </summary>
    Private Function ValidateHasName() As Boolean
        If String.IsNullOrEmpty(txtName.Text) Then
            ShowMessageError(LANG_WELBETO_ERROR_NAME_EMPTY)
            Return False
        Else
            If Not Regex.IsMatch(txtName.Text, LANG_REGEX_STRING_NAME) Then
                ShowMessageError(String.Format(LANG_WELBETO_ERROR_NAME_NOT_VALID, txtName.Text))
                Return False
            End If
        End If

        Return True
    End Function

    Private Function ValidateForm() As Boolean
        If cboParcialInicial.SelectedIndex = -1 Then
            ShowMessageError(LANG_WELBETO_ERROR_INITIAL_PARTIAL_EMPTY)
            Return False
        ElseIf cboParcialHasta.SelectedIndex = -1 Then
            ShowMessageError(LANG_WELBETO_ERROR_FINAL_PARTIAL_EMPTY)
            Return False
        ElseIf cboParcialInicial.SelectedValue > cboParcialHasta.SelectedValue Then
            ShowMessageError(String.Format(LANG_WELBETO_ERROR_PARTIAL_INITIALXFINAL_EMPTY, cboParcialInicial.SelectedValue, cboParcialHasta.SelectedValue))
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Checks, in order: both fields filled, both integers, from not below the received start, to
    ''' not above the received end, and from not above to. For example, with a received range of
    ''' 1..10, "3" to "12" fails on the upper bound.
    ''' </summary>
    Private Function ValidateInputRangePages() As Boolean
        If String.IsNullOrEmpty(txtDesde.Text) Then
            ShowMessageError(LANG_WELBETO_ERROR_PAGE_FROM_EMPTY)
            Return False
        ElseIf String.IsNullOrEmpty(txtHasta.Text) Then
            ShowMessageError(LANG_WELBETO_ERROR_PAGE_TO_EMPTY)
            Return False
        End If

        Dim intDesde As Integer
        If Not Integer.TryParse(txtDesde.Text, intDesde) Then
            ShowMessageError(String.Format(LANG_WELBETO_ERROR_PAGE_FROM_INVALID_NUMBER, txtDesde.Text))
            Return False
        End If

        Dim intHasta As Integer
        If Not Integer.TryParse(txtHasta.Text, intHasta) Then
            ShowMessageError(String.Format(LANG_WELBETO_ERROR_PAGE_TO_INVALID_NUMBER, txtHasta.Text))
            Return False
        ElseIf intDesde < Me.HojaDesdeRecibida Then
            ShowMessageError(String.Format(LANG_WELBETO_ERROR_PAGE_FROM_INVALID_RANGE, intDesde, Me.HojaDesdeRecibida))
            Return False
        ElseIf intHasta > Me.HojaHastaRecibida Then
            ShowMessageError(String.Format(LANG_WELBETO_ERROR_PAGE_TO_INVALID_RANGE, intHasta, Me.HojaHastaRecibida))
            Return False
        ElseIf intDesde > intHasta Then
            ShowMessageError(String.Format(LANG_WELBETO_ERROR_PAGE_INVALID_INITIALXFINAL, intDesde, intHasta))
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' The page texts are converted implicitly when assigned, which ValidateInputRangePages has
    ''' already made safe. Reference is the first text alone when the second is empty, otherwise
    ''' both texts combined through LANG_WELBETO_REFERENCE_FORMAT.
    ''' </summary>
    Private Sub SetEntryForPrint(printOption As Boolean)
        PrintProperties.CoverPages = Me.HojasCaratulaRecibida
        PrintProperties.DesdePages = txtDesde.Text
        PrintProperties.HastaPages = txtHasta.Text
        PrintProperties.PartialDesde = cboParcialInicial.SelectedValue
        PrintProperties.PartialHasta = cboParcialHasta.SelectedValue
        PrintProperties.HasPrint = printOption
        PrintProperties.CuitImpo = Me.CUITImpoRecibido
        PrintProperties.Iddt = Me.IDDTRecibida
        PrintProperties.Tipo = Me.OperacionRecibida
        PrintProperties.Reference = If(String.IsNullOrEmpty(txtReferencia2.Text), txtReferencia1.Text, String.Format(LANG_WELBETO_REFERENCE_FORMAT, txtReferencia1.Text, txtReferencia2.Text))
        PrintProperties.DefaultPrinter = Me.DefaultPrinter
        PrintProperties.PrinterToPrint = cboPrinter.SelectedValue
        PrintProperties.PDFName = txtName.Text
    End Sub

    ''' <summary>
    ''' On each timer tick, if the active window title is not "PrintOptions", the form re-activates
    ''' itself on its own thread. Errors are ignored, so a failed check just waits for the next
    ''' tick.
    ''' </summary>
    Private Sub CheckIfMouseOver(sender As Object, e As EventArgs) Handles TimerBringToFront.Tick
        Try
            If GetActiveWindowTitle() <> "PrintOptions" Then
                Invoke(New DelegateEvent(Sub()
                                             Activate()
                                         End Sub))
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region
End Class
