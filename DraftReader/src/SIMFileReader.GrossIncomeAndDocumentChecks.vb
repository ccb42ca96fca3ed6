' Validates and normalises INI-style table blocks held in the shared IniFile list, after they have
' been read from a draft. Each method picks blocks by NameOfTable, by whether AsignedTo contains
' "DDT" (header) or "ART" (article), and by NumberOfBlock order, then fetches fields with GetItem.
' Problems are reported through AddError, using the ErrRequired and ErrFieldInvalid messages. Some
' checks also change the data: they pad values, blank them, add missing fields, or remove CIB and
' DIB blocks that do not apply. Field values are checked against lookup collections on the class
' (dicJRD, lstPTR, dicPAY, dicUMM, dicDOC), which must be filled before these methods run.
Imports DraftReader.Model
Imports Newtonsoft.Json

Partial Public MustInherit Class SIMFileReader

#Region "IniFile"

    ''' <summary>
    ''' Whether CIB and DIB blocks are allowed comes from the STA row valid on OperationDate for the
    ''' ISTA value in the DDT block. Only that row's CSTAINGBT matters: "N" means the blocks are
    ''' dropped, and any other value means they are validated.
    ''' </summary>
    Public Sub VerificarIngresosBrutos()
        ' Single quotes in the ISTA value are doubled before it goes into the SQL literal. Only
        ' the first returned row is used, and if no row is returned the result is Nothing.
        Dim lista = db.QueryDB(Of STA)(String.Format("Select * from STA where DSTAEFF<= '{0}' AND DSTAFIN > '{0}' AND ISTA='{1}'",
                                                         OperationDate.ToIso, IniFile.Find(Function(d) d.NameOfTable = "DDT").
                                                         Fields.Find(Function(r) r.Field.Equals("ISTA"))?.Value?.Replace("'", "''"))).FirstOrDefault?.CSTAINGBT


        ' With no matching STA row, the code takes the same path as an explicit "N", so the CIB
        ' and DIB blocks are removed.
        If lista Is Nothing Then lista = "N"

        If Not lista.Equals("N") Then
            ' If there is more than one CIB block, only the single error is raised and none of the
            ' CIB fields are checked. If there are none, nothing is checked or removed.
            Dim lstCIB = IniFile.Where(Function(r) r.NameOfTable.Equals("CIB") And r.AsignedTo.Contains("DDT")).OrderBy(Function(d) d.NumberOfBlock).ToList
            If lstCIB.Count > 1 Then
                AddError(0, "", String.Format("Solo debe informar una tabla {0}", "CIB"))
            ElseIf lstCIB.Count > 0 Then
                Dim CCIBEXENTO = GetItem(lstCIB(0), "CCIBEXENTO")
                Dim CCIBINSCON = GetItem(lstCIB(0), "CCIBINSCON")

                If CCIBEXENTO Is Nothing Then
                    AddError(0, "", ErrRequired({"CCIBEXENTO", lstCIB(0).NameOfTable}))
                Else
                    If Not (CCIBEXENTO.Value = "S" Or CCIBEXENTO.Value = "E" Or CCIBEXENTO.Value = "N") Then
                        AddError(CCIBEXENTO.ItemNumber, "", ErrFieldInvalid(CCIBEXENTO))
                    End If
                End If
                ' When CCIBEXENTO is missing, the null-conditional gives Nothing, and Nothing =
                ' "N" is False in VB. So a missing CCIBEXENTO still requires CCIBINSCON. If
                ' CCIBEXENTO is "N", an existing CCIBINSCON is blanked instead of being checked.
                If CCIBEXENTO?.Value = "N" Then
                    If Not CCIBINSCON Is Nothing Then
                        CCIBINSCON.Value = String.Empty
                    End If
                Else
                    If CCIBINSCON Is Nothing Then
                        AddError(0, "", ErrRequired({"CCIBINSCON", lstCIB(0).NameOfTable}))
                    Else
                        If Not (CCIBINSCON.Value = "S" Or CCIBINSCON.Value = "N") Then
                            AddError(CCIBINSCON.ItemNumber, "", ErrFieldInvalid(CCIBINSCON))
                        End If
                    End If
                End If


                ' Only "S" keeps and validates the DIB blocks. "E", "N", an invalid value or a
                ' missing CCIBEXENTO all lead to the removal below.
                If CCIBEXENTO?.Value = "S" Then
                    Dim lstDIB = IniFile.Where(Function(r) r.NameOfTable.Equals("DIB") And r.AsignedTo.Contains("DDT")).OrderBy(Function(d) d.NumberOfBlock).ToList

                    For Each DIB In lstDIB
                        Dim CDIBJURIS = GetItem(DIB, "CDIBJURIS")
                        Dim QDIBCOEFIC = GetItem(DIB, "QDIBCOEFIC")

                        If CDIBJURIS Is Nothing Then
                            AddError(0, "", ErrRequired({"CDIBJURIS", DIB.NameOfTable}))
                        Else
                            ' Each jurisdiction code must be a key of dicJRD, and every DIB block
                            ' is checked, not just the first.
                            If Not dicJRD.ContainsKey(CDIBJURIS.Value) Then
                                AddError(CDIBJURIS.ItemNumber, "", ErrFieldInvalid(CDIBJURIS))
                            End If
                        End If


                    Next

                Else
                    ' This removes DIB blocks of any assignment, not only those assigned to DDT.
                    IniFile.RemoveAll(Function(r) r.NameOfTable.Equals("DIB"))
                End If
            End If

        Else
            ' When the STA row does not ask for gross income, all CIB and DIB blocks are
            ' discarded, whatever they are assigned to.
            IniFile.RemoveAll(Function(r) r.NameOfTable.Equals("CIB") Or r.NameOfTable.Equals("DIB"))
        End If
    End Sub

    ''' <summary>
    ''' Without an article this checks the header's CCM table, which must carry NART "0000". With
    ''' one, it checks the CCM table of that article. Only the lowest-numbered block is used.
    ''' </summary>
    Public Sub VerificarCCM(Optional article As IniFile = Nothing)
        ' The header uses "DDT" with item number 0, and an article uses "ART" with its own
        ' ItemNumber. That ItemNumber is then matched against the block's ItemNumber.
        Dim vIdentifier As String
        Dim vAttachedTo As Long
        If Not article Is Nothing Then
            vIdentifier = "ART"
            vAttachedTo = article.ItemNumber
        Else
            vIdentifier = "DDT"
            vAttachedTo = 0
        End If

        Dim lstCCMH = IniFile.Where(Function(d) d.NameOfTable = "CCM" And d.AsignedTo.Contains(vIdentifier) And d.ItemNumber = vAttachedTo).OrderBy(Function(d) d.NumberOfBlock).FirstOrDefault
        If Not lstCCMH Is Nothing Then
            Dim NART = GetItem(lstCCMH, "NART")
            Dim CCCM = GetItem(lstCCMH, "CCCM")
            Dim MCCM = GetItem(lstCCMH, "MCCM")
            Dim CCCMNART = GetItem(lstCCMH, "CCCMNART")
            If NART Is Nothing Then
                AddError(0, "", ErrRequired({"NART", lstCCMH.NameOfTable}))
            Else
                'Si es cabecera debe informar 0000 - Si es item el numero de articulo
                If (vAttachedTo = 0 AndAlso Not NART.Value = "0000") OrElse (vAttachedTo <> 0 AndAlso Not vAttachedTo.ToString("0000").Equals(NART.Value.PadLeft(4, "0"c))) Then
                    AddError(NART.ItemNumber, "", ErrFieldInvalid(NART))
                ElseIf Len(NART.Value) < 4 Then
                    ' This only has an effect for articles, because a valid header NART already
                    ' has four characters. The stored value is rewritten, so "7" becomes "0007".
                    NART.Value = NART.Value.PadLeft(4, "0"c)
                End If
            End If
            If CCCM Is Nothing Then
                AddError(0, "", ErrRequired({"CCCM", "CCM"}))
            Else
                'Valido que el código del EE sea valido (Tabla PTR)
                If Not lstPTR.Any(Function(r) r.CPTRNAT = CCCM.Value) Then
                    AddError(CCCM.ItemNumber, "", ErrFieldInvalid(CCCM))
                End If
            End If
            'Manifestacion de detalle del articulo
            If MCCM Is Nothing Then
                AddError(0, "", ErrRequired({"MCCM", "CCM"}))
            Else
                If String.IsNullOrEmpty(MCCM.Value) Then
                    AddError(MCCM.ItemNumber, "", ErrFieldInvalid(MCCM))
                End If
            End If

            'El CCCMNART es requerido en los ingresos (DI)
            If CCCMNART Is Nothing Then
                AddError(0, "", ErrRequired({"CCCMNART", "CCM"}))
            Else
                If String.IsNullOrEmpty(CCCMNART.Value) Then
                    AddError(CCCMNART.ItemNumber, "", ErrFieldInvalid(CCCMNART))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the lowest-numbered DCM block assigned to the header is checked. Every required field
    ''' missing from it is reported separately, and checking goes on after each error.
    ''' </summary>
    Public Sub VerificarDCM()
        Dim lstDCM = IniFile.Where(Function(r) r.NameOfTable.Equals("DCM") And r.AsignedTo.Contains("DDT")).OrderBy(Function(d) d.NumberOfBlock).FirstOrDefault
        If Not lstDCM Is Nothing Then
            Dim NART = GetItem(lstDCM, "NART")
            Dim CIDCM = GetItem(lstDCM, "CIDCM")
            Dim CDCMNART = GetItem(lstDCM, "CDCMNART")
            Dim CDCMPAYPAC = GetItem(lstDCM, "CDCMPAYPAC")
            Dim CDCMUNTEST = GetItem(lstDCM, "CDCMUNTEST")
            Dim QDCMUNTEST = GetItem(lstDCM, "QDCMUNTEST")
            If NART Is Nothing Then
                AddError(0, "", ErrRequired({"NART", lstDCM.NameOfTable}))
            Else
                'Valido Que el numero de articulo sea 0
                If Not NART.Value = "0000" Then
                    AddError(NART.ItemNumber, "", ErrFieldInvalid(NART))
                End If
            End If

            If CIDCM Is Nothing Then
                AddError(0, "", ErrRequired({"CIDCM", lstDCM.NameOfTable}))
            End If
            If CDCMNART Is Nothing Then
                AddError(0, "", ErrRequired({"CDCMNART", lstDCM.NameOfTable}))
            Else
                ' `Or` does not short-circuit, so IsNumeric is evaluated even when the value is
                ' empty.
                If String.IsNullOrEmpty(CDCMNART.Value) Or Not CDCMNART.Value.IsNumeric Then
                    AddError(CDCMNART.ItemNumber, "", ErrFieldInvalid(CDCMNART))
                End If
            End If
            If CDCMPAYPAC Is Nothing Then
                AddError(0, "", ErrRequired({"CDCMPAYPAC", lstDCM.NameOfTable}))
            Else
                ' The payment code is looked up among dicPAY's values, while the unit code below
                ' is looked up among dicUMM's keys.
                If Not dicPAY.Any(Function(r) r.Value = CDCMPAYPAC.Value) Then
                    AddError(CDCMPAYPAC.ItemNumber, "", ErrFieldInvalid(CDCMPAYPAC))
                End If
            End If
            If CDCMUNTEST Is Nothing Then
                AddError(0, "", ErrRequired({"CDCMUNTEST", lstDCM.NameOfTable}))
            Else
                If Not dicUMM.ContainsKey(CDCMUNTEST.Value) Then
                    AddError(CDCMUNTEST.ItemNumber, "", ErrFieldInvalid(CDCMUNTEST))
                End If
            End If
            If QDCMUNTEST Is Nothing Then
                AddError(0, "", ErrRequired({"QDCMUNTEST", lstDCM.NameOfTable}))
            Else
                If String.IsNullOrEmpty(QDCMUNTEST.Value) Or Not QDCMUNTEST.Value.IsNumeric Then
                    AddError(QDCMUNTEST.ItemNumber, "", ErrFieldInvalid(QDCMUNTEST))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Método que se encarga de poner los valores por defecto de los campos requeridos.
    ''' </summary>
    Public Sub VerificarDocumentos(Optional article As IniFile = Nothing)
        Dim vIdentifier As String
        Dim vAttachedTo As Long
        If Not article Is Nothing Then
            vIdentifier = "ART"
            vAttachedTo = article.ItemNumber
        Else
            vIdentifier = "DDT"
            vAttachedTo = 0
        End If
        ' Every DVD block for the header or for the given article is processed in block order.
        ' Despite the summary, this method also reports errors, and it does so against vAttachedTo
        ' rather than the field's ItemNumber.
        Dim lstCCMH = IniFile.Where(Function(d) d.NameOfTable = "DVD" And d.AsignedTo.Contains(vIdentifier) And d.ItemNumber = vAttachedTo).OrderBy(Function(d) d.NumberOfBlock).ToList
        For Each DVD In lstCCMH

            Dim CDVDDOC = GetItem(DVD, "CDVDDOC")
            Dim LDVDREFDOC = GetItem(DVD, "LDVDREFDOC")
            Dim CDVDPRSDOC = GetItem(DVD, "CDVDPRSDOC")

            ' A blank or missing document code gives a required-field error. A non-blank code must
            ' be a key of dicDOC.
            If Not String.IsNullOrWhiteSpace(CDVDDOC?.Value) Then
                If Not dicDOC.ContainsKey(CDVDDOC?.Value) Then
                    AddError(vAttachedTo, "", ErrFieldInvalid(CDVDDOC))
                End If
            Else
                AddError(vAttachedTo, "", ErrRequired({"CDVDDOC", "DVD"}))
            End If

            If CDVDPRSDOC Is Nothing Then
                Dim vValue As String
                ' When CDVDPRSDOC is missing, it is derived from the reference: a non-blank
                ' LDVDREFDOC gives "S", otherwise "N".
                vValue = If(String.IsNullOrWhiteSpace(LDVDREFDOC?.Value), "N", "S")

                ' Added fields take the line after CDVDDOC and the same block number as CDVDDOC.
                DVD.Fields.Add(New FieldIniStructure() With {.Field = "CDVDPRSDOC", .NumberOfLine = CDVDDOC?.NumberOfLine + 1, .NumberOfBlock = CDVDDOC?.NumberOfBlock, .Value = vValue, .Table = "DVD"})
            Else
                Select Case CDVDPRSDOC.Value
                    Case "S"
                        If String.IsNullOrWhiteSpace(LDVDREFDOC?.Value) Then
                            AddError(vAttachedTo, "", ErrRequired({"LDVDREFDOC", "DVD"}))
                        End If
                    Case "N"
                        If LDVDREFDOC Is Nothing Then
                            DVD.Fields.Add(New FieldIniStructure() With {.Field = "LDVDREFDOC", .NumberOfLine = CDVDDOC?.NumberOfLine + 1, .NumberOfBlock = CDVDDOC?.NumberOfBlock, .Value = "", .Table = "DVD"})
                            ' The reference is fetched again so that the missing-reference check
                            ' below does not add a second empty LDVDREFDOC.
                            LDVDREFDOC = GetItem(DVD, "LDVDREFDOC")
                        End If
                    Case Else
                        ' Any value other than "S" or "N" is overwritten from the reference, the
                        ' same way as a missing field, and no error is raised.
                        CDVDPRSDOC.Value = If(String.IsNullOrWhiteSpace(LDVDREFDOC?.Value), "N", "S")
                End Select
            End If
            ' After this point every DVD block has an LDVDREFDOC field, empty if none was
            ' supplied.
            If LDVDREFDOC Is Nothing Then

                DVD.Fields.Add(New FieldIniStructure() With {.Field = "LDVDREFDOC", .NumberOfLine = CDVDDOC?.NumberOfLine + 1, .NumberOfBlock = CDVDDOC?.NumberOfBlock, .Value = "", .Table = "DVD"})
            End If

        Next

    End Sub

