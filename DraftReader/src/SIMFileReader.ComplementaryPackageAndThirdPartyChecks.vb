' Checks the CPL, BUL and TRC tables of the parsed file held in IniFile. Each check is driven by
' an indicator key read from GenDestination or GeaDestination, which marks the table as forbidden,
' required or otherwise. Every check follows the same pattern: a forbidden table is removed from
' IniFile outright; otherwise its blocks are gathered in block order, fields are fetched with
' GetItem, and problems are recorded through AddError instead of being thrown. Several checks also
' rewrite the shared field objects in place, trimming, padding or filling defaults, so later
' stages see normalized values. ValidateGenGea applies per-column indicators from a settings
' object onto matching fields, and SumSubItems totals a column across SBT entries.
Imports DraftReader.Model

Partial Public MustInherit Class SIMFileReader

    ''' <summary>
    ''' Totals the pColumn field across SBT entries. With pNart = 0, every SBT entry carrying the
    ''' column counts; otherwise only entries in a block that also holds an entry whose ItemNumber
    ''' is pNart. Returns Nothing when no entry qualifies, so callers can tell an absent column from
    ''' a zero total.
    ''' </summary>
    Private Function SumSubItems(pColumn As String, pNart As Long) As Double?
        Dim invoices = IniFile.FindAll(Function(x) x.ItemNumber = pNart)
        Dim invoiceBlocks = invoices.Select(Function(x) x.NumberOfBlock).Distinct()
        ' Each qualifying entry contributes the first field named pColumn it holds, converted with
        ' CDec, so values must be numeric text. Example: qualifying values "10.5" and "4" give
        ' 14.5.
        Dim lstCellToSum = (From x In IniFile.FindAll(
                                Function(x) x.IsSBT AndAlso x.Fields.Exists(Function(y) y.Field.Equals(pColumn) AndAlso
                                                       (pNart = 0 OrElse invoiceBlocks.Contains(y.NumberOfBlock))))
                            Select x.Fields.Find(Function(y) y.Field.Equals(pColumn))).ToList()
        ' The list is never Nothing here, so only the empty case returns Nothing; otherwise the
        ' decimal sum is widened to Double?.
        Return If(lstCellToSum IsNot Nothing AndAlso lstCellToSum.Count = 0, Nothing,
                  CType(lstCellToSum.Where(Function(x) x IsNot Nothing).Sum(Function(x) CDec(x.Value)), Double?))
    End Function

    ''' <summary>
    ''' Uses reflection to walk every property of obj whose name matches a Column in
    ''' pColumnsInResource. It reads the property's value as an indicator key and applies it to the
    ''' first field of table pNameTable that has the same column and table name.
    ''' </summary>
    Private Sub ValidateGenGea(obj As [Object], pNameTable As String, pColumnsInResource As List(Of TablesForIniFile), Optional pNart As Long = 0)
        For Each prop As System.Reflection.PropertyInfo In obj.[GetType]().GetProperties()
            Dim column = pColumnsInResource.Find(Function(x) prop.Name.Equals(x.Column))
            If column IsNot Nothing AndAlso Not String.IsNullOrEmpty(column.Column) Then
                ' Columns listed in ExceptionColumns are always treated as optional, whatever the
                ' property holds.
                Dim indicator As IndicatorsEnum = If(ExceptionColumns.Contains(column.Column), IndicatorsEnum.Optional, IndicatorsEnum.FromKey(prop.GetValue(obj, System.Reflection.BindingFlags.GetProperty, Nothing, Nothing, Nothing).ToString()))
                Dim CplRequired = IniFile.FindAll(Function(x) x.NameOfTable.Equals(pNameTable)).Select(Function(x) x.Fields.Find(Function(y) y.Field.Equals(column.Column) AndAlso y.Table.Equals(column.TableName))).Where(Function(x) x IsNot Nothing).FirstOrDefault()
                If CplRequired IsNot Nothing Then
                    CplRequired.Indicator = indicator
                    ' A forbidden indicator blanks the field's value instead of reporting an
                    ' error; a required indicator only demands that the value is non-empty.
                    If IndicatorsEnum.Forbidden.Key.Equals(indicator.Key) Then
                        CplRequired.Value = String.Empty
                    ElseIf IndicatorsEnum.Required.Key.Equals(indicator.Key) AndAlso String.IsNullOrEmpty(CplRequired.Value) Then
                        Me.AddError(pNart, "", ErrRequired({CplRequired.Field, CplRequired.Table}))
                    End If
                ElseIf IndicatorsEnum.Required.Key.Equals(indicator.Key) AndAlso AddErrorIsRequiredInGenGea Then
                    Me.AddError(pNart, "", ErrRequired({column.Column, column.TableName}))
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Passing an article switches to the GeaDestination indicator and to CPL blocks assigned to
    ''' ART, with errors tagged by that article's item number. Without an article, the
    ''' GenDestination indicator, the DDT assignment and item number 0 are used.
    ''' </summary>
    Public Sub VerificarInfoComplementaria(Optional article As IniFile = Nothing)
        Dim articulo As String
        Dim pNart As Long
        Dim indicator As IndicatorsEnum
        If article IsNot Nothing Then
            indicator = IndicatorsEnum.FromKey(GeaDestination?.ICPL)
            articulo = "ART"
            pNart = article.ItemNumber
        Else
            indicator = IndicatorsEnum.FromKey(GenDestination?.ICPL)
            articulo = "DDT"
            pNart = 0
        End If
        If Not IndicatorsEnum.Forbidden.Key.Equals(indicator.Key) Then
            Dim listCpl = (From x In IniFile.Where(Function(x) x.NameOfTable.Equals("CPL") AndAlso x.AsignedTo.Contains(articulo))
                          Order By x.NumberOfBlock).ToList()
            ' A required indicator with no CPL block yields one error; an optional one simply
            ' leaves the loop empty.
            If IndicatorsEnum.Required.Key.Equals(indicator.Key) AndAlso listCpl.Count = 0 Then
                AddError(pNart, "", String.Format("Es obligatorio informar la tabla {0}", "CPL"))
            End If
            For Each cpl As IniFile In listCpl
                Dim fieldICPLDIF = GetItem(cpl, "ICPLDIF")
                Dim fieldCCPL = GetItem(cpl, "CCPL")
                Dim fieldMCPL = GetItem(cpl, "MCPL")
                Dim fieldNART = GetItem(cpl, "NART")

                ' Without ICPLDIF the CCPL and MCPL checks are skipped, because its value decides
                ' how those fields are read.
                If fieldICPLDIF Is Nothing Then
                    AddError(pNart, "", ErrRequired({"ICPLDIF", cpl.NameOfTable}))
                Else
                    If fieldCCPL Is Nothing Then
                        AddError(pNart, "", ErrRequired({"CCPL", cpl.NameOfTable}))
                    End If
                    If fieldMCPL Is Nothing Then
                        AddError(pNart, "", ErrRequired({"MCPL", cpl.NameOfTable}))
                    End If
                    ' For "D", the CCPL code is looked up in lstZCP and MCPL is validated
                    ' according to that code's type. "S" is accepted with no further checks, and
                    ' any other value is invalid.
                    Select Case fieldICPLDIF.Value
                        Case "D"
                            Dim objZcp = lstZCP.Find(Function(x) x.CZCP.Equals(fieldCCPL?.Value))
                            If fieldCCPL Is Nothing Then
                                ' Its absence is reported above.
                            ElseIf objZcp Is Nothing Then
                                AddError(pNart, "", ErrFieldInvalid(fieldCCPL))
                            ElseIf fieldMCPL IsNot Nothing Then
                                ' MCPL is trimmed in place before validation, so the stored value
                                ' stays trimmed for later stages.
                                fieldMCPL.Value = Trim(fieldMCPL.Value)
                                Select Case objZcp.CZCPTYP
                                    Case "N"
                                        ' Numeric values are checked against a length of 13 and
                                        ' the code's CZCPMASCAR mask.
                                        EsNumeroValido(fieldMCPL, 13, objZcp.CZCPMASCAR)
                                    Case "X"
                                        EsStringValido(fieldMCPL, 0)
                                    Case "B"
                                        If Not (fieldMCPL.Value = "S" OrElse fieldMCPL.Value = "N") Then
                                            Me.AddError(pNart, "", $"El valor indicado en el campo {fieldMCPL.Field} de la tabla {fieldMCPL.Table} debe ser S o N. Línea Nº {fieldMCPL.NumberOfLine}.")
                                        End If
                                    Case "D"
                                        Me.EsFechaValida(fieldMCPL)
                                    Case Else
                                        EsStringValido(fieldMCPL, 0)
                                End Select
                            End If
                        Case "S"
                        Case Else
                            AddError(pNart, "", ErrFieldInvalid(fieldICPLDIF))
                    End Select
                End If

                ' NART is checked for every CPL block regardless of ICPLDIF. Shorter values are
                ' left-padded with zeros, so "7" is stored as "0007".
                If fieldNART Is Nothing Then
                    AddError(pNart, "", ErrRequired({"NART", cpl.NameOfTable}))
                ElseIf Len(fieldNART.Value) < 4 Then
                    fieldNART.Value = fieldNART.Value.PadLeft(4, "0"c)
                End If
            Next
        Else
            ' Forbidden: the matching CPL blocks are dropped from IniFile, so nothing downstream
            ' sees them.
            Me.IniFile.RemoveAll(Function(x) x.NameOfTable.Equals("CPL") AndAlso x.AsignedTo.Contains(articulo))
        End If
    End Sub

    ''' <summary>
    ''' Checks each BUL block assigned to DDT and fills derived fields, so every processed block
    ''' ends with NBULLIG, QBULDSP, QBULDSO and CBULUNTMSR present.
    ''' </summary>
    Public Sub VerificarBultos()
        Dim indicator As IndicatorsEnum = IndicatorsEnum.FromKey(Me.GenDestination?.IBUL)
        If IndicatorsEnum.Forbidden.Key.Equals(indicator.Key) Then
            ' A forbidden IBUL removes every BUL block, whatever it is assigned to.
            Me.IniFile.RemoveAll(Function(x) x.NameOfTable.Equals("BUL"))
        Else
            Dim listBul As List(Of IniFile) = (From x In Me.IniFile.Where(Function(x) x.NameOfTable.Equals("BUL") And x.AsignedTo.Contains("DDT"))
                                               Order By x.NumberOfBlock).ToList()
            Dim fieldNumberBlock As IniFile = Me.IniFile.Where(Function(x) x.NameOfTable = "DDT").FirstOrDefault()

            For Each bul As IniFile In listBul
                ' An NBULLIG field with value "001" is appended to each processed block before any
                ' check runs.
                bul.Fields.Add(New FieldIniStructure() With {
                              .Field = "NBULLIG",
                              .ItemNumber = bul.ItemNumber,
                              .NumberOfBlock = bul.NumberOfBlock,
                              .Table = bul.NameOfTable,
                              .Value = "001"
                          })

                Dim fieldNatEmb = GetItem(bul, "CBULNATEMB")
                Dim fieldExtFila = GetItem(bul, "CBULEXT")
                Dim fieldCBULNUMCLS = GetItem(bul, "LBULNUMCLS")
                Dim fieldQBULUMMBRT = GetItem(bul, "QBULUMMBRT")
                Dim fieldQBULDECLAR = GetItem(bul, "QBULDECLAR")
                Dim fieldQBULDSP = GetItem(bul, "QBULDSP")
                Dim fieldQBULDSO = GetItem(bul, "QBULDSO")
                Dim fieldCBULUNTMSR = GetItem(bul, "CBULUNTMSR")

                ' Missing fields are reported against item 0, while present but bad fields carry
                ' the field's own ItemNumber. CBULNATEMB must be a key of dicNEB.
                If fieldNatEmb Is Nothing Then
                    AddError(0, "", ErrRequired({"CBULNATEMB", bul.NameOfTable}))
                ElseIf Not dicNEB.ContainsKey(fieldNatEmb.Value) Then
                    AddError(fieldNatEmb.ItemNumber, "", ErrFieldInvalid(fieldNatEmb))
                End If

                If fieldQBULUMMBRT Is Nothing Then
                    AddError(0, "", ErrRequired({"QBULUMMBRT", bul.NameOfTable}))
                ElseIf String.IsNullOrEmpty(fieldQBULUMMBRT.Value) Then
                    AddError(fieldQBULUMMBRT.ItemNumber, "", ErrFieldInvalid(fieldQBULUMMBRT))
                End If

                If fieldQBULDECLAR Is Nothing Then
                    AddError(0, "", ErrRequired({"QBULDECLAR", bul.NameOfTable}))
                ElseIf String.IsNullOrEmpty(fieldQBULDECLAR.Value) Then
                    AddError(fieldQBULDECLAR.ItemNumber, "", ErrFieldInvalid(fieldQBULDECLAR))
                End If

                If fieldExtFila Is Nothing Then
                    AddError(0, "", ErrRequired({"CBULEXT", bul.NameOfTable}))
                ElseIf String.IsNullOrEmpty(fieldExtFila.Value) Then
                    AddError(fieldExtFila.ItemNumber, "", ErrFieldInvalid(fieldExtFila))
                End If

                ' QBULDSP and QBULDSO default to the QBULDECLAR value when absent; otherwise they
                ' must equal it as text, so "10" and "010" are reported as different. If
                ' QBULDECLAR is itself missing, the added field holds Nothing.
                If fieldQBULDSP Is Nothing Then
                    bul.Fields.Add(New FieldIniStructure() With {
                                  .Field = "QBULDSP",
                                  .ItemNumber = bul.ItemNumber,
                                  .NumberOfBlock = bul.NumberOfBlock,
                                  .Table = bul.NameOfTable,
                                  .Value = fieldQBULDECLAR?.Value
                              })
                ElseIf Not fieldQBULDSP.Value = fieldQBULDECLAR?.Value Then
                    AddError(fieldQBULDSP.ItemNumber, "", $"El valor {fieldQBULDSP.Value} indicado en el campo {fieldQBULDSP.Field} de la tabla {fieldQBULDSP.Table} debe ser igual al valor indicado en el campo QBULDECLAR. Línea Nº {fieldQBULDSP.NumberOfLine}.")
                End If

                If fieldQBULDSO Is Nothing Then
                    bul.Fields.Add(New FieldIniStructure() With {
                                  .Field = "QBULDSO",
                                  .ItemNumber = bul.ItemNumber,
                                  .NumberOfBlock = bul.NumberOfBlock,
                                  .Table = bul.NameOfTable,
                                  .Value = fieldQBULDECLAR?.Value
                              })
                ElseIf fieldQBULDSO?.Value <> fieldQBULDECLAR?.Value Then
                    AddError(fieldQBULDSO.ItemNumber, "", $"El valor {fieldQBULDSO.Value} indicado en el campo {fieldQBULDSO.Field} de la tabla {fieldQBULDSO.Table} debe ser igual al valor indicado en el campo QBULDECLAR. Línea Nº {fieldQBULDSO.NumberOfLine}.")
                End If

                ' CBULUNTMSR defaults to "61" both when the field is absent and when it is present
                ' but empty.
                If fieldCBULUNTMSR Is Nothing Then
                    bul.Fields.Add(New FieldIniStructure() With {
                                  .Field = "CBULUNTMSR",
                                  .ItemNumber = bul.ItemNumber,
                                  .NumberOfBlock = bul.NumberOfBlock,
                                  .Table = bul.NameOfTable,
                                  .Value = "61"
                              })
                ElseIf String.IsNullOrEmpty(fieldCBULUNTMSR.Value) Then
                    fieldCBULUNTMSR.Value = "61"
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Validates TRC blocks under the ITRC indicator from GenDestination, using the same forbidden
    ''' and required rules as the CPL check. Every TRC block is checked, with no assignment filter.
    ''' </summary>
    Public Sub VerificarTerceros()
        Dim indicator As IndicatorsEnum = IndicatorsEnum.FromKey(Me.GenDestination?.ITRC)
        If Not IndicatorsEnum.Forbidden.Key.Equals(indicator.Key) Then
            Dim listTrc As List(Of IniFile) = (From x In Me.IniFile.Where(Function(x) x.NameOfTable.Equals("TRC"))
                                               Order By x.NumberOfBlock).ToList()
            If IndicatorsEnum.Required.Key.Equals(indicator.Key) AndAlso listTrc.Count = 0 Then
                AddError(0, "", String.Format("Es obligatorio informar la tabla {0}", "TRC"))
            End If
            For Each trc As IniFile In listTrc
                Dim fieldNoTr = GetItem(trc, "CTRCNUMDOC")
                Dim fieldTrc = GetItem(trc, "CTRCTIPDOC")

                ' Missing fields are reported against item 0; a present but empty CTRCNUMDOC
                ' carries its own ItemNumber.
                If fieldNoTr Is Nothing Then
                    AddError(0, "", ErrRequired({"CTRCNUMDOC", trc.NameOfTable}))
                ElseIf String.IsNullOrEmpty(fieldNoTr.Value) Then
                    AddError(fieldNoTr.ItemNumber, "", ErrFieldInvalid(fieldNoTr))
                End If

                If fieldTrc Is Nothing Then
                    AddError(0, "", ErrRequired({"CTRCTIPDOC", trc.NameOfTable}))
                ElseIf Not lstPTR.Any(Function(x) x.CPTRNAT.Trim().Equals(fieldTrc.Value?.Trim())) Then
                    AddError(fieldTrc.ItemNumber, "", ErrFieldInvalid(fieldTrc))
                End If
            Next
        Else
            ' Forbidden: all TRC blocks are removed from IniFile.
            Me.IniFile.RemoveAll(Function(x) x.NameOfTable.Equals("TRC"))
        End If
    End Sub

End Class
