' Validates the subitem (SBT) and cancellation (DCN) records parsed for an article, and checks
' tariff position codes. VerificarSubitems and VerificarCancelaciones read and edit the shared
' IniFile record list and the article's own fields, and record problems through AddError keyed by
' the article's item number. VerificarCancelaciones first calls CancelaItems, which finds the
' destination's STA row valid on the operation date and compares its codes with PTR codes, loading
' lstPTR when it is empty. Suffix strings go through ValidateSufixes and its A and Z helpers.
' Tariff positions are normalized, format-checked and checked against a weighted check letter;
' only this path throws, and its caller turns the exception into an error.
Imports DraftReader.Model
Imports System.Linq.Expressions
Imports System.Text.RegularExpressions
Partial Public MustInherit Class SIMFileReader

#Region "Verificaciones"

    Public Sub VerificarSubitems(article As IniFile)
        'Verificar si el artículo ISBT = 3 | 7
        Dim indicator As IndicatorsEnum = IndicatorsEnum.FromKey(GeaDestination.ISBT)
        ' With a Forbidden indicator, every SBT record is dropped from IniFile and no error is
        ' raised.
        If IndicatorsEnum.Forbidden.Key.Equals(indicator.Key) Then
            IniFile.RemoveAll(Function(r) r.IsSBT)

        Else
            'Obtener subtems desordenados, los cuales están identificados en IsSBT=true        
            Dim lstSorted As List(Of IniFile) = IniFile.Where(Function(r) r.IsSBT).OrderBy(Function(d) d.NumberOfBlock).ToList()

            'Importar tabla SBT
            If IndicatorsEnum.Required.Key.Equals(indicator.Key) AndAlso lstSorted.Count = 0 Then
                ' Returning here leaves CARTSBITEM on the article. Zero subitems under any other
                ' non-Forbidden indicator falls through to the multi-subitem branch below.
                Me.AddError(article.ItemNumber, "", "Es obligatorio informar la tabla SBT")
                Return
            End If

            ' Above 300 subitems only this error is added: no per-subitem checks run and
            ' CARTSBITEM stays on the article.
            If lstSorted.Count > 300 Then
                Me.AddError(article.ItemNumber, "", "Los Subitems informados no pueden ser mas de 300")
            ElseIf lstSorted.Count = 1 Then
                ' With a single subitem, fields are read from that one record. The branch runs
                ' only when both ISBT and NART exist.
                Dim FieldCSBTSVL As FieldIniStructure = Me.GetItem(lstSorted(0), "CSBTSVL")
                Dim FieldISBT As FieldIniStructure = Me.GetItem(lstSorted(0), "ISBT")
                Dim FieldNART As FieldIniStructure = Me.GetItem(lstSorted(0), "NART")
                Dim FieldIEXT As FieldIniStructure = Me.GetItem(lstSorted(0), "IEXT")

                ' Si informa un solo subitem, se informan los tres campos: NART ISBT CSBTSVL.
                If FieldISBT IsNot Nothing And FieldNART IsNot Nothing Then
                    'El subitem debe ser cero
                    If Not FieldISBT.Value.Equals("0000") Then
                        ' A lone subitem must be numbered "0000", while multiple subitems are
                        ' numbered from "0001" upward.
                        Dim err As String = String.Format("Si se declara un solo subitem, debe informar ISBT=0000. Línea Nº '{0}', tabla '{1}', campo '{2}'",
                                                          FieldISBT?.NumberOfLine, FieldISBT?.Table, FieldISBT?.Field)
                        Me.AddError(article.ItemNumber, "Verificando subitems", err)
                    End If

                    'El número de subitem debe ser el mismo que figura en el NART de NARTAPU
                    If Not FieldNART.Value.Equals(article.ItemNumber.ToString.PadLeft(4, "0"c)) Then
                        ' NART is compared with the item number left-padded to four digits, so
                        ' item 7 needs "0007".
                        Me.AddError(article.ItemNumber, "", ErrFieldInvalid(FieldNART))
                    End If

                    ' Si solo informa 1 subitem: si se informan los campos QSBTUNTDCL QSBTDE QSBTUNTEST, ya no debe informar el campo IEXT = blanco. 
                    If InformoCamposNoPermitidosParaUnSoloSubitem(lstSorted(0)) Then
                        ' InformoCamposNoPermitidosParaUnSoloSubitem decides the case. The line
                        ' number and table in the message come from the ISBT field.
                        Dim err As String = String.Format("Si se declara un solo subitem, no debe informarse el campo 'QSBTUNTDCL'. Línea Nº '{0}', tabla '{1}'",
                                                          FieldISBT?.NumberOfLine, FieldISBT?.Table)
                        Me.AddError(article.ItemNumber, "Verificando subitems", err)
                    End If

                    'VALIDO SUFIJOS
                    If Not lstSorted(0).Fields.Count = 2 AndAlso FieldCSBTSVL IsNot Nothing Then
                        ' Suffixes are checked only when the record has other than two fields and
                        ' carries CSBTSVL.
                        If StringContains(FieldCSBTSVL?.Value, "-") Then
                            If Not ValidateSufixes(FieldCSBTSVL?.Value) Then
                                ' An invalid suffix list here discards every SBT record. The
                                ' multi-subitem branch instead only blanks that subitem's CSBTSVL.
                                IniFile.RemoveAll(Function(r) r.IsSBT)
                            End If
                        Else
                            Me.AddError(article.ItemNumber, "", String.Format("Los sufijos deben informarse separados por un guión. Línea {0}", lstSorted(0).NumberOfLine))
                        End If
                    End If

                    'El único subitem no debe venir cancelado
                    article.Fields.Remove(article.Fields.Find(Function(r) r.Field = "CARTSBITEM"))

                Else
                    ' In this case CARTSBITEM is not removed, because the removal sits inside the
                    ' branch above.
                    Me.AddError(article.ItemNumber, "", "Si se informa un solo subitem, se deben informar los campos NART, ISBT y CSBTSVL.")
                End If

            Else
                ' Records are ordered by NumberOfBlock, so ISBT must read "0001", "0002", … in
                ' block order. With zero subitems the loop does nothing and CARTSBITEM is still
                ' removed after it.
                Dim expectedNumberOfsubitem As Long = 1
                ' When the article carries NARTAPU, each subitem must carry ISBTREF.
                Dim FieldNARTAPU As FieldIniStructure = Me.GetItem(article, "NARTAPU")

                For Each subitem In lstSorted
                    Dim FieldMSBTFOB As FieldIniStructure = Me.GetItem(subitem, "MSBTFOB")
                    Dim FieldMSBTUNITAR As FieldIniStructure = Me.GetItem(subitem, "MSBTUNITAR")
                    Dim FieldQSBTUNTDCL As FieldIniStructure = Me.GetItem(subitem, "QSBTUNTDCL")
                    Dim FieldQSBTDE As FieldIniStructure = Me.GetItem(subitem, "QSBTDE")
                    Dim FieldQSBTUNTEST As FieldIniStructure = Me.GetItem(subitem, "QSBTUNTEST")
                    Dim FieldCSBTSVL As FieldIniStructure = Me.GetItem(subitem, "CSBTSVL")
                    Dim FieldISBT As FieldIniStructure = Me.GetItem(subitem, "ISBT")
                    Dim FieldCSBTCODEAN As FieldIniStructure = Me.GetItem(subitem, "CSBTCODEAN")
                    Dim FieldNART As FieldIniStructure = Me.GetItem(subitem, "NART")
                    Dim FieldIEXT As FieldIniStructure = Me.GetItem(subitem, "IEXT")
                    Dim FieldISBTREF As FieldIniStructure = Me.GetItem(subitem, "ISBTREF")

                    ' The first missing or out-of-sequence ISBT ends the loop. For ISBT values
                    ' 0001, 0003, 0004, the second record errors and the third is neither checked
                    ' nor priced.
                    If FieldISBT Is Nothing OrElse Not FieldISBT.Value.Equals(expectedNumberOfsubitem.ToString.PadLeft(4, "0"c)) Then
                        Me.AddError(article.ItemNumber, "", If(FieldISBT Is Nothing, ErrRequired("ISBT", subitem.NameOfTable), ErrFieldInvalid(FieldISBT)))
                        Exit For
                    ElseIf FieldNART Is Nothing Then
                        ' A missing NART and a NART that differs from the padded item number give
                        ' different errors. Neither stops the loop.
                        Me.AddError(article.ItemNumber, "", ErrRequired("NART", subitem.NameOfTable))
                    ElseIf Not FieldNART.Value.Equals(article.ItemNumber.ToString.PadLeft(4, "0"c)) Then
                        Me.AddError(article.ItemNumber, "", ErrFieldInvalid(FieldNART))
                    End If

                    ' This check runs even when the NART check above failed, so one subitem can
                    ' collect several errors.
                    If FieldNARTAPU IsNot Nothing AndAlso FieldISBTREF Is Nothing Then
                        Me.AddError(article.ItemNumber, "", "Debe informar el campo ISBTREF indicando el Subítem de la SIMI que cancela")
                    End If

                    'VALIDO SUFIJOS
                    If StringContains(FieldCSBTSVL?.Value, "-") Then
                        ' CSBTSVL keeps its value only if it contains a hyphen and every suffix
                        ' validates. Otherwise it is blanked without an error.
                        If Not ValidateSufixes(FieldCSBTSVL?.Value) Then
                            FieldCSBTSVL.Value = String.Empty
                        End If
                    Else
                        ' This guard is needed because FieldCSBTSVL may be Nothing when the
                        ' subitem omits CSBTSVL.
                        If FieldCSBTSVL IsNot Nothing Then
                            FieldCSBTSVL.Value = String.Empty
                        End If
                    End If

                    'Calculo el precio unitario
                    'Ejemplo: (1000 / 25) = 40    MSBTFOB / QSBTUNTDCL
                    If FieldMSBTFOB IsNot Nothing AndAlso FieldQSBTUNTDCL IsNot Nothing AndAlso Not String.IsNullOrEmpty(FieldQSBTUNTDCL.Value) AndAlso FieldQSBTUNTDCL.Value.StringToNum(2) <> 0 Then

                        ' The unit price is MSBTFOB divided by QSBTUNTDCL, both parsed with
                        ' StringToNum(2), and the quotient is re-parsed with StringToNum(4). For
                        ' example, 100 / 8 gives 12.5. The non-zero guard above prevents a
                        ' division by zero.
                        If FieldMSBTUNITAR Is Nothing Then
                            ' The new field copies the subitem's table, item number and block, so
                            ' GetItem finds it like an informed field.
                            subitem.Fields.Add(New FieldIniStructure() With {
                                                                    .Field = "MSBTUNITAR",
                                                                    .Table = subitem.NameOfTable,
                                                                    .ItemNumber = subitem.ItemNumber,
                                                                    .NumberOfBlock = subitem.NumberOfBlock,
                                                                    .Value = (FieldMSBTFOB.Value.StringToNum(2) / FieldQSBTUNTDCL.Value.StringToNum(2)).ToString.StringToNum(4)})
                        Else
                            ' Any MSBTUNITAR the file informed is overwritten with the computed
                            ' price.
                            FieldMSBTUNITAR.Value = (FieldMSBTFOB.Value.StringToNum(2) / FieldQSBTUNTDCL.Value.StringToNum(2)).ToString.StringToNum(4)
                        End If
                    End If

                    ' This is reached only when ISBT matched, because a mismatch exits the loop
                    ' before the increment.
                    expectedNumberOfsubitem += 1
                Next
                'El único subitem no debe venir cancelado porque la SIMI viene cancelando uno
                article.Fields.Remove(article.Fields.Find(Function(r) r.Field = "CARTSBITEM"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Verifica que todos los subitem del artículo enviado se encuentren cancelados
    ''' o idnicados para ser cancelados en ítems de factura de importación definitiva/courier
    ''' </summary>
    ''' <param name="ista">Indicador de factura definitiva.</param>
    ''' <returns>Verdadero si todos los subitems se encuentran cancelados y false en caso contrario.</returns>
    Public Function CancelaItems(ista As String) As Boolean
        ' Versión en error: 34334
        ' Versión anterior: 28293
        ' Versión corregida: 39923
        Dim FechaOperacion As Date = db.GetOperationDate()
        ' The query selects STA rows whose window holds the operation date (DSTAEFF inclusive,
        ' DSTAFIN exclusive), then takes the first row with the requested ISTA.
        Dim objSTA As STA = db.QueryDB(Of STA)(String.Format("Select * from STA where DSTAEFF<= '{0}' AND DSTAFIN > '{0}'", FechaOperacion.ToIso())).Find(Function(r) r.ISTA = ista)
        ' An unknown or expired ISTA means the destination cancels nothing.
        If objSTA Is Nothing Then Return False
        ' Called on its own (UpdateCsv), before ChargeData has read the PTR codes.
        If lstPTR.Count = 0 Then lstPTR = db.QueryDB(Of PTR)("select * from PTR")
        ' Each code is the CPTRNAT of the first PTR row with the given CTPT and APTR pair.
        Dim CPTRNAT_ZFREG As String = lstPTR.FirstOrDefault(Function(r) r.CTPT = "ESN" And r.APTR = 3)?.CPTRNAT
        Dim CPTRNAT_AFUERIS As String = lstPTR.FirstOrDefault(Function(r) r.CTPT = "TABON" And r.APTR = 1)?.CPTRNAT
        Dim CPTRNAT_INGRES_TIPEMS As String = lstPTR.FirstOrDefault(Function(r) r.CTPT = "TIPEMS" And r.APTR = 3)?.CPTRNAT
        Dim CPTRNAT_EXPOR_TIPEMS As String = lstPTR.FirstOrDefault(Function(r) r.CTPT = "TIPEMS" And r.APTR = 2)?.CPTRNAT

        ' The result is True when the ZFREG code equals CSTASUSPEN, CSTASUSTRS or CSTADEPALM. It
        ' is also True when CSTAREGZF equals the AFUERIS code and CSTATIPZF equals either TIPEMS
        ' code. Every other case returns False.
        Dim respuesta As Boolean = False
        ' Simplemente evaluo que la aduana actual sea de salida o la de ingreso sea la misma que la de egreso.
        If CPTRNAT_ZFREG.Equals(objSTA.CSTASUSPEN) Then
            respuesta = True
        ElseIf CPTRNAT_ZFREG.Equals(objSTA.CSTASUSTRS) Then
            respuesta = True
        ElseIf CPTRNAT_ZFREG.Equals(objSTA.CSTADEPALM) Then
            'SI CUMPLE ESTA CONDICION ESTA CANCELADO
            respuesta = True
        ElseIf CPTRNAT_AFUERIS.Equals(objSTA.CSTAREGZF) Then
            ' If CSTAREGZF matches but CSTATIPZF matches neither TIPEMS code, the result stays
            ' False.
            If CPTRNAT_EXPOR_TIPEMS.Equals(objSTA.CSTATIPZF) Then
                respuesta = True
            ElseIf CPTRNAT_INGRES_TIPEMS.Equals(objSTA.CSTATIPZF) Then
                respuesta = True
            End If
        End If
        Return respuesta

    End Function

    Public Sub VerificarCancelaciones(article As IniFile)
        ' The destination indicator is read from the ISTA field of the DDT record assigned to DDT.
        Dim item As FieldIniStructure = IniFile.Find(Function(r) r.NameOfTable.Equals("DDT") And r.AsignedTo = "DDT").Fields.Find(Function(r) r.Field = "ISTA")
        Dim lstSorted As List(Of IniFile) = IniFile.Where(Function(r) r.NameOfTable.Equals("DCN")).OrderBy(Function(d) d.NumberOfBlock).ToList()
        ' CancelaItems decides whether DCN records are allowed at all.
        Dim HasManifest As Boolean = CancelaItems(item.Value)
        If Not HasManifest AndAlso lstSorted.Count > 0 Then
            ' DCN records on a destination that cancels nothing produce this error and are then
            ' removed in the Else branch below.
            Me.AddError(article.ItemNumber, "-9999", "Esta destinación no cancela ítems. No debe informar registros de la tabla DCN")
        End If

        If HasManifest Then
            For Each rec As IniFile In lstSorted
                Dim FieldNDCNART As FieldIniStructure = Me.GetItem(rec, "NDCNART")
                Dim FieldIDCNAPU As FieldIniStructure = Me.GetItem(rec, "IDCNAPU")
                Dim FieldNDCNARTAPU As FieldIniStructure = Me.GetItem(rec, "NDCNARTAPU")
                Dim FieldNDCNSBTAPU As FieldIniStructure = Me.GetItem(rec, "NDCNSBTAPU")
                Dim FieldQDCNAPU As FieldIniStructure = Me.GetItem(rec, "QDCNAPU")
                Dim FieldCDCNEXPEDT As FieldIniStructure = Me.GetItem(rec, "CDCNEXPEDT")
                Dim FieldNDCNORDEN As FieldIniStructure = Me.GetItem(rec, "NDCNORDEN")
                Dim FieldCDCNRESOL As FieldIniStructure = Me.GetItem(rec, "CDCNRESOL")
                Dim FieldCDCNEXPAPU As FieldIniStructure = Me.GetItem(rec, "CDCNEXPAPU")
                Dim FieldCDCNNCM As FieldIniStructure = Me.GetItem(rec, "CDCNNCM")
                Dim FieldIDCNESPNCE As FieldIniStructure = Me.GetItem(rec, "IDCNESPNCE")
                FieldCDCNNCM = Me.GetItem(rec, "CDCNNCM")

                If FieldNDCNART Is Nothing Then
                    Me.AddError(article.ItemNumber, "", ErrRequired("NDCNART", "DCN"))
                End If

                ' Each DCN record checked here ends up with NDCNORDEN, defaulting to "0" when
                ' absent.
                If FieldNDCNORDEN Is Nothing Then
                    rec.Fields.Add(New FieldIniStructure() With {
                                   .Field = "NDCNORDEN",
                                   .Table = rec.NameOfTable,
                                   .ItemNumber = rec.ItemNumber,
                                   .NumberOfBlock = rec.NumberOfBlock,
                                   .Value = "0"})
                End If

                ' When any loaded STA has ISTA AR028, WasInformed must report IDCNAPU for this
                ' item. The check repeats per DCN record, so one missing value can add one error
                ' per record.
                If Me.lstSTA.Exists(Function(z) z.ISTA = $"AR028") Then
                    If WasInformed("IDCNAPU", article.ItemNumber) Then
                        'no validamos nada. bien informado
                    Else
                        Me.AddError(article.ItemNumber, "", ErrRequired("IDCNAPU", rec.NameOfTable))
                    End If
                End If

                ' NDCNART must equal the four-digit padded item number, as NART does for subitems.
                If FieldNDCNART IsNot Nothing AndAlso Not FieldNDCNART.Value.Equals(article.ItemNumber.ToString.PadLeft(4, "0"c)) Then
                    Me.AddError(article.ItemNumber, "", ErrFieldInvalid(FieldNDCNART))
                End If

                If FieldIDCNESPNCE IsNot Nothing Then
                    ' A format failure raises ApplicationException, and its message ("83 …" or "84
                    ' …") becomes the item's error.
                    Try
                        CheckNomenclatureFormat(FieldIDCNESPNCE?.Value)
                    Catch ex As ApplicationException
                        Me.AddError(article.ItemNumber, "", ex.Message)
                    End Try
                End If

                ' IDCNAPU must be 16 characters: five digits, four alphanumerics, six digits and
                ' one letter, e.g. "12345AB12123456X". A mismatch is tolerated when WasInformed
                ' reports CDCNNCM for the item.
                If FieldIDCNAPU IsNot Nothing AndAlso Not Regex.IsMatch(FieldIDCNAPU.Value, "^[0-9]{5}[0-9a-zA-Z]{4}[0-9]{6}[a-zA-Z]{1}$") Then
                    If WasInformed("CDCNNCM", article.ItemNumber) Then
                        'no validamos nada. bien informado
                    Else
                        Me.AddError(article.ItemNumber, "", ErrFieldInvalid(FieldIDCNAPU))
                    End If
                End If
            Next

        Else
            ' Without cancellations, every DCN record is dropped, after any error above was
            ' recorded.
            Me.IniFile.RemoveAll(Function(x) x.NameOfTable = "DCN")
        End If

    End Sub

#End Region

#Region "Funciones de validación"

    ''' <summary>
    ''' Returns True when each hyphen-separated suffix is well formed. Blank pieces are skipped, and
    ''' the loop stops at the first bad one.
    ''' </summary>
    Private Function ValidateSufixes(psufixes As String) As Boolean
        Dim sufixes() As String = psufixes.Split(New Char() {"-"c}, StringSplitOptions.RemoveEmptyEntries)
        Dim Corrupted As Boolean = False
        For Each sufix As String In sufixes
            If Not String.IsNullOrEmpty(sufix?.Trim) Then
                ' The first character chooses the rule. Text from the third character on goes to
                ' the A or Z parser, so "A1(TEXT)" passes "(TEXT)".
                Select Case sufix.Substring(0, 1)
                    Case "A"
                        ' A suffix of exactly two characters passes an empty string, which both
                        ' parsers reject. A one-character "A" or "Z" is accepted.
                        Corrupted = If(sufix.Length >= 2, Not Me.ParseRespSVLA(sufix.Substring(2)), False)
                    Case "Z"
                        Corrupted = If(sufix.Length >= 2, Not Me.ParseRespSVLZ(sufix.Substring(2)), False)
                    Case Else
                        ' Other suffixes must have four characters, with the last two numeric and
                        ' between 0 and 99. "EA05" passes and "EA5X" fails. OrElse keeps the
                        ' numeric comparison from running on non-numeric text.
                        Corrupted = If(sufix.Length <> 4 OrElse Not IsNumeric(sufix.Substring(2, 2)) OrElse (sufix.Substring(2, 2) < 0 OrElse sufix.Substring(2, 2) > 99), True, False)
                End Select
            End If
            ' Corrupted is overwritten on each pass, so the loop must exit as soon as it turns
            ' True.
            If Corrupted Then Exit For
        Next
        Return Not Corrupted
    End Function

    Private Function ParseRespSVLA(pRta As String) As Boolean
        ' An A response must be enclosed in parentheses, e.g. "(TEXT)".
        If Not pRta.StartsWith("(") OrElse Not pRta.EndsWith(")") Then
            Return False
        End If
        ' Once parentheses and hyphens are stripped, the rest must be non-blank and at most 100
        ' characters.
        pRta = pRta.Replace("(", "")
        pRta = pRta.Replace(")", "")
        pRta = pRta.Replace("-", "")
        If Trim(pRta) = "" Or Len(pRta) > 100 Then
            Return False
        End If
        pRta = FiltraChars(pRta, "")

        Return True
    End Function

    Private Function ParseRespSVLZ(pRta As String) As Boolean
        ' Parentheses are optional for Z. After stripping them, the text must be one to six
        ' characters.
        pRta = pRta.Replace("(", "")
        pRta = pRta.Replace(")", "")
        pRta = pRta.Replace("-", "")

        If Trim(pRta) = "" Or Len(pRta) > 6 Then
            Return False
        End If

        ' "(123)" passes, while "(12.5)" is numeric but fails the comma and dot check below.
        If Not IsNumeric(pRta) Then
            Return False
        End If

        'ES INTEGER, VALIDO QUE NO TENGA PUNTOS O COMAS
        If StringContains(pRta, ",") Or StringContains(pRta, ".") Then
            ' This rejects decimal forms that IsNumeric accepts, so only whole numbers pass.
            Return False
        End If

        Return True
    End Function

#End Region

#Region "Validación de la c o d i f i c a c i ó n   d e   m e r c a d e r í a s"

    ''' <summary>
    ''' Throws ApplicationException with code 83 for an empty or malformed position, and code 84 for
    ''' a wrong check letter.
    ''' </summary>
    Public Sub CheckNomenclatureFormat(ByVal Position As String)
        If String.IsNullOrEmpty(Position) Then
            Throw New ApplicationException("83 - Formato inválido de la posición arancelaria")
        End If

        If Position?.Length = 12 Then
            Dim empty As String = Position
            Position = $"{empty.Substring(0, 4)}.{empty.Substring(4, 2)}.{empty.Substring(6, 2)}.{empty.Substring(8, 4)}"
        End If

        If Not Regex.IsMatch(Position, "^[0-9]{4}\.[0-9]{2}\.[0-9]{2}\.[0-9]{3}[A-Z]{1}$") Then
            Throw New ApplicationException("83 - Formato inválido de la posición arancelaria")
        End If

        If Not CheckNomenclatureDigit(Position) Then
            Throw New ApplicationException("84 - Dígito verificador inválido de la posición arancelaria.")
        End If
        Return
    End Sub

    ''' <summary>
    ''' The check letter is the weighted sum of the digits, taken modulo the 23-letter alphabet.
    ''' "0000.00.00.001C" gives 1 × 2 = 2, which selects "C", so it is valid.
    ''' </summary>
    Public Shared Function CheckNomenclatureDigit(ByVal Position As String) As Boolean
        '  Verifica el dígito verificador de la posición arancelaria veriifcar
        Dim values As List(Of Integer) = New List(Of Integer) From {31, 29, 19, 17, 13, 11, 9, 7, 5, 3, 2, 1}
        ' The index into this string is the sum modulo its length (23).
        Dim str As String = "ABCDEFGHJKLMNPQRTUVWXYZ"
        Dim num As Integer = 0
        Dim num1 As Integer = 0
        Dim str1 As String = Position.Substring(0, Position.Length - 1)
        Dim str2 As String = Position.Substring(Position.Length - 1)
        For Each chr As Char In str1
            If Not chr = "." Then
                ' Subtracting 48 turns a digit character into its value. With eleven digits only
                ' the first eleven weights (31 through 2) are used.
                num = num + (AscW(chr) - 48) * values(num1)
                num1 = num1 + 1

            End If
        Next
        ' For "0100.00.00.000?", the sum is 1 × 29 = 29, and 29 mod 23 = 6 selects "G".
        Dim num2 As Integer = num Mod str.Length
        Return str2 = str.Substring(num2, 1)
    End Function

#End Region

End Class
