' Dialog that takes tab-separated lines pasted into txtBox and applies them to a list of
' jsonFDVConsultar sheets, in one of three modes: seller data, invoices or concepts. ShowDialog
' stores the caller's lists and mode in fields before the form loads, and Load then sets result
' from currentlstResp.DeepClone(). The parsers write only to result and use currentlstResp only to
' check input against. btnAplicar_Click dispatches on selectedOption to OnVendedorChange,
' OnFacturaChange or OnConceptoChange. Each one clears its part of result and then checks the
' lines in order, stopping at the first bad line with a WelbeToException that carries that line's
' number. A batch in which every line is accepted sets DialogResult to OK and closes the form.
Imports System.Text.RegularExpressions
Imports DraftReader
Imports WelbeTo.Logging

Public Class ShowInputFastFDV

#Region "Campos"
    Private inputTitleText As String
    Private inputHelpText As String
    ''' <summary>
    ''' Invoices supplied by the caller for FACTURAS mode; OnFacturaChange adds them to the invoices
    ''' already on the sheets, so this must not be Nothing in that mode.
    ''' </summary>
    Private lstFacTo As List(Of TableFDVFacturas)
    ''' <summary>
    ''' Concepts supplied by the caller; GetAllValidConcepto and the currency lookup in
    ''' OnConceptoChange both read it, so it must be set in CONCEPTOS mode.
    ''' </summary>
    Private lstConTo As List(Of TableFDVConceptos)

    ''' <summary>
    ''' Edited sheets the caller reads back after DialogResult.OK; it is set on Load and rebuilt by
    ''' each Apply, so after a failed batch it holds whatever was applied before the bad line.
    ''' </summary>
    Public result As New List(Of jsonFDVConsultar)
    ''' <summary>
    ''' Sheets as passed in; only read, to check that a sheet number exists and to collect the
    ''' invoice numbers already known.
    ''' </summary>
    Private currentlstResp As List(Of jsonFDVConsultar)

    ''' <summary>
    ''' Sale condition passed by the caller; OnVendedorChange compares it with RStr.VacioCondVenta
    ''' and with the fifth column of each seller line.
    ''' </summary>
    Private condicionDeVenta As String
    Dim selectedOption As Changes
    Private Database As Database

#End Region

#Region "Funciones constructuras"
    Public Sub New()
        InitializeComponent()
        ' The database is used only by OnVendedorChange, to load the valid INC codes.
        Database = New Database(AppGlobals.ConectionString, LogUtils.Logger(GetType(ShowInputFastFDV)))
    End Sub
#End Region

#Region "Metodos públicos"
    Public Overloads Function ShowDialog(pselectedOption As Changes, pTitle As String, _
                                         phelpText As String, pFDVResponde As List(Of jsonFDVConsultar), _
                                         Optional plstFacturas As List(Of TableFDVFacturas) = Nothing, _
                                         Optional plstConceptos As List(Of TableFDVConceptos) = Nothing, _
                                         Optional pcondicionVTA As String = Nothing) As Object
        ' Every parameter is stored before MyBase.ShowDialog, because the Load handler runs inside
        ' that call and reads inputTitleText and currentlstResp.
        currentlstResp = pFDVResponde
        inputTitleText = pTitle
        lstFacTo = plstFacturas
        inputHelpText = phelpText
        selectedOption = pselectedOption
        lstConTo = plstConceptos
        condicionDeVenta = pcondicionVTA
        ' Passes the form's own Owner property; the returned value is OK only when
        ' btnAplicar_Click accepted every line.
        Return MyBase.ShowDialog(Owner)
    End Function
#End Region

