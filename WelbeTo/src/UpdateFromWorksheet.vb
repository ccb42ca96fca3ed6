Imports System.Text.RegularExpressions
Imports System.Text
Imports DraftReader
Imports WelbeTo.Logging

Public Class UpdateFromWorksheet

    ''' <summary>
    ''' The one Database instance that every method in the class uses. Each Process method loads its
    ''' reference lists from it once, before it reads any line, and GenerateQuerysPesoNeto queries
    ''' it again when it builds its statements.
    ''' </summary>
    Private bpw As New Database(AppGlobals.ConectionString, LogUtils.Logger(GetType(UpdateFromWorksheet)))

    ''' <summary>
    ''' Turns pasted lines into rows for the auto-liquidation grid. Every non-empty line needs six
    ''' fields: external article number, tax code, a value from 0 to 100, a price, a PTR code and an
    ''' optional MGA code. Any failed check throws WelbeToException with the 1-based line number, so
    ''' one bad line stops the whole batch and no rows are returned.
    ''' </summary>
    Public Function ProcessAutoLiquidation(iddt As String, OperationDate As Date, lines() As String) As List(Of ListViewItem)
        ' Reference lists are loaded once per call: this iddt's articles, the tax and MGA codes
        ' valid at OperationDate, and all PTR codes. Every per-line check below is an in-memory
        ' Exists against these lists.
        Dim lARTs = bpw.QueryDB(Of ART)(String.Format(FR.QArts, iddt))
        Dim lTax = bpw.QueryDB(Of TAX)(String.Format(FR.QTAX, OperationDate.ToIso))
        Dim lMGAs = bpw.QueryDB(Of MGA)(String.Format(FR.QMGA, OperationDate.ToIso))
        Dim lPTRs = bpw.QueryDB(Of PTR)(FR.QPTR)

        ' Counts every line, blank ones included, so the number in an error message matches the
        ' line's position in the pasted text.
        Dim line As Integer = 1
        Dim lstLVs As New List(Of ListViewItem)
        Dim lv As ListViewItem
        ' The label is read once, outside the loop. Each line compares it with FR.UpdateBlanket to
        ' decide whether the rotation limits apply.
        Dim blanket = A_C.Label(TypeLabel.UPDATE_BLANKET)
        For Each item In lines
            ' Empty entries produce no row, but the counter below still advances past them.
            If (Not String.IsNullOrEmpty(item)) Then
                Dim items() As String
                ' When the line contains FR.Tab it is split on vbTab, as spreadsheet cells paste.
                ' Otherwise it is split on single spaces, so two spaces in a row give an empty
                ' field and change the field count.
                If item.Contains(FR.Tab) Then
                    items = item.Split(vbTab)
                Else
                    items = item.Split(" ")
                End If

                ' The count must be exactly six. A trailing separator leaves the sixth field
                ' empty, and the MGA lookup below is then skipped.
                If (items.Length <> 6) Then Throw New WelbeToException(ERR.BTC.AdvanceLiquidations_Line_Format, line, ERR.BTC.AutoLiquidations_Line_Example)
                ' Article numbers are left-padded with zeros to four characters before comparison,
                ' so "12" matches NARTEXT "0012". The same padding is used wherever items(0) is
                ' stored or looked up later.
                If (Not lARTs.Exists(Function(i) i.NARTEXT = items(0).PadLeft(4, "0"))) Then Throw New WelbeToException(ERR.BTC.AutoLiquidations_Line_NoArt, line)
                ' The tax code is padded to three characters, so "5" is compared as "005". The
                ' padded form is also what the grid and the rotation check receive.
                If (Not lTax.Exists(Function(i) i.CTAX = items(1).PadLeft(3, "0"))) Then Throw New WelbeToException(ERR.BTC.AutoLiquidations_Line_NoTax, line)
                If (Not lPTRs.Exists(Function(i) i.CPTRNAT = items(4))) Then Throw New WelbeToException(ERR.BTC.AutoLiquidations_Line_NoPtr, line)
                If (Not String.IsNullOrEmpty(items(5))) Then
                    If (Not lMGAs.Exists(Function(i) i.CMGA = items(5))) Then Throw New WelbeToException(ERR.BTC.AutoLiquidations_Line_NoMga, line)
                End If
                ' IsNumeric must run before the range comparison below. That comparison depends on
                ' VB converting the string to a number, and non-numeric text would fail the
                ' conversion there instead of producing this message.
                If (Not IsNumeric(items(2))) Then Throw New WelbeToException(ERR.BTC.AdvanceLiquidations_Line_Client_Format, line)
                ' Both ends are inclusive, so 0 and 100 are accepted.
                If (items(2) < 0 Or items(2) > 100) Then Throw New WelbeToException(ERR.BTC.AutoLiquidations_Line_Field_Format, line)
                If (Not IsNumeric(items(3))) Then Throw New WelbeToException(ERR.BTC.AutoLiquidations_Line_PriceSale_Format, line)
                ' A text can pass IsNumeric and still be rejected here: the pattern adds a format
                ' rule on the price text beyond being a number.
                Dim re = New Regex(FR.LineAutoLiquidationPriceSaleRegex)
                If (Not re.Match(items(3)).Success) Then Throw New WelbeToException(ERR.BTC.AdvanceLiquidations_Line_PriceSale_Format, line)
                ' The padded tax code picks the unit whose maximum applies to items(2), and the
                ' padded article number is reported if that maximum is exceeded.
                If (FR.UpdateBlanket.Equals(blanket)) Then ValidarParametrosRotacion(items(1).PadLeft(3, "0"), CDec(items(2)), items(0).PadLeft(4, "0"))
                Dim _impFOB As Decimal = StringToNum(items(2), 4)
                Dim _pVtaUd As Decimal = StringToNum(items(3), 2)

                ' The derived amount is the items(2) value times the price, divided by 100, then
                ' passed through FormaToNum(2). For example, 50 and 12.40 give 6.2 before
                ' formatting.
                Dim _impCUsMEXLLG As Decimal = ((_impFOB * _pVtaUd) / 100).FormaToNum(2)

                ' The order of these sub-items is a positional contract with
                ' GenerateQuerysAutoLiquidation: 0 article, 1 tax, 2 items(2) value, 3 price, 4
                ' computed amount, 5 PTR, 6 MGA, 7 adjustment (always A_C.ZeroString), 8 internal
                ' NART.
                lv = New ListViewItem(items(0).PadLeft(4, "0"))
                lv.SubItems.Add(items(1).PadLeft(3, "0"))
                lv.SubItems.Add(_impFOB)
                lv.SubItems.Add(_pVtaUd)
                lv.SubItems.Add(_impCUsMEXLLG)
                lv.SubItems.Add(items(4))                           ' NPTRNAT
                lv.SubItems.Add(items(5))                           ' CMGA
                lv.SubItems.Add(A_C.ZeroString)                     ' IAJUSTE
                ' Find cannot return Nothing here, because the Exists check earlier on this line
                ' already passed for the same padded key.
                lv.SubItems.Add(lARTs.Find(Function(i) i.NARTEXT = items(0).PadLeft(4, "0")).NART)

                ' The Tag holds a checksum over the operation kind, iddt, article, tax, PTR, MGA
                ' and the three amounts. It is written as the last argument of each UpdateBlanket
                ' statement. The checksum weights each argument by its position in this list, so
                ' changing the order changes the value.
                lv.Tag = Checksum(ROTacion_Blanket.AutoLiquidation,
                             iddt,
                             lv.SubItems(0).Text,
                             lv.SubItems(1).Text,
                             lv.SubItems(5).Text,
                             lv.SubItems(6).Text,
                             _impCUsMEXLLG,
                             _pVtaUd,
                             _impFOB)

                lstLVs.Add(lv)
            End If
            line += 1
        Next
        Return lstLVs
    End Function

    ''' <summary>
    ''' Throws Rotacion_Params_Limit, naming the article, when cantidad is above the maximum set for
    ''' the matching unit label. A value equal to the maximum passes. A unit that matches none of
    ''' the six labels has no limit here.
    ''' </summary>
    Private Sub ValidarParametrosRotacion(umed As String, cantidad As Decimal, Nart As String)

        Select Case (umed)
            Case A_C.Label(TypeLabel.ROTACION_UMED_0201)
                If cantidad > 35 Then Throw New WelbeToException(ERR.BTC.Rotacion_Params_Limit, Nart)
            Case A_C.Label(TypeLabel.ROTACION_UMED_0301)
                If cantidad > 3 Then Throw New WelbeToException(ERR.BTC.Rotacion_Params_Limit, Nart)
            Case A_C.Label(TypeLabel.ROTACION_UMED_0401)
                If cantidad > 6 Then Throw New WelbeToException(ERR.BTC.Rotacion_Params_Limit, Nart)
            Case A_C.Label(TypeLabel.ROTACION_UMED_0801)
                If cantidad > 3 Then Throw New WelbeToException(ERR.BTC.Rotacion_Params_Limit, Nart)
            Case A_C.Label(TypeLabel.ROTACION_UMED_0901)
                If cantidad > 21 Then Throw New WelbeToException(ERR.BTC.Rotacion_Params_Limit, Nart)
            Case A_C.Label(TypeLabel.ROTACION_UMED_1001)
                If cantidad > 20 Then Throw New WelbeToException(ERR.BTC.Rotacion_Params_Limit, Nart)
        End Select
    End Sub

    ''' <summary>
    ''' Starts from 0 and folds each argument into the running value in the order given, handing the
    ''' previous result on as the seed for the next argument.
    ''' </summary>
    Private Function Checksum(ByVal ParamArray pArgs() As Object) As Integer
        Dim result As Integer
        For i As Integer = 0 To UBound(pArgs)
            result = Checksum(result, pArgs(i), i)
        Next i
        Return result
    End Function

    ''' <summary>
    ''' Each character at 1-based position i of the trimmed text adds its code times (i-1)+10*index,
    ''' and the sum is reduced modulo 91 after every character. For example, "AB" at index 1 with
    ''' seed 0 gives 65*10 mod 91 = 13, then (13+66*11) mod 91 = 11. Numbers are turned into text
    ''' first, so current-culture number formatting changes the result.
    ''' </summary>
    Private Function Checksum(ByVal seed As Integer, ByVal value As Object, ByVal index As Integer) As Integer
        Dim tSP As String = Trim$(value)
        Dim i As Integer
        Dim result As Integer = seed
        For i = 1 To Len(tSP)
            result = (result + Asc(Mid$(tSP, i, 1)) * ((i - 1) + (10 * index))) Mod 91
        Next i
        Return result
    End Function

    ''' <summary>
    ''' Builds the SQL text for the auto-liquidation grid. The two ARTMCA statements come first and
    ''' receive the distinct NART values (sub-item 8) joined with FR.Quote_Separator. Then each row
    ''' adds one UpdateBlanket statement.
    ''' </summary>
    Public Function GenerateQuerysAutoLiquidation(iddt As String, lv As ListView.ListViewItemCollection) As List(Of String)
        Dim querys As New List(Of String)
        Dim lLV As List(Of ListViewItem) = lv.Cast(Of ListViewItem)().ToList

        querys.Add(String.Format(FR.UpdateBlanketARTMCA, iddt, String.Join(FR.Quote_Separator, lLV.Select(Function(i) i.SubItems(8).Text).Distinct())))
        querys.Add(String.Format(FR.UpdatePreviewBlanketARTMCA, iddt, String.Join(FR.Quote_Separator, lLV.Select(Function(i) i.SubItems(8).Text).Distinct())))
        For Each item In lv
            ' Amounts have A_C.Punto replaced by A_C.Coma before they go into the text. An empty
            ' MGA is written as FR.NullValue, and the row's checksum Tag is the final argument.
            querys.Add(String.Format(FR.UpdateBlanket,
                                     iddt,                      ' ART
                                     item.SubItems(8).Text,        ' _nconsecutivo,
                                     item.SubItems(1).Text,        ' _CTAX
                                     item.SubItems(5).Text,        ' _CPTRNAT
                                     If(String.IsNullOrEmpty(item.SubItems(6).Text), FR.NullValue, item.SubItems(6).Text), ' _CMGA
                                     item.SubItems(4).Text.Replace(A_C.Punto, A_C.Coma), ' _IART
                                     item.SubItems(3).Text.Replace(A_C.Punto, A_C.Coma), ' _PVTAUMED
                                     item.SubItems(2).Text.Replace(A_C.Punto, A_C.Coma), ' _IARTDCL
                                     item.SubItems(7).Text.Replace(A_C.Punto, A_C.Coma), ' _IAJUSTE
                                     item.Tag.ToString()
                                     ))
        Next

        Return querys
    End Function

    ''' <summary>
    ''' Pac origen lines need exactly four fields: article, PTR code (checked against the
    ''' QPTRPACOrigen list), a code matched by PacOrigen_NART_1, and a numeric value matched by
    ''' PacOrigen_NART_2. Unlike the auto-liquidation lines, an article may appear only once per
    ''' batch.
    ''' </summary>
    Public Function ProcessPacOrigen(iddt As String, lines() As String) As List(Of ListViewItem)
        Dim lARTs = bpw.QueryDB(Of ART)(String.Format(FR.QArts, iddt))
        Dim lPTRs = bpw.QueryDB(Of PTR)(FR.QPTRPACOrigen)

        Dim line As Integer = 1
        Dim lstLVs As New List(Of ListViewItem)
        Dim lv As ListViewItem
        For Each item In lines
            If (Not String.IsNullOrEmpty(item)) Then
                Dim items() As String
                If item.Contains(FR.Tab) Then
                    items = item.Split(vbTab)
                Else
                    items = item.Split(" ")
                End If

                If (items.Length <> 4) Then Throw New WelbeToException(ERR.BTC.PacsDeOrigen_Line_Format, line, ERR.BTC.AutoLiquidations_Line_Example)
                If (Not lARTs.Exists(Function(i) i.NARTEXT = items(0).PadLeft(4, "0"))) Then Throw New WelbeToException(ERR.BTC.AutoLiquidations_Line_NoArt, line)
                ' A duplicate is found by comparing the padded article with the Text of each row
                ' already built, which is sub-item 0. Only lines earlier in the same paste are
                ' considered.
                If (lstLVs.Exists(Function(i) i.Text = items(0).PadLeft(4, "0"))) Then Throw New WelbeToException(ERR.BTC.PacsDeOrigen_NoAllow_Repeated_Art, line)
                If (Not lPTRs.Exists(Function(i) i.CPTRNAT = items(1))) Then Throw New WelbeToException(ERR.BTC.AutoLiquidations_Line_NoTax, line)

                Dim rf_NART_1 As New Regex(FR.RegFracciones.PacOrigen_NART_1)
                If (Not rf_NART_1.Match(items(2)).Success) Then Throw New WelbeToException(ERR.BTC.PacsDeOrigen_CZCP_Format, line)
                ' IsNumeric runs before the regex on the same field, so non-numeric text gets its
                ' own message rather than the format one.
                If (Not IsNumeric(items(3))) Then Throw New WelbeToException(ERR.BTC.PacsDeOrigen_IVOLADI_Numeric, line)
                Dim rf_NART_2 As New Regex(FR.RegFracciones.PacOrigen_NART_2)
                If (Not rf_NART_2.Match(items(3)).Success) Then Throw New WelbeToException(ERR.BTC.PacsDeOrigen_IVOLADI_Format, line)

                ' Sub-items are read by position in GenerateQuerysPac: 0 padded article, 1 PTR, 2
                ' upper-cased code, 3 value as typed, 4 NART.
                lv = New ListViewItem(items(0).PadLeft(4, "0"))
                lv.SubItems.Add(items(1))
                lv.SubItems.Add(items(2).ToUpper)
                lv.SubItems.Add(items(3))
                lv.SubItems.Add(lARTs.Find(Function(i) i.NARTEXT = items(0).PadLeft(4, "0")).NART)
                lstLVs.Add(lv)
            End If
            line += 1
        Next
        Return lstLVs
    End Function

    ''' <summary>
    ''' The header statement lists the distinct external article numbers (sub-item 0). Each per-row
    ''' UpdatePacOrigen statement is keyed by the NART in sub-item 4 instead.
    ''' </summary>
    Public Function GenerateQuerysPac(iddt As String, lv As ListView.ListViewItemCollection) As List(Of String)
        Dim querys As New List(Of String)
        Dim lLV As List(Of ListViewItem) = lv.Cast(Of ListViewItem)().Distinct().ToList

        querys.Add(String.Format(FR.UpdatePacOrigenARTMCA, iddt, String.Join(FR.Quote_Separator, lLV.Select(Function(i) i.SubItems(0).Text).Distinct())))
        For Each item In lv
            querys.Add(String.Format(FR.UpdatePacOrigen,
                                     iddt,              ' ART
                                     item.SubItems(4).Text,        ' CDET
                                     item.SubItems(1).Text,        ' NPTRNAT
                                     item.SubItems(2).Text,        ' CZCP
                                     item.SubItems(3).Text         ' ZCP_IVOLADI
                                     ))
        Next

        Return querys
    End Function

    ''' <summary>
    ''' A cancellation line has six to nine fields. The first six are required: article, CDET,
    ''' origin PTR, cancelled PTR, nomenclature and units. The optional ones are a model text of up
    ''' to 50 characters, a code matching FR.CCMO, and a value in the range (0, 100]. Any failure
    ''' throws with the line number.
    ''' </summary>
    Public Function ProcessCancelations(iddt As String, lines() As String) As List(Of ListViewItem)
        Dim lARTs = bpw.QueryDB(Of ART)(String.Format(FR.QArts, iddt))

        Dim line As Integer = 1
        Dim lstLVs As New List(Of ListViewItem)
        Dim lv As ListViewItem
        For Each item In lines
            If (Not String.IsNullOrEmpty(item)) Then
                Dim items() As String
                If item.Contains(FR.Tab) Then
                    items = item.Split(vbTab)
                Else
                    items = item.Split(" ")
                End If

                If (items.Length < 6 OrElse items.Length > 9) Then Throw New WelbeToException(ERR.BTC.Cancelations_Line_Format, line, ERR.BTC.Cancelations_Line_Example)
                If (Not lARTs.Exists(Function(i) i.NARTEXT = items(0).PadLeft(4, "0"))) Then Throw New WelbeToException(ERR.BTC.AutoLiquidations_Line_NoArt, line)
                If (Not Regex.IsMatch(items(1), FR.CDET)) Then Throw New WelbeToException(ERR.BTC.Cancelations_Line_CDET, line)
                If (String.IsNullOrEmpty(items(2).PadLeft(4, "0"))) Then Throw New WelbeToException(ERR.BTC.Cancelations_Line_PTRORI_Empty, line)
                ' The origin PTR, padded to four characters, must be numeric, must be no longer
                ' than four characters as typed, and must not equal
                ' FR.UpdateCancelationsPTRSINCANCELAR. The cancelled PTR may take that value, and
                ' GenerateQuerysCancelations then writes 0 for it.
                If (Not IsNumeric(items(2).PadLeft(4, "0")) OrElse items(2).Length > 4 OrElse FR.UpdateCancelationsPTRSINCANCELAR.Equals(items(2).PadLeft(4, "0"))) Then Throw New WelbeToException(ERR.BTC.Cancelations_Line_PTRORI_Format, line)
                If (String.IsNullOrEmpty(items(3).PadLeft(4, "0"))) Then Throw New WelbeToException(ERR.BTC.Cancelations_Line_PTRCAN_Empty, line)
                If (Not IsNumeric(items(3).PadLeft(4, "0")) OrElse items(3).Length > 4) Then Throw New WelbeToException(ERR.BTC.Cancelations_Line_PTRCAN_Format, line)
                ' Checking the nomenclature format is left to LeeArchivoInterfaz. Any exception it
                ' throws is rethrown as WelbeToException carrying the line number and the original
                ' message.
                Dim lea As New LeeArchivoInterfaz()
                Try
                    lea.CheckNomenclatureFormat(items(4))
                Catch ex As Exception
                    Throw New WelbeToException(ERR.BTC.Cancelations_Line_NOART_Format, line, ex.Message)
                End Try

                If (String.IsNullOrEmpty(items(5))) Then Throw New WelbeToException(ERR.BTC.Cancelations_Line_Unidades_Empty, line)
                If (Not IsNumeric(items(5))) Then Throw New WelbeToException(ERR.BTC.Cancelations_Line_Unidades_Format, line)
                ' Units must match either of the two regexes. Only then does the next comparison
                ' convert the text to a number and require it to be strictly positive.
                If (Not Regex.IsMatch(items(5), FR.Cancelations_Line_unidadesRegex) AndAlso Not Regex.IsMatch(items(5), FR.Cancelations_Line_unidadesRegexLast)) Then Throw New WelbeToException(ERR.BTC.Cancelations_Line_Unidades_Format_PUNTO_COMA, line)
                If (items(5) <= 0) Then Throw New WelbeToException(ERR.BTC.Cancelations_Line_Unidades_EQ_0, line)

                If (items.Count > 6 AndAlso Not String.IsNullOrEmpty(items(6))) Then
                    If (items(6).Length > 50) Then Throw New WelbeToException(ERR.BTC.Cancelations_Line_Modelo_Limit, line)
                End If
                If (items.Count > 7 AndAlso Not String.IsNullOrEmpty(items(7))) Then
                    If (Not IsNumeric(items(7)) OrElse Not Regex.IsMatch(items(7), FR.CCMO)) Then Throw New WelbeToException(ERR.BTC.Cancelations_Line_Corrmod_Format, line)
                End If
                If (items.Count > 8 AndAlso Not String.IsNullOrEmpty(items(8))) Then
                    If (Not IsNumeric(items(8)) OrElse items(8) <= 0 OrElse items(8) > 100) Then Throw New WelbeToException(ERR.BTC.Cancelations_Line_Porcentaje_Format, line)
                End If
                ' A line repeats an earlier row when it has the same CDET (compared as typed) and
                ' the same padded article, origin PTR and cancelled PTR. This matches how those
                ' fields are stored below.
                If (lstLVs.Exists(Function(i) i.SubItems(1).Text = items(1) AndAlso
                                              i.SubItems(0).Text = items(0).PadLeft(4, "0") AndAlso
                                              i.SubItems(2).Text = items(2).PadLeft(4, "0") AndAlso
                                              i.SubItems(3).Text = items(3).PadLeft(4, "0"))) Then Throw New WelbeToException(ERR.BTC.Cancelations_Line_Repeated, line)

                ' Sub-item positions: 0 article, 1 CDET, 2 and 3 padded PTRs, 4 nomenclature, 5
                ' units (A_C.Punto replaced by A_C.Coma, then StringToNum with 6), 6 model, 7 the
                ' FR.CCMO code, 8 the value from 0 to 100, 9 NART. Absent optional fields hold
                ' A_C.TraeNada.
                lv = New ListViewItem(items(0).PadLeft(4, "0"))
                lv.SubItems.Add(items(1))
                lv.SubItems.Add(items(2).PadLeft(4, "0"))
                lv.SubItems.Add(items(3).PadLeft(4, "0"))
                lv.SubItems.Add(items(4))
                lv.SubItems.Add(StringToNum(items(5).Replace(A_C.Punto, A_C.Coma), 6))
                lv.SubItems.Add(If(items.Count > 6, items(6), A_C.TraeNada))
                lv.SubItems.Add(If(items.Count > 7 AndAlso Not String.IsNullOrEmpty(items(7)), items(7), A_C.TraeNada))
                lv.SubItems.Add(If(items.Count > 8 AndAlso Not String.IsNullOrEmpty(items(8)), StringToNum(items(8).Replace(A_C.Punto, A_C.Coma), 2), A_C.TraeNada))
                lv.SubItems.Add(lARTs.Find(Function(i) i.NARTEXT = items(0).PadLeft(4, "0")).NART)
                lstLVs.Add(lv)
            End If
            line += 1
        Next
        Return lstLVs
    End Function

    Public Function GenerateQuerysCancelations(iddt As String, lv As ListView.ListViewItemCollection) As List(Of SqlClient.SqlCommand)
        Dim querys As New List(Of SqlClient.SqlCommand)
        Dim lLV As List(Of ListViewItem) = lv.Cast(Of ListViewItem)().Distinct().ToList

        querys.Add(New SqlClient.SqlCommand(String.Format(FR.UpdateCancelationsARTMCA, iddt, String.Join(FR.Quote_Separator, lLV.Select(Function(i) i.SubItems(9).Text.TrimStart("0")).Distinct()))))
        For Each item In lv
            Dim cancelation As New SqlClient.SqlCommand(String.Format(FR.UpdateCancelations, iddt, CLng(item.SubItems(9).Text).ToString.TrimStart("0"), CLng(item.SubItems(1).Text).ToString.TrimStart("0"), CLng(item.SubItems(2).Text).ToString.TrimStart("0"), If(FR.UpdateCancelationsPTRSINCANCELAR.Equals(item.SubItems(3).Text), 0, CLng(item.SubItems(3).Text).ToString.TrimStart("0")),
                                     item.SubItems(4).Text,
                                     item.SubItems(5).Text.Replace(A_C.Punto, A_C.Coma),
                                     If(String.IsNullOrEmpty(item.SubItems(7).Text), A_C.Zeros, CLng(item.SubItems(7).Text).ToString.TrimStart("0")),
                                     item.SubItems(8).Text))
            cancelation.Parameters.AddWithValue("@CDCNEXPEDT", If(String.IsNullOrEmpty(item.SubItems(6).Text), A_C.Zeros, item.SubItems(6).Text))
            querys.Add(cancelation)
        Next

        Return querys
    End Function

    ''' <summary>
    ''' Each non-empty invoice line becomes one row holding its text as typed, with a limit of 30
    ''' characters. A line is rejected when an earlier row's text equals the line left-padded to
    ''' four characters.
    ''' </summary>
    Public Function ProcessFactures(lines() As String) As List(Of ListViewItem)
        Dim line As Integer = 1
        Dim lstLVs As New List(Of ListViewItem)
        Dim lv As ListViewItem
        For Each item In lines
            Dim line_to_fact As String = item
            If (Not String.IsNullOrEmpty(line_to_fact)) Then
                If (line_to_fact.Length > 30) Then Throw New WelbeToException(ERR.BTC.Facturas_Line_Format, line)
                If (lstLVs.Exists(Function(i) i.Text = line_to_fact.PadLeft(4, "0"))) Then Throw New WelbeToException(ERR.BTC.Facturas_Exists, line)

                lv = New ListViewItem(line_to_fact)
                lstLVs.Add(lv)
            End If
            line += 1
        Next
        Return lstLVs
    End Function

    Public Function GenerateQuerysFactures(iddt As String, lv As ListView.ListViewItemCollection) As List(Of SqlClient.SqlCommand)
        Dim querys As New List(Of SqlClient.SqlCommand)
        querys.Add(New SqlClient.SqlCommand(String.Format(FR.FacturasDelete, iddt)))
        querys.Add(New SqlClient.SqlCommand(String.Format(FR.FacturasDeleteMCA, iddt)))

        For Each item In lv
            Dim invoice As New SqlClient.SqlCommand(String.Format(FR.FacturasIns, iddt))
            invoice.Parameters.AddWithValue("@NFAC", item.SubItems(0).Text)
            querys.Add(invoice)
        Next

        Return querys
    End Function

    ''' <summary>
    ''' Keeps the iddt's payment articles whose IESPNCE matches a position from PosicionesService,
    ''' formatted through NARTEXTFMT, with FR.Punto replaced by A_C.ZeroString on both sides. For
    ''' positions whose Rubro is either RP_Estamp value, the article's CARTPAYORI must also be
    ''' outside estamp. Other positions match on position alone. If no article is left, it throws.
    ''' </summary>
    Public Function GenerateInfoEstampillas(iddt As String) As Object
        Dim querys As New StringBuilder
        Dim lines As New StringBuilder
        Dim _acumulador As Double = 0

        Dim vw = New PosicionesService()
        Dim info = vw.ConsultarEstampillas()

        Dim lARTs = bpw.QueryDB(Of ART)(String.Format(FR.QPaysEstamp, iddt))
        Dim estamp() As String = {FR.GCPAY, FR.GCPAY_EST_TO_RELEASE, FR.GCPAY_EST_TO_RELEASE_BB_CPL}
        lARTs = lARTs.FindAll(Function(i As ART)
                                  Return info.Posiciones.Any(Function(j As JsonGetEstampillas.Positions)
                                                                 Return String.Format(FR.NARTEXTFMT, j.Posicion, j.Digito).Replace(FR.Punto, A_C.ZeroString) = i.IESPNCE.Replace(FR.Punto, A_C.ZeroString) AndAlso
                                                                         ((A_C.RP_Estamp_01.Equals(j.Rubro) OrElse A_C.RP_Estamp_02.Equals(j.Rubro)) AndAlso Not estamp.Any(Function(CARTPAYORI) CARTPAYORI = i.CARTPAYORI) OrElse
                                 Not (A_C.RP_Estamp_01.Equals(j.Rubro) OrElse A_C.RP_Estamp_02.Equals(j.Rubro)))
                                                             End Function)
                              End Function)
        If (lARTs.Count = 0) Then Throw New WelbeToException(ERR.BTC.Estampillas_No_Payments)

        ' Asks the user for the applied day. When the answer equals A_C.TraeNada, the script gets
        ' only the ahorro line for each article and no day line.
        Dim iDia As New InputBoxForm()
        iDia.ShowDialog(FR.DiaAplicado, FR.DiaAplicadoMax31, FR.DiaAplicadoTitle, FR.NewFromCancs_Params, False, DataTypeConstants.String, Nothing)

        For Each item In lARTs
            ' The quantity is rounded to whole units by Math.Round, which uses round-half-to-even,
            ' so 2.5 gives 2 and 3.5 gives 4. The rounded values are also summed into the total
            ' that is returned.
            Dim acumuladorItem As Double = Math.Round(Convert.ToDouble(item.QARTUNTDCL.Value), 0)
            ' A quantity whose text does not end in FR.DECIMALS_ZEROS is listed, with its original
            ' and rounded values, so the user can see every rounding that changed a value.
            If (Not item.QARTUNTDCL.ToString().EndsWith(FR.DECIMALS_ZEROS)) Then lines.AppendLine(String.Format(FR.InfoAhorroMessage, item.NART, item.QARTUNTDCL, acumuladorItem))
            querys.AppendLine(String.Format(FR.UpdateAhorroQuery, item.NART, FR.Tab, FR.Tab, acumuladorItem))
            If (Not iDia.Result = A_C.TraeNada) Then
                querys.AppendLine(String.Format(FR.UpdateDiaQuery, item.NART, FR.Tab, FR.Tab, iDia.Result))
            End If
            _acumulador += acumuladorItem
        Next

        ' When any quantity was rounded, the user must confirm. Answering No returns Nothing,
        ' which callers have to tell apart from the Tuple result.
        If (lines.Length > 0) Then
            lines.AppendLine(ERR.BTC.Estampillas_Question)
            If (ScreenUtils.ShowMessageQuestion(lines.ToString()) = MsgBoxResult.No) Then
                Return Nothing
            End If
        End If
        ' Returns the formatted total of the rounded quantities together with the tab-separated
        ' script text built in the loop.
        Return New Tuple(Of String, String)(_acumulador.ToString().FormatStringSRVToNumber(0), querys.ToString())
    End Function

    ''' <summary>
    ''' InfoCPL lines are split only on tabs and need three fields. When items(1) is a ZCP code
    ''' valid at OperationDate, the line goes to ValidateZcpBbline and is marked FR.BB. Otherwise it
    ''' is treated as a suffix, goes to ValidateItem and is marked FR.SERVICE.
    ''' </summary>
    Public Function ProcessInfoCPL(iddt As String, OperationDate As Date, lines() As String) As List(Of ListViewItem)
        Dim lARTs = bpw.QueryDB(Of ART)(String.Format(FR.QArts, iddt))

        Dim line As Integer = 1
        Dim lstLVs As New List(Of ListViewItem)
        Dim lv As ListViewItem
        For Each item In lines
            If (Not String.IsNullOrEmpty(item)) Then
                Dim items() As String = item.Split(vbTab)

                If (items.Length <> 3) Then Throw New WelbeToException(ERR.BTC.InfoCPL_Line_Format, line, ERR.BTC.AutoLiquidations_Line_Example)
                If (Not lARTs.Exists(Function(i) i.NARTEXT = items(0).PadLeft(4, "0"))) Then Throw New WelbeToException(ERR.BTC.AutoLiquidations_Line_NoArt, line)

                ' The ZCP list is queried again for every non-empty line, not once per call as the
                ' article list is.
                Dim bbs = bpw.QueryDB(Of ZCP)(String.Format(FR.QZCPs, OperationDate.ToIso))
                Dim isBB = bbs.Exists(Function(i As ZCP) i.CZCP = items(1))
                If (isBB) Then
                    ValidateZcpBbline(items, bbs, line)
                Else
                    ValidateItem(items, line)
                End If

                ' Sub-items read by GenerateQuerysInfoCPL: 0 article, 1 code, 2 value, 3 NART, 4
                ' BB or SERVICE marker.
                lv = New ListViewItem(items(0).PadLeft(4, "0"))
                lv.SubItems.Add(items(1).ToUpper)
                lv.SubItems.Add(items(2).ToUpper)
                lv.SubItems.Add(lARTs.Find(Function(i) i.NARTEXT = items(0).PadLeft(4, "0")).NART)
                lv.SubItems.Add(If(isBB, FR.BB, FR.SERVICE))

                lstLVs.Add(lv)
            End If
            line += 1
        Next
        Return lstLVs
    End Function

    ''' <summary>
    ''' The suffix must exist in SufijosService. Its CSUFTYP sets the maximum value length, and the
    ''' suffix's own regex is checked for every type except FechaInvoice and CTFT, which have their
    ''' own checks below.
    ''' </summary>
    Private Sub ValidateItem(items() As String, line As Integer)
        Dim jsonSuf = New SufijosService().ConsultarSufijosParaElItem()
        If (Not jsonSuf.Exists(Function(obj) obj.CSUF = items(1))) Then Throw New WelbeToException(ERR.BTC.InfoCPL_Line_SUF_No_Exist, line)

        Dim format As String
        Dim formatError As String
        Dim length As Long
        Dim suf As jsonSufijosConsultarTodos = jsonSuf.Find(Function(o) o.CSUF = items(1))
        Select Case suf.CSUFTYP
            Case FR.CSUFTYPName
                length = 13
                format = suf.CSUFREGEX
                formatError = suf.CSUFREGEXERROR
            Case FR.NumeroServicio
                length = 40
                format = suf.CSUFREGEX
                formatError = suf.CSUFREGEXERROR
            Case FR.CTEL
                length = 2
                format = suf.CSUFREGEX
                formatError = suf.CSUFREGEXERROR
            Case FR.FechaInvoice
                length = 40
                format = suf.CSUFREGEX
                formatError = suf.CSUFREGEXERROR
            Case FR.CTFT
                length = 40
                format = suf.CSUFREGEX
                formatError = suf.CSUFREGEXERROR
            Case Else
                length = 1
                format = suf.CSUFREGEX
                formatError = suf.CSUFREGEXERROR
        End Select

        If (Not suf.CSUFTYP = FR.FechaInvoice AndAlso Not suf.CSUFTYP = FR.CTFT AndAlso Not Regex.IsMatch(items(2), format)) Then Throw New WelbeToException(ERR.BTC.InfoCPL_Line_SUF_Format, line, formatError)
        If (items(2).Length > length) Then Throw New WelbeToException(ERR.BTC.InfoCPL_Line_SUF_Length, line, length)
        If (FR.FechaInvoice.Equals(suf.CSUFTYP)) Then
            ' A date such as "5/3/2020" is split into day "05", month "03" and year "2020". A time
            ' may follow after a space, which is cut off from the year. DateSerial carries
            ' out-of-range parts forward, so the range check only rejects years outside 1800 to
            ' 3000.
            If (Not Regex.IsMatch(items(2), "^\d{1,2}/\d{1,2}/\d{1,4}(\s|$)")) Then Throw New WelbeToException(ERR.BTC.InfoCPL_Line_SUF_Format, line, suf.CSUFREGEX)
            Dim day As String = items(2).Split("/")(0).PadLeft(2, "0")
            Dim month As String = items(2).Split("/")(1).PadLeft(2, "0")
            Dim year As String = items(2).Split("/")(2).Split(" ")(0).PadLeft(4, "0")

            If (DateSerial(year, month, day) < DateSerial(1800, 1, 1) Or DateSerial(year, month, day) > DateSerial(3000, 12, 31)) Then Throw New WelbeToException(ERR.BTC.InfoCPL_Line_SUF_Format_DateSerial, line)

            Dim test_date As Date
            ' When TryParseExact fails, test_date is left at its default 1/1/0001, which is
            ' exactly what the next line compares with DateSerial(1, 1, 1).
            Date.TryParseExact(items(2), suf.CSUFREGEX, System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, test_date)
            If (DateSerial(test_date.Year, test_date.Month, test_date.Day) = DateSerial(1, 1, 1)) Then Throw New WelbeToException(ERR.BTC.InfoCPL_Line_SUF_Format, line, suf.CSUFREGEX)
        End If
        If (FR.CTFT.Equals(suf.CSUFTYP)) Then
            ' For CTFT suffixes the value, upper-cased, must equal one of the CSUFOPCION entries
            ' that share the same CSUF.
            Dim jsonSUFOPCION = jsonSuf.FindAll(Function(o) o.CSUF = items(1))
            If (Not jsonSUFOPCION.Exists(Function(o) o.CSUFOPCION = items(2).ToUpper)) Then Throw New WelbeToException(ERR.BTC.InfoCPL_Line_SUF_No_Opcion_Exist, items(2).ToUpper, line)
        End If
    End Sub

    ''' <summary>
    ''' Checks a ZCP-coded value. Its CZCPTYP picks a fixed FR regex, an error text and a maximum
    ''' length; unknown types accept any text of up to one character. Unlike ValidateItem, the date
    ''' year is not split on spaces.
    ''' </summary>
    Private Sub ValidateZcpBbline(items() As String, zcps As List(Of ZCP), line As Integer)
        If (Not zcps.Exists(Function(i As ZCP) i.CZCP = items(1))) Then Throw New WelbeToException(ERR.BTC.InfoCPL_Line_Q_Sufijos_NE, line)
        Dim format As String
        Dim formatError As String
        Dim length As Long
        Dim zcp As ZCP = zcps.Find(Function(obj) obj.CZCP = items(1))
        Select Case zcp.CZCPTYP
            Case FR.CSUFTYPName
                length = 13
                format = FR.REGEX_TYPENAME
                formatError = ERR.BTC.CSUFTYPName_Invalid_Info
            Case FR.NumeroServicio
                length = 40
                format = FR.REGEX_CTTEL
                formatError = ERR.BTC.CTTEL_Invalid_Info
            Case FR.CTEL
                length = 1
                format = FR.REGEX_CTELYCTANT1
                formatError = ERR.BTC.CTELyCTANT1_Invalid_Info
            Case FR.FechaInvoice
                length = 10
                format = FR.REGEX_FECHA
                formatError = ERR.BTC.Fecha_Invalid_Info
            Case Else
                length = 1
                format = ".*"
                formatError = ERR.BTC.CTTEL_Invalid_Info
        End Select

        If (Not Regex.IsMatch(items(2), format)) Then Throw New WelbeToException(ERR.BTC.InfoCPL_Line_SUF_Format, line, formatError)
        If (items(2).Length > length) Then Throw New WelbeToException(ERR.BTC.InfoCPL_Line_SUF_Length, line, length)

        If (FR.FechaInvoice.Equals(zcp.CZCPTYP)) Then
            Dim day As String = items(2).Split("/")(0).PadLeft(2, "0")
            Dim month As String = items(2).Split("/")(1).PadLeft(2, "0")
            Dim year As String = items(2).Split("/")(2).PadLeft(4, "0")

            If (DateSerial(year, month, day) < DateSerial(1800, 1, 1) Or DateSerial(year, month, day) > DateSerial(3000, 12, 31)) Then Throw New WelbeToException(ERR.BTC.InfoCPL_Line_SUF_Format_DateSerial, line)
        End If
    End Sub

    Public Function GenerateQuerysInfoCPL(iddt As String, lv As ListView.ListViewItemCollection) As List(Of SqlClient.SqlCommand)
        Dim querys As New List(Of SqlClient.SqlCommand)
        Dim lLV As List(Of ListViewItem) = lv.Cast(Of ListViewItem)().ToList

        For Each item In lLV.GroupBy(Function(i As ListViewItem) i.SubItems(3).Text).Select(Function(i) i.Key)
            querys.Add(New SqlClient.SqlCommand(String.Format(FR.UpdateInfoCPLConsARTMCA, iddt, item, String.Join(FR.Quote_Separator, lLV.FindAll(Function(i As ListViewItem) i.SubItems(3).Text = item).Select(Function(i) i.SubItems(1).Text).Distinct()))))
        Next
        querys.Add(New SqlClient.SqlCommand(String.Format(FR.UpdateInfoCPLARTMCA, iddt, String.Join(FR.Quote_Separator, lLV.Select(Function(i) i.SubItems(3).Text).Distinct()))))
        For Each item In lv
            Dim cpl As New SqlClient.SqlCommand(String.Format(FR.UpdateInfoCPL,
                                     iddt,              ' ART
                                     item.SubItems(3).Text,    ' CART
                                     item.SubItems(1).Text,   ' CSUF
                                     item.SubItems(4).Text  ' CTOPER
                                     ))
            cpl.Parameters.AddWithValue("@MCPL", item.SubItems(2).Text.Replace(FR.Punto, FR.Coma)) ' ADATOMAXMIN
            querys.Add(cpl)
        Next

        Return querys
    End Function

    ''' <summary>
    ''' Adjustment lines need an article and a non-negative amount, and each article may appear
    ''' once. When isIncluir is False, the amount may not exceed the article's MARTFOB + MARTAJUINC;
    ''' for example, 100 and 20 allow up to 120.
    ''' </summary>
    Public Function ProcessAjustes(iddt As String, isIncluir As Boolean, lines() As String) As List(Of ListViewItem)
        Dim lARTs = bpw.QueryDB(Of ART)(String.Format(FR.QArts, iddt))

        Dim line As Integer = 1
        Dim lstLVs As New List(Of ListViewItem)
        Dim lv As ListViewItem
        For Each item In lines
            If (Not String.IsNullOrEmpty(item)) Then
                Dim items() As String
                If item.Contains(FR.Tab) Then
                    items = item.Split(vbTab)
                Else
                    items = item.Split(" ")
                End If

                If (items.Length <> 2) Then Throw New WelbeToException(ERR.BTC.Ajustes_Line_Format, line, ERR.BTC.AutoLiquidations_Line_Example)
                If (Not lARTs.Exists(Function(i) i.NARTEXT = items(0).PadLeft(4, "0"))) Then Throw New WelbeToException(ERR.BTC.AutoLiquidations_Line_NoArt, line)
                If (lstLVs.Exists(Function(i) i.Text = items(0).PadLeft(4, "0"))) Then Throw New WelbeToException(ERR.BTC.PacsDeOrigen_NoAllow_Repeated_Art, line)
                If (Not IsNumeric(items(1))) Then Throw New WelbeToException(ERR.BTC.Ajustes_Line_Cost_Format, line)
                If (Not Regex.IsMatch(items(1), FR.REGEX_AJU)) Then Throw New WelbeToException(ERR.BTC.Ajustes_Line_Cost_NoCorrectFormat, line)
                ' The comparison converts the text to a number and is reached only after the
                ' IsNumeric and REGEX_AJU checks.
                If (items(1) < 0) Then Throw New WelbeToException(ERR.BTC.Ajustes_Line_NonNegativeJust, line)

                If (Not isIncluir) Then
                    Dim artItem = lARTs.Find(Function(i) i.NARTEXT = items(0).PadLeft(4, "0"))
                    If (CDec(items(1)) > artItem.MARTFOB + artItem.MARTAJUINC) Then Throw New WelbeToException(ERR.BTC.Reglas_Ajustes_Cancelaciones, line)
                End If

                lv = New ListViewItem(items(0).PadLeft(4, "0"))
                lv.SubItems.Add(items(1))
                lv.SubItems.Add(lARTs.Find(Function(i) i.NARTEXT = items(0).PadLeft(4, "0")).NART)
                lstLVs.Add(lv)
            End If
            line += 1
        Next
        Return lstLVs
    End Function

    ''' <summary>
    ''' Produces one statement per row, from the template chosen by isIncluir. Pass the same flag
    ''' used in ProcessAjustes, because the amount cap was checked only when that flag was False.
    ''' </summary>
    Public Function GenerateQuerysAjustes(iddt As String, isIncluir As Boolean, lv As ListView.ListViewItemCollection) As List(Of String)
        Dim querys As New List(Of String)

        For Each item In lv
            If (isIncluir) Then
                querys.Add(String.Format(FR.UpdateAjustesIncluir,
                                         iddt,
                                         item.SubItems(2).Text,
                                         item.SubItems(1).Text.Replace(A_C.Punto, A_C.Coma)
                                         ))
            Else
                querys.Add(String.Format(FR.UpdateAjustesCancelar,
                                         iddt,
                                         item.SubItems(2).Text,
                                         item.SubItems(1).Text.Replace(A_C.Punto, A_C.Coma)
                                         ))
            End If
        Next

        Return querys
    End Function

    ''' <summary>
    ''' Net-weight lines need an article and a positive weight, and each article may appear once.
    ''' Articles whose CARTUNTDCL equals A_C.REG are rejected. Articles whose CARTUNTEST equals
    ''' A_C.REG are rejected when SBT rows for the same NART carry an ISBT other than A_C.REG.
    ''' </summary>
    Public Function ProcessPesoNeto(iddt As String, lines() As String) As List(Of ListViewItem)
        Dim lARTs = bpw.QueryDB(Of ART)(String.Format(FR.QArts, iddt))
        Dim lSBTs = bpw.QueryDB(Of SBT)(String.Format(FR.QUpdateSBTS, iddt))

        Dim line As Integer = 1
        Dim lstLVs As New List(Of ListViewItem)
        Dim lv As ListViewItem
        For Each item In lines
            If (Not String.IsNullOrEmpty(item)) Then
                Dim items() As String
                If item.Contains(FR.Tab) Then
                    items = item.Split(vbTab)
                Else
                    items = item.Split(" ")
                End If

                If (items.Length <> 2) Then Throw New WelbeToException(ERR.BTC.PesoNeto_Line_Format, line, ERR.BTC.PesoNeto_Line_Example)
                If (Not lARTs.Exists(Function(i) i.NARTEXT = items(0).PadLeft(4, "0"))) Then Throw New WelbeToException(ERR.BTC.AutoLiquidations_Line_NoArt, line)
                If (lstLVs.Exists(Function(i) i.Text = items(0).PadLeft(4, "0"))) Then Throw New WelbeToException(ERR.BTC.AutoLiquidations_Line_NoArt, line)
                If (Not IsNumeric(items(1))) Then Throw New WelbeToException(ERR.BTC.PesoNeto_Line_NoNumeric, line)
                If (Not Regex.IsMatch(items(1), FR.REGEX_PESONETO)) Then Throw New WelbeToException(ERR.BTC.PesoNeto_Line_Example, line)
                If (items(1) <= 0) Then Throw New WelbeToException(ERR.BTC.PesoNeto_Line_NoNegativo, line)
                If (A_C.REG.Equals(lARTs.Find(Function(i) i.NARTEXT = items(0).PadLeft(4, "0"))?.CARTUNTDCL)) Then Throw New WelbeToException(ERR.BTC.PesoNeto_Line_NOART_REG, items(0).PadLeft(4, "0"), line)
                Dim _NART As String = lARTs.Find(Function(i) i.NARTEXT = items(0).PadLeft(4, "0")).NART
                If (A_C.REG.Equals(lARTs.Find(Function(i) i.NARTEXT = items(0).PadLeft(4, "0"))?.CARTUNTEST)) AndAlso
                   lSBTs.Exists(Function(i) i.ISBT <> A_C.REG AndAlso i.NART = _NART) Then
                    ' This exception carries the padded article but not the line number.
                    Throw New WelbeToException(ERR.BTC.PesoNeto_Line_NOART_SBT, items(0).PadLeft(4, "0"))
                End If

                ' Sub-items read by GenerateQuerysPesoNeto: 0 article, 1 weight as typed, 2 NART.
                lv = New ListViewItem(items(0).PadLeft(4, "0"))
                lv.SubItems.Add(items(1))
                lv.SubItems.Add(_NART)
                lstLVs.Add(lv)
            End If
            line += 1
        Next
        Return lstLVs
    End Function

    ''' <summary>
    ''' Articles whose CARTUNTEST is A_C.REG get UpdatePesoNetoSBTs, with the weight converted by
    ''' StringToNumDatabase(2). All other articles get UpdatePesoNeto, with A_C.Punto replaced by
    ''' A_C.Coma.
    ''' </summary>
    Public Function GenerateQuerysPesoNeto(iddt As String, lv As ListView.ListViewItemCollection) As List(Of String)
        Dim querys As New List(Of String)
        Dim lARTs = bpw.QueryDB(Of ART)(String.Format(FR.QArts, iddt))
        bpw.QueryDB(Of SBT)(String.Format(FR.QSBTs, iddt))

        For Each item In lv
            If (lARTs.Exists(Function(i) i.NART = item.SubItems(2).Text AndAlso
                                         i.CARTUNTEST = A_C.REG)) Then
                querys.Add(String.Format(FR.UpdatePesoNetoSBTs, iddt, item.SubItems(2).Text, item.SubItems(1).Text.ToString().StringToNumDatabase(2)))
            Else
                querys.Add(String.Format(FR.UpdatePesoNeto, iddt, item.SubItems(2).Text, item.SubItems(1).Text.Replace(A_C.Punto, A_C.Coma)))
            End If
        Next

        Return querys
    End Function

    ''' <summary>
    ''' DVD lines are split only on tabs and have three or four fields: article, a DOC code valid at
    ''' OperationDate, and a type that must be FR.REG or FR.CSUFTYPName. With FR.REG, the fourth
    ''' field is required, must be at most 39 characters and must match REGEX_NCO. With the other
    ''' type, any fourth field is ignored.
    ''' </summary>
    Public Function ProcessInfoDVD(iddt As String, OperationDate As Date, lines() As String) As List(Of ListViewItem)
        Dim lARTs = bpw.QueryDB(Of ART)(String.Format(FR.QArts, iddt))
        Dim lDOCs = bpw.QueryDB(Of DOC)(String.Format(FR.QDOCs, OperationDate.ToIso))

        Dim line As Integer = 1
        Dim lstLVs As New List(Of ListViewItem)
        Dim lv As ListViewItem
        For Each item In lines
            If (Not String.IsNullOrEmpty(item)) Then
                Dim items() As String = item.Split(vbTab)

                If (items.Length <> 3 AndAlso items.Length <> 4) Then Throw New WelbeToException(ERR.BTC.InfoDVD_Line_Format, line, ERR.BTC.AutoLiquidations_Line_Example)
                If (Not lARTs.Exists(Function(i) i.NARTEXT = items(0).PadLeft(4, "0"))) Then Throw New WelbeToException(ERR.BTC.AutoLiquidations_Line_NoArt, line)
                If (Not lDOCs.Exists(Function(i) i.CDOC = items(1))) Then Throw New WelbeToException(ERR.BTC.InfoDVD_Line_DOCNE, line)
                If (items(2) <> FR.REG AndAlso items(2) <> FR.CSUFTYPName) Then Throw New WelbeToException(ERR.BTC.InfoDVD_Line_CTIPO, line)
                Dim Obser As String = A_C.TraeNada
                If (items(2) = FR.REG) Then
                    If (items.Length <> 4) Then Throw New WelbeToException(ERR.BTC.InfoDVD_Line_Format, line, ERR.BTC.AutoLiquidations_Line_Example)
                    If (items(3).Length > 39) Then Throw New WelbeToException(ERR.BTC.InfoDVD_NCO_TOO_LONG, line, ERR.BTC.AutoLiquidations_Line_Example)
                    If (Not Regex.IsMatch(items(3), FR.REGEX_NCO)) Then Throw New WelbeToException(ERR.BTC.InfoCPL_Line_SUF_Format, line, ERR.BTC.InfoDVD_No_Validic)
                    Obser = items(3)
                End If

                ' Sub-items read by GenerateQuerysInfoDOC: 0 article, 1 DOC code, 2 type, 3 text
                ' (A_C.TraeNada when not given), 4 NART.
                lv = New ListViewItem(items(0).PadLeft(4, "0"))
                lv.SubItems.Add(items(1).ToUpper)
                lv.SubItems.Add(items(2).ToUpper)
                lv.SubItems.Add(Obser.ToUpper)
                lv.SubItems.Add(lARTs.Find(Function(i) i.NARTEXT = items(0).PadLeft(4, "0")).NART)
                lstLVs.Add(lv)
            End If
            line += 1
        Next
        Return lstLVs
    End Function

    ''' <summary>
    ''' Follows the same order as GenerateQuerysInfoCPL. First, one statement for each NART
    ''' (sub-item 4) lists its distinct DOC codes. Then one statement covers all NARTs. Then each
    ''' row adds an UpdateInfoDoc statement.
    ''' </summary>
    Public Function GenerateQuerysInfoDOC(iddt As String, lv As ListView.ListViewItemCollection) As List(Of String)
        Dim querys As New List(Of String)
        Dim lLV As List(Of ListViewItem) = lv.Cast(Of ListViewItem)().ToList

        For Each item In lLV.GroupBy(Function(i As ListViewItem) i.SubItems(4).Text).Select(Function(i) i.Key)
            querys.Add(String.Format(FR.UpdateInfoDVDCONSARTMCA, iddt, item, String.Join(FR.Quote_Separator, lLV.FindAll(Function(i As ListViewItem) i.SubItems(4).Text = item).Select(Function(i) i.SubItems(1).Text).Distinct())))
        Next
        querys.Add(String.Format(FR.UpdateInfoDVDARTMCA, iddt, String.Join(FR.Quote_Separator, lLV.Select(Function(i) i.SubItems(4).Text).Distinct())))
        For Each item In lv
            querys.Add(String.Format(FR.UpdateInfoDoc,
                                     iddt,              ' ART
                                     item.SubItems(4).Text,    ' CDOC
                                     item.SubItems(1).Text,    ' CVOLV
                                     item.SubItems(2).Text,   ' CTOPER
                                     item.SubItems(3).Text  ' NCONSEC
                                     ))
        Next

        Return querys
    End Function

End Class