#End Region

#Region "Classes"

    ''' <summary>
    ''' Método encargado de indicar el articulo a verificar.
    ''' </summary>
    Public Function ItemsToVerify() As List(Of IniFile)
        ' Returns the ART blocks assigned to ART in block order. These are the articles that
        ' callers can pass to VerificarCCM and VerificarDocumentos.
        Dim listItems
        listItems = IniFile.Where(Function(r) r.NameOfTable.Equals("ART") And r.AsignedTo.Contains("ART")).OrderBy(Function(d) d.NumberOfBlock).ToList
        Return listItems
    End Function

    ''' <summary>
    ''' Validación de cantidades para los aforos
    ''' </summary>
    Private Sub ValidoCantidadesItems(pCartUntEst As String, pQartuntEst As Nullable(Of Decimal), pCartunde As String, pQartunde As Nullable(Of Decimal), pCartuntdcl As String, pQartuntdcl As Nullable(Of Decimal), pQartkgrnet As Nullable(Of Decimal), pItem As Long)
        'Si cartunest <> vacio y qartest <> 0 y qartkgrnet <> 0 entonces
        If Not String.IsNullOrEmpty(pCartUntEst) AndAlso pQartuntEst <> 0 AndAlso pQartkgrnet <> 0 Then
            'si cartunest = “01” entonces el contenido de qartkgrnet y qartuntest deben coincidir
            If pCartUntEst = "01" AndAlso pQartuntEst <> pQartkgrnet Then AddError(pItem, "", "La cantidad estadística no coincide con la cantidad de kilogramos.") : Exit Sub
        End If
        'Si cartunde <> vacio y qartunde <> 0 y qartkgrnet <> 0 entonces
        If Not String.IsNullOrEmpty(pCartunde) AndAlso pQartunde <> 0 AndAlso pQartkgrnet <> 0 Then
            'si cartunde = “01” entonces el contenido de qartkgrnet y qartunde deben coincidir
            If pCartunde = "01" AndAlso pQartunde <> pQartkgrnet Then AddError(pItem, "", "La cantidad específica no coincide con la cantidad de kilogramos.") : Exit Sub
        End If
        'Si cartuntdcl <> vacio y qartuntdcl <> 0 y qartkgrnet <> 0 entonces
        If Not String.IsNullOrEmpty(pCartuntdcl) AndAlso pQartuntdcl <> 0 AndAlso pQartkgrnet <> 0 Then
            'si cartuntdcl = “01” entonces el contenido de qartkgrnet y qartuntdcl deben coincidir
            If pCartuntdcl = "01" AndAlso pQartuntdcl <> pQartkgrnet Then AddError(pItem, "", "La cantidad declarada no coincide con la cantidad de kilogramos.") : Exit Sub
        End If
        'Si cartuntest <> vacio y cartunde <> vacio entonces
        If Not String.IsNullOrEmpty(pCartUntEst) And Not String.IsNullOrEmpty(pCartunde) Then
            ' Each check stops the method after its first mismatch, so a call reports at most one
            ' error. Quantities are nullable: a comparison with Nothing yields Nothing, which If
            ' treats as False, so a null quantity skips the check instead of failing. Example:
            ' unit codes both "07", statistical quantity 5 and specific quantity 6, gives the
            ' specific-versus-statistical error. The checks earlier in this method compare each
            ' quantity with net kilograms when its unit code is "01". For example, statistical
            ' "01", quantity 10 and net kilograms 12 gives the first error and stops there.
            If pCartUntEst = pCartunde Then
                'si cartuntest = cartunde entonces el contenido de qartuntest y qartunde deben coincidir
                If pQartuntEst <> pQartunde Then AddError(pItem, "", "La cantidad específica no coincide con la cantidad estadística.") : Exit Sub
            End If
        End If
        'Si cartuntest <> vacio y cartuntdcl <> vacio entonces
        If Not String.IsNullOrEmpty(pCartUntEst) And Not String.IsNullOrEmpty(pCartuntdcl) Then
            ' Statistical and declared quantities must match when their unit codes are equal, for
            ' example both "07" with 3 and 3 passes.
            If pCartUntEst = pCartuntdcl Then
                'si cartuntest = cartuntdcl entonces el contenido de qartuntest y qartuntdcl deben coincidir
                If pQartuntEst <> pQartuntdcl Then AddError(pItem, "", "La cantidad declarada no coincide con la cantidad estadística.") : Exit Sub
            End If
        End If
        'Si cartunde <> vacio  y cartuntdcl <> vacio entonces
        If pCartunde <> "" And pCartuntdcl <> "" Then
            ' In VB, comparing a string with "" treats Nothing as empty, so this condition behaves
            ' like the IsNullOrEmpty tests above.
            If pCartunde = pCartuntdcl Then
                'si cartunde = cartuntdcl entonces el contenido de qartunde y qartuntdcl deben coincidir
                If pQartunde <> pQartuntdcl Then AddError(pItem, "", "La cantidad declarada no coincide con la cantidad específica.") : Exit Sub
            End If
        End If
    End Sub

#End Region

End Class