#Region "Métodos de la clase"

    Private Sub PanelTitle_MouseDown(sender As Object, e As MouseEventArgs) Handles PanelTitle.MouseDown
        ' Mouse capture is released before MoveForm is called with the form's handle, so the title
        ' panel no longer holds the mouse when MoveForm runs.
        ReleaseCapture()
        MoveForm(Handle)
    End Sub

    Private Sub ShowInputFastFDV_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            lblFormTitle.Text = inputTitleText

            ' The parsers edit result, while currentlstResp stays the reference they validate
            ' sheet numbers and invoices against.
            Me.result = currentlstResp.DeepClone()
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Selects which parser btnAplicar_Click runs and so how many tab-separated columns each line
    ''' needs: five for VENDEDOR, four for FACTURAS, three for CONCEPTOS.
    ''' </summary>
    Public Enum Changes
        VENDEDOR
        FACTURAS
        CONCEPTOS
    End Enum

    ''' <summary>
    ''' Only the Values are used: OnVendedorChange matches the fourth column against them ignoring
    ''' case and stores the matching text, and the integer keys are never read.
    ''' </summary>
    Private Function GetCondVentaDic() As Dictionary(Of Integer, String)
        Return New Dictionary(Of Integer, String) From { _
            {0, "CONTADO"}, _
            {1, "CONTRA ENTREGA"}, _
            {2, "CUENTA CORRIENTE"} _
        }
    End Function

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only WelbeToException carries the line-numbered validation message and is shown as info.
    ''' Any other exception, such as one from Integer.Parse or CDate, is shown as a critical error.
    ''' Either way the dialog stays open.
    ''' </summary>
    Private Sub btnAplicar_Click(sender As Object, e As EventArgs) Handles btnAplicar.Click
        Try
            ' An empty text box is ignored: no parser runs, no message is shown and the dialog
            ' stays open.
            If Not String.IsNullOrEmpty(txtBox.Text) Then
                Select Case selectedOption
                    Case Changes.CONCEPTOS
                        Me.OnConceptoChange()
                    Case Changes.VENDEDOR
                        Me.OnVendedorChange()
                    Case Changes.FACTURAS
                        OnFacturaChange()
                    Case Else
                        Throw New ApplicationException(RStr.msgWrongOption)
                End Select
                ' Reached only when the chosen parser finished without throwing, so OK means every
                ' non-empty line passed.
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch expWelbeTo As WelbeToException
            ScreenUtils.ShowMessageInfo(expWelbeTo.Message)
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the concept codes a CONCEPTOS line may use. Only lstConTo entries with Importe above
    ''' zero count: if one of them is in the neto group, the neto codes added below become valid,
    ''' and likewise for the impuesto group. The last three codes are always added, so with no
    ''' positive concepts only those three pass.
    ''' </summary>
    Private Function GetAllValidConcepto() As List(Of String)
        Dim lstConc As New List(Of String)
        Dim lstConNeto As String() = {RStr.msgCon112, RStr.msgCon113, RStr.msgCon114, RStr.msgCon115, RStr.msgCon116, _
RStr.msgCon117, RStr.msgCon118, RStr.msgCon119, RStr.msgCon102, RStr.msgCon104, RStr.msgCon120, RStr.msgCon121}
        Dim lstConImpuesto As String() = {RStr.msgCon128, RStr.msgCon130, RStr.msgCon132, RStr.msgCon134, RStr.msgCon136, RStr.msgCon138}
        Dim indNeto As Integer = 0
        Dim indImpuesto As Integer = 0
        Dim lstNetoDBG As List(Of TableFDVConceptos) = lstConTo.FindAll(Function(e) e.Importe > 0)
        If lstNetoDBG.Exists(Function(e) lstConNeto.Any(Function(f) f = e.Concepto) AndAlso e.Importe > 0) Then
            lstConc.Add(RStr.msgCon112)
            lstConc.Add(RStr.msgCon113)
            lstConc.Add(RStr.msgCon114)
            lstConc.Add(RStr.msgCon115)
            lstConc.Add(RStr.msgCon116)
            lstConc.Add(RStr.msgCon117)
            lstConc.Add(RStr.msgCon118)
            lstConc.Add(RStr.msgCon119)
            lstConc.Add(RStr.msgCon102)
            lstConc.Add(RStr.msgCon104)
            lstConc.Add(RStr.msgCon120)
        End If
        If lstNetoDBG.Exists(Function(e) lstConImpuesto.Any(Function(f) f = e.Concepto) AndAlso e.Importe > 0) Then
            lstConc.Add(RStr.msgCon128)
            lstConc.Add(RStr.msgCon130)
            lstConc.Add(RStr.msgCon132)
            lstConc.Add(RStr.msgCon134)
            lstConc.Add(RStr.msgCon136)
        End If

        lstConc.Add(RStr.msgCon141)
        lstConc.Add(RStr.msgCon155)
        lstConc.Add(RStr.msgCon156)
        Return lstConc
    End Function

    ''' <summary>
    ''' Parses lines of the form sheet, concept, amount. Concepts on every sheet of result are
    ''' cleared first, so the pasted text replaces them all, and a sheet with no line ends with an
    ''' empty list.
    ''' </summary>
    Private Sub OnConceptoChange()
        result.ForEach(Sub(e)
                           If e.conceptos IsNot Nothing Then
                               e.conceptos.Clear()
                           End If
                       End Sub)
        Dim lstConc As List(Of String) = GetAllValidConcepto()
        ' linNum also advances on blank lines, so the number in an error message matches the
        ' line's position in txtBox.
        Dim linNum As Integer = 1
        For Each ln As String In txtBox.Lines
            If Not String.IsNullOrEmpty(ln) Then
                Dim spstring As String() = ln.Split(CChar(vbTab))
                If spstring.Length = 3 Then
                    If spstring(0).IsNumeric Then
                        If CDbl(spstring(0)) > 0 Then
                            ' Sheet numbers are typed starting at 1 while HojaNumero starts at 0,
                            ' so an entry of 3 selects HojaNumero 2. A value such as 2.5 passes
                            ' IsNumeric and CDbl but makes Integer.Parse throw, which is shown as
                            ' a critical error.
                            Dim hoja As Integer = Integer.Parse(spstring(0)) - 1
                            If currentlstResp.Exists(Function(e) e.HojaNumero = hoja) Then
                                If lstConc.Exists(Function(e) e = spstring(1)) Then
                                    If spstring(2).IsNumeric Then
                                        If Regex.IsMatch(spstring(2), RStr.decimalRegex) Then
                                            ' The duplicate check works per sheet: the same
                                            ' concept may appear on different sheets, but a second
                                            ' line with it for the same sheet is rejected.
                                            If result.Exists(Function(e) e.HojaNumero = hoja AndAlso e.conceptos IsNot Nothing AndAlso e.conceptos.Any(Function(f) f.Concepto = spstring(1))) Then
                                                Throw New WelbeToException(RStr.fRChEx09636, linNum)
                                            Else
                                                Dim lstConNeto As String() = {RStr.msgCon112, RStr.msgCon113, RStr.msgCon114, RStr.msgCon115, RStr.msgCon116, _
RStr.msgCon117, RStr.msgCon118, RStr.msgCon119, RStr.msgCon102, RStr.msgCon104, RStr.msgCon120, RStr.msgCon121}
                                                Dim lstConImpuesto As String() = {RStr.msgCon128, RStr.msgCon130, RStr.msgCon132, RStr.msgCon134, RStr.msgCon136, RStr.msgCon138}
                                                Dim concepto As String = spstring(1)
                                                Dim monContable As String = RStr.constNull
                                                ' Moneda comes from the first lstConTo entry with
                                                ' the same concept. Failing that, if the concept is
                                                ' in the neto group, or else the impuesto group, the
                                                ' predicate does not test e, so the first entry of
                                                ' lstConTo supplies Moneda whenever the list is not
                                                ' empty. Otherwise constNull is used.
                                                monContable = If(lstConTo.Exists(Function(e) e.Concepto = concepto), lstConTo.Find(Function(e) e.Concepto = concepto).Moneda, If(lstConTo.Exists(Function(e) lstConNeto.Any(Function(f) f = concepto)), lstConTo.Find(Function(e) lstConNeto.Any(Function(f) f = concepto)).Moneda, If(lstConTo.Exists(Function(e) lstConImpuesto.Any(Function(f) f = concepto)), lstConTo.Find(Function(e) lstConImpuesto.Any(Function(f) f = concepto)).Moneda, RStr.constNull)))
                                                Dim vendedor As jsonFDVConsultar = result.Find(Function(e) e.HojaNumero = hoja)
                                                If vendedor.conceptos Is Nothing Then
                                                    vendedor.conceptos = New List(Of TableFDVConceptos)
                                                End If
                                                ' The new concept takes the sheet's Iddtext; the
                                                ' amount is converted with CDec only after it has
                                                ' passed RStr.decimalRegex.
                                                vendedor.conceptos.Add(New TableFDVConceptos With {.Iddtext = vendedor.Iddtext, .Concepto = spstring(1), .Moneda = monContable, .Importe = CDec(spstring(2))})
                                            End If
                                        Else
                                            Throw New WelbeToException(RStr.fRChEx09637, linNum)
                                        End If
                                    Else
                                        Throw New WelbeToException(RStr.fRChEx09640, linNum)
                                    End If
                                Else
                                    Throw New WelbeToException(RStr.fRChEx09639, linNum)
                                End If
                            Else
                                Throw New WelbeToException(RStr.fRChEx09641, linNum)
                            End If
                        Else
                            Throw New WelbeToException(RStr.fRChEx09635, linNum)
                        End If
                    Else
                        Throw New WelbeToException(RStr.fRChEx09638, linNum)
                    End If
                Else
                    Throw New WelbeToException(RStr.fRChEx09633, linNum, RStr.constMSGText4Row)
                End If
            End If
            linNum += 1
        Next
    End Sub

    ''' <summary>
    ''' Parses lines of the form sheet, invoice, date, SI or NO. Invoices are cleared from every
    ''' sheet of result, and the pasted lines then become the whole invoice set.
    ''' </summary>
    Private Sub OnFacturaChange()
        Dim lstFacC As List(Of TableFDVFacturas)
        result.ForEach(Sub(e)
                           If e.facturas IsNot Nothing Then
                               e.facturas.Clear()
                           End If
                       End Sub)
        lstFacC = New List(Of TableFDVFacturas)
        ' An invoice number is accepted only if it is already on some sheet of currentlstResp or
        ' in lstFacTo; AddRange throws if lstFacTo is Nothing.
        currentlstResp.ForEach(Sub(e)
                                   If e.facturas IsNot Nothing Then
                                       lstFacC.AddRange(e.facturas)
                                   End If
                               End Sub)
        lstFacC.AddRange(lstFacTo)

        Dim linNum As Integer = 1
        For Each ln As String In txtBox.Lines
            If Not String.IsNullOrEmpty(ln) Then
                Dim spstring As String() = ln.Split(CChar(vbTab))
                If spstring.Length = 4 Then
                    If spstring(0).IsNumeric Then
                        If CDbl(spstring(0)) > 0 Then
                            Dim hoja As Integer = Integer.Parse(spstring(0)) - 1
                            If currentlstResp.Exists(Function(e) e.HojaNumero = hoja) Then
                                ' Entries with no invoice number are skipped rather than compared.
                                If lstFacC.Exists(Function(e) e.Factura IsNot Nothing AndAlso e.Factura = spstring(1)) Then
                                    If IsDate(spstring(2)) Then
                                        ' The discount flag accepts si or no in any letter case
                                        ' and is stored upper-cased in Descuentos.
                                        If (spstring(3).ToUpper() = "NO") OrElse (spstring(3).ToUpper = "SI") Then
                                            ' Unlike concepts, duplicates are checked across all
                                            ' sheets, so an invoice number can go to only one
                                            ' sheet per batch.
                                            If result.Exists(Function(e) e.facturas IsNot Nothing AndAlso e.facturas.Any(Function(f) f.Factura = spstring(1))) Then
                                                Throw New WelbeToException(RStr.fRChEx09650, linNum)
                                            Else
                                                Dim vendedor As jsonFDVConsultar = result.Find(Function(e) e.HojaNumero = hoja)
                                                ' The invoice date must not be later than the
                                                ' sheet's FechaOficializacion; an equal date is
                                                ' accepted.
                                                If CDate(spstring(2)) <= vendedor.FechaOficializacion Then
                                                    If vendedor.facturas Is Nothing Then
                                                        vendedor.facturas = New List(Of TableFDVFacturas)
                                                    End If
                                                    vendedor.facturas.Add(New TableFDVFacturas With {.Iddtext = vendedor.Iddtext, .Factura = spstring(1), .FechaFactura = CDate(spstring(2)), .Descuentos = spstring(3).ToUpper})
                                                Else
                                                    Throw New WelbeToException(RStr.fRChEx09652, linNum)
                                                End If
                                            End If
                                        Else
                                            Throw New WelbeToException(RStr.fRChEx09648, linNum)
                                        End If
                                    Else
                                        Throw New WelbeToException(RStr.fRChEx09647, linNum)
                                    End If
                                Else
                                    Throw New WelbeToException(RStr.fRChEx09646, linNum)
                                End If
                            Else
                                Throw New WelbeToException(RStr.fRChEx09641, linNum)
                            End If
                        Else
                            Throw New WelbeToException(RStr.fRChEx09635, linNum)
                        End If
                    Else
                        Throw New WelbeToException(RStr.fRChEx09638, linNum)
                    End If
                Else
                    Throw New WelbeToException(RStr.fRChEx09644, linNum, RStr.constMSGText4Row)
                End If
            End If
            linNum += 1
        Next
    End Sub

    ''' <summary>
    ''' Parses lines of the form sheet, seller, address, sale condition, INC code. The four seller
    ''' fields on every sheet of result are reset first, and after the loop every sheet must have
    ''' received a seller, so the batch needs one line per sheet.
    ''' </summary>
    Private Sub OnVendedorChange()
        result.ForEach(Sub(e)
                           e.Vendedor2 = RStr.constNull
                           e.VendDomicilio2 = RStr.constNull
                           e.VendNivel2 = RStr.constNull
                           e.CondVenta5 = RStr.constNull

                       End Sub)
        Dim linNum As Integer = 1
        Dim dicCondVenta As Dictionary(Of Integer, String) = Me.GetCondVentaDic
        ' The INC codes for the database's operation date are loaded once per Apply, before any
        ' line is read.
        Dim lstIncsBD As List(Of INC) = Me.Database.QueryDB(Of INC)(String.Format(RStr.sqlINC, Me.Database.GetOperationDate.ToIso()))
        Dim allowToChangeCondventa As Boolean = False
        ' The INC code may vary freely when the caller passed RStr.VacioCondVenta, or when the
        ' original sheets carry more than one distinct non-null CondVenta5; otherwise each line
        ' must use condicionDeVenta. A Nothing condicionDeVenta does not equal VacioCondVenta, so
        ' it falls through to the distinct count.
        If Not RStr.VacioCondVenta.Equals(condicionDeVenta) Then
            If currentlstResp.FindAll(Function(e) e.CondVenta5 IsNot Nothing).Select(Function(e) e.CondVenta5).Distinct.Count > 1 Then
                allowToChangeCondventa = True
            End If
        Else
            allowToChangeCondventa = True
        End If
        For Each ln As String In txtBox.Lines
            If Not String.IsNullOrEmpty(ln) Then
                Dim spstring As String() = ln.Split(CChar(vbTab))
                If spstring.Length = 5 Then
                    If spstring(0).IsNumeric Then
                        If CDbl(spstring(0)) > 0 Then
                            Dim hoja As Integer = Integer.Parse(spstring(0)) - 1
                            If currentlstResp.Exists(Function(e) e.HojaNumero = hoja) Then
                                ' A sheet may receive only one seller line per batch.
                                If result.Exists(Function(e) e.HojaNumero = hoja AndAlso Not String.IsNullOrEmpty(e.Vendedor2)) Then
                                    Throw New WelbeToException(RStr.fRChEx09666, linNum)
                                Else
                                    ' Name and address are cut to their first 50 characters before
                                    ' the regex check, so longer input is shortened rather than
                                    ' rejected.
                                    If spstring(1) IsNot Nothing AndAlso spstring(1).Length > 50 Then
                                        spstring(1) = spstring(1).Substring(0, 50)
                                    End If
                                    If Regex.IsMatch(spstring(1), RStr.soloVendRegex) Then
                                        If spstring(2) IsNot Nothing AndAlso spstring(2).Length > 50 Then
                                            spstring(2) = spstring(2).Substring(0, 50)
                                        End If
                                        If Regex.IsMatch(spstring(2), RStr.soloVendRegex) Then
                                            ' Matched against the dictionary values ignoring case.
                                            ' No match gives a default pair whose Value is
                                            ' Nothing, which the next check rejects. A match
                                            ' replaces the column with the canonical text, so
                                            ' contado is stored as CONTADO in VendNivel2.
                                            Dim codSOC As String = dicCondVenta.FirstOrDefault(Function(e) e.Value.ToUpper = spstring(3).ToUpper).Value
                                            If Not String.IsNullOrEmpty(codSOC) Then
                                                spstring(3) = codSOC
                                                If lstIncsBD.Exists(Function(e) e.CINC.ToUpper = spstring(4).ToUpper) Then
                                                    ' When changes are not allowed, the upper-cased INC
                                                    ' code must equal condicionDeVenta exactly.
                                                    If (allowToChangeCondventa) OrElse (Not allowToChangeCondventa AndAlso spstring(4).ToUpper = condicionDeVenta) Then
                                                        ' The same seller name with the same INC code may
                                                        ' not go to two sheets; this comparison is
                                                        ' case-sensitive, unlike the INC lookup above.
                                                        If Not result.Exists(Function(e) e.Vendedor2 = spstring(1) AndAlso e.CondVenta5 = spstring(4)) Then

                                                            Dim p As jsonFDVConsultar = result.Find(Function(e) e.HojaNumero = hoja)
                                                            p.Vendedor2 = spstring(1)
                                                            p.VendDomicilio2 = spstring(2)
                                                            p.VendNivel2 = spstring(3)
                                                            ' CondVenta5 keeps the INC code as typed, not
                                                            ' upper-cased.
                                                            p.CondVenta5 = spstring(4)
                                                        Else
                                                            Throw New WelbeToException(RStr.fRChEx09677, linNum)
                                                        End If
                                                    Else
                                                        Throw New WelbeToException(RStr.fRChEx09673, linNum)
                                                    End If
                                                Else
                                                    Throw New WelbeToException(RStr.fRChEx09671, linNum)
                                                End If
                                            Else
                                                Throw New WelbeToException(RStr.fRChEx09670, linNum)
                                            End If
                                        Else
                                            Throw New WelbeToException(RStr.fRChEx09668, linNum)
                                        End If
                                    Else
                                        Throw New WelbeToException(RStr.fRChEx09667, linNum)
                                    End If
                                End If
                            Else
                                Throw New WelbeToException(RStr.fRChEx09641, linNum)
                            End If
                        Else
                            Throw New WelbeToException(RStr.fRChEx09635, linNum)
                        End If
                    Else
                        Throw New WelbeToException(RStr.fRChEx09638, linNum)
                    End If
                Else
                    Throw New WelbeToException(RStr.fRChEx09662, linNum, RStr.constMSGText4Row)
                End If
            End If
            linNum += 1
        Next
        ' Raised without a line number because it concerns sheets that got no line at all rather
        ' than any particular input line.
        If result.Exists(Function(e) String.IsNullOrEmpty(e.Vendedor2.Trim)) Then
            Throw New WelbeToException(RStr.fRChEx09679)
        End If
    End Sub

    ''' <summary>
    ''' Shows inputHelpText under the msgVENDInfo title whatever mode the dialog is in.
    ''' </summary>
    Private Sub btnShowHelp_CLick(sender As Object, e As EventArgs) Handles btnShowHelp.Click
        Dim ShowInfo As New ShowInfo
        ShowInfo.ShowDialog(RStr.msgVENDInfo, inputHelpText)
    End Sub
#End Region

End Class
