' Validates one article (ART) record of a parsed declaration against reference lists and the GEA
' rule row for its destination, then fills in fields the system generates. VerificarDatosItem
' checks the destination type, looks up the GEA row in force on the operation date and stores it
' in the shared GeaDestination. Only when such a row exists does it go on to check units,
' quantities, amounts, S/N flags and countries, and to add the generated fields. VerificarVentajas
' reads GeaDestination.ISRG, so VerificarDatosItem must have set it before VerificarVentajas is
' called. Problems are collected through AddError rather than thrown, so a single pass can report
' many errors.
Imports DraftReader.Model
Imports Newtonsoft.Json

Partial Public MustInherit Class SIMFileReader

#Region "Procedures 7000"

    ''' <summary>
    ''' Checks one article and, when a GEA row is found, completes its fields.
    ''' reflexDestinationOrigen is only passed on to ValidateNomenclature.
    ''' </summary>
    Public Sub VerificarDatosItem(article As IniFile, reflexDestinationOrigen As String)
        ' When CARTTYP is missing, a required-field error is recorded. When it is present, its
        ' value must equal the CPTRNAT of at least one entry in lstPTR.
        Dim CodDestinacion = GetItem(article, "CARTTYP")
        If CodDestinacion Is Nothing Then
            AddError(article.ItemNumber, String.Empty, ErrRequired({"CARTTYP", "ART", article.NumberOfLine}))
        Else
            If (Not lstPTR.Any(Function(p) p.CPTRNAT = CodDestinacion.Value)) Then
                AddError(article.ItemNumber, String.Empty, ErrFieldInvalid(CodDestinacion))
            End If
        End If
        ' The ISTA used for the lookup comes from the first DDT record in IniFile, not from the
        ' article.
        Dim IstaDst = GetItem(IniFile.FirstOrDefault(Function(r) r.NameOfTable = "DDT"), "ISTA")
        ' No query runs, and GeaDst stays Nothing, when either ISTA or CARTTYP is missing or
        ' empty. Single quotes are doubled before the values go into the SQL text. The row must
        ' satisfy DGEAEFF <= operation date < DGEAFIN, and only the first matching row is kept.
        Dim GeaDst = If(IstaDst Is Nothing OrElse String.IsNullOrEmpty(IstaDst?.Value) OrElse CodDestinacion Is Nothing OrElse String.IsNullOrEmpty(CodDestinacion.Value), Nothing, db.QueryDB(Of GEA)(($"Select * from GEA where DGEAEFF<= '{OperationDate.ToIso()}' AND DGEAFIN > '{OperationDate.ToIso()}' AND ISTA='{IstaDst.Value.Replace("'", "''")}' AND CARTTYP='{CodDestinacion.Value.Replace("'", "''")}'")).FirstOrDefault())
        ' Shared state that VerificarVentajas later reads for its ISRG indicator.
        GeaDestination = GeaDst
        ' Without a GEA row, none of the checks below run and no fields are generated for the
        ' article.
        If (Not GeaDestination Is Nothing) Then
            Dim PaisOrigin = GetItem(article, "IESPNCE")
            Dim CoeficMult = GetItem(article, "MARTCOEFIC")
            Dim UnidMedidaComercial = GetItem(article, "CARTUNTDCL")
            Dim UnidadMedidaI = GetItem(article, "CARTUNDE")
            Dim UnidadMedidaEstadistica = GetItem(article, "CARTUNTEST")
            Dim CantidadEnUnidadComercial = GetItem(article, "QARTUNTDCL")
            Dim CantidadEnUnidadEstadistica = GetItem(article, "QARTUNTEST")
            Dim CantidadEnUnidadFisica = GetItem(article, "QARTDE")
            Dim CodigoAnexo = GetItem(article, "CARTCODEAN")
            Dim CantidadPesoNeto = GetItem(article, "QARTKGRNET")
            Dim Ajustes = GetItem(article, "MARTAJUINC")
            Dim Ajustes2 = GetItem(article, "MARTAJUDED")
            Dim ValorFOB = GetItem(article, "MARTFOB")
            Dim Aseguros = GetItem(article, "MARTASS")
            Dim Fletes = GetItem(article, "MARTFLE")
            Dim SI = GetItem(article, "CARTSBITEM")
            Dim DescComplem = GetItem(article, "NARTEXT")
            ' Passes every table definition named ART to ValidateGenGea, which checks them against
            ' the GEA row.
            ValidateGenGea(GeaDestination, "ART", Tables.FindAll(Function(d) d.TableName.Equals("ART")).ToList(), article.ItemNumber)
            ValidateNomenclature(IstaDst, reflexDestinationOrigen, article, PaisOrigin)
            'Q - Quantity
            If Not IndicatorsEnum.Forbidden.Key.Equals(UnidMedidaComercial?.Indicator.Key) Then
                ' Runs only when CARTUNTDCL is not Forbidden and was informed for this item. The
                ' unit code must then be a key of dicUMM.
                If WasInformed("CARTUNTDCL", article.ItemNumber) Then
                    If (Not dicUMM.ContainsKey(UnidMedidaComercial?.Value)) Then
                        AddError(article.ItemNumber, String.Empty, ErrFieldInvalid(UnidMedidaComercial))
                    End If
                End If
            End If
            ' montounidadesdiferentes is true when the commercial unit equals the statistical
            ' unit, which montosiguales already requires. So the test below fires exactly when all
            ' three unit codes are equal.
            Dim montosiguales = (UnidMedidaComercial?.Value.Equals(UnidadMedidaI?.Value) And UnidadMedidaI?.Value.Equals(UnidadMedidaEstadistica?.Value))
            Dim montounidadesdiferentes = (UnidMedidaComercial?.Value.Equals(UnidadMedidaEstadistica?.Value))
            If (montosiguales And montounidadesdiferentes) Then
                ' The quantities are compared as text, not as numbers. With all units equal,
                ' QARTUNTDCL "10", QARTDE "10" and QARTUNTEST "10" pass, while "10" against "10.0"
                ' is reported.
                If (Not CantidadEnUnidadComercial?.Value.Equals(CantidadEnUnidadFisica?.Value) Or Not CantidadEnUnidadFisica?.Value.Equals(CantidadEnUnidadEstadistica?.Value) Or Not CantidadEnUnidadComercial?.Value.Equals(CantidadEnUnidadEstadistica?.Value)) Then
                    AddError(article.ItemNumber, String.Empty, $"Los montos de {"QARTUNTDCL"}, {"QARTUNTEST"} y {"QARTDE"} indicados en el item, deben ser iguales.")
                End If
            End If

            ' The subitem total is checked only when it is non-null and above zero, so items
            ' without subitem quantities are skipped. For example, subitems of 4 and 6 give 10:
            ' QARTUNTDCL "10" passes, and "12" records an error.
            Dim SumaSubitemsQSBTUNTDCL = SumSubItems("QSBTUNTDCL", article.ItemNumber)
            Dim SUMasqsbtuntdcl? As Decimal = CType(SumaSubitemsQSBTUNTDCL, Decimal?)
            If (SUMasqsbtuntdcl) IsNot Nothing Then
                If (SUMasqsbtuntdcl > 0) Then
                    If (Not (SUMasqsbtuntdcl = CantidadEnUnidadComercial?.Value.ConvertNulleableDecimal())) Then
                        AddError(article.ItemNumber, String.Empty, $"La suma del monto {"QSBTUNTDCL"} de los subitems, no es igual al campo {"QARTUNTDCL"} del item.")
                    End If
                End If
            End If

            ' Same rule as above, for the statistical quantity against QARTUNTEST.
            Dim SumaSubitemsQSBTUNTEST = SumSubItems("QSBTUNTEST", article.ItemNumber)
            Dim SUMasqsbtuntest? As Decimal = CType(SumaSubitemsQSBTUNTEST, Decimal?)
            If (SUMasqsbtuntest) IsNot Nothing Then
                If (SUMasqsbtuntest > 0) Then
                    If (Not (SUMasqsbtuntest = CantidadEnUnidadEstadistica?.Value.ConvertNulleableDecimal())) Then
                        AddError(article.ItemNumber, String.Empty, $"La suma del monto {"QSBTUNTEST"} de los subitems, no es igual al campo {"QARTUNTEST"} del item.")
                    End If
                End If
            End If

            ' Same rule as above, for the physical quantity against QARTDE.
            Dim SumaSubitemsQSBTDE = SumSubItems("QSBTDE", article.ItemNumber)
            Dim SUMasqsbtde? As Decimal = CType(SumaSubitemsQSBTDE, Decimal?)
            If (SUMasqsbtde) IsNot Nothing Then
                If (SUMasqsbtde > 0) Then
                    If (Not (SUMasqsbtde = CantidadEnUnidadFisica?.Value.ConvertNulleableDecimal())) Then
                        AddError(article.ItemNumber, String.Empty, $"La suma del monto {"QSBTDE"} de los subitems, no es igual al campo {"QARTDE"} del item.")
                    End If
                End If
            End If

            'M - Importe
            If Not IndicatorsEnum.Forbidden.Key.Equals(ValorFOB?.Indicator.Key) Then
                ' The FOB total of the subitems is compared with MARTFOB only when MARTFOB is not
                ' Forbidden and was informed. A zero or null subitem sum skips the check.
                If WasInformed("MARTFOB", article.ItemNumber) Then
                    Dim SumaSubitemsMArtFob = SumSubItems("MSBTFOB", article.ItemNumber)
                    Dim SumsbFob? As Decimal = CType(SumaSubitemsMArtFob, Decimal?)
                    If (SumsbFob) IsNot Nothing Then
                        If (SumsbFob > 0) Then
                            If (Not (SumsbFob = ValorFOB?.Value.ConvertNulleableDecimal())) Then
                                AddError(article.ItemNumber, String.Empty, $"La suma del monto {"MSBTFOB"} de los subitems, no es igual al monto del item.")
                            End If
                        End If
                    End If
                End If
            End If

            'La Validación iniciará si al menos uno de los campos está informado. En tal caso, deberan estar todos los campos necesarios informados.
            ValidoCantidadesItems(UnidadMedidaEstadistica?.Value, ConvertirCantidad(CantidadEnUnidadEstadistica, article), UnidadMedidaI?.Value, ConvertirCantidad(CantidadEnUnidadFisica, article), UnidMedidaComercial?.Value, ConvertirCantidad(CantidadEnUnidadComercial, article), ConvertirCantidad(CantidadPesoNeto, article), article?.ItemNumber)
            'P - Paginable
            If (Not IndicatorsEnum.Forbidden.Key.Equals(GetIndicator("CARTPAGREG", 0)) AndAlso WasInformed("CARTPAGREG", 0)) Then
                ' The indicator and informed checks here use item 0, not the article's item
                ' number. An empty value is accepted, and any other value must be exactly S or N.
                Dim selementoSelec = GetItem(article, "CARTPAGREG")
                If (selementoSelec IsNot Nothing) Then
                    If (Not String.IsNullOrEmpty(selementoSelec?.Value)) Then
                        If (Not selementoSelec?.Value = "S") Then
                            If (Not selementoSelec?.Value = "N") Then
                                AddError(article.ItemNumber, String.Empty, $"El valor indicado en el campo {selementoSelec.Field} de la tabla {selementoSelec.Table} debe ser S o N. Línea Nº {selementoSelec.NumberOfLine}.")
                            End If
                        End If
                    End If
                End If
            End If
            ' Same S/N rule as CARTPAGREG, applied to CARTCALDST, with the same item-0 checks.
            If (Not IndicatorsEnum.Forbidden.Key.Equals(GetIndicator("CARTCALDST", 0)) AndAlso WasInformed("CARTCALDST", 0)) Then
                Dim selementoSelec = GetItem(article, "CARTCALDST")
                If (selementoSelec IsNot Nothing) Then
                    If (Not String.IsNullOrEmpty(selementoSelec?.Value)) Then
                        If (Not selementoSelec?.Value = "S") Then
                            If (Not selementoSelec?.Value = "N") Then
                                AddError(article.ItemNumber, String.Empty, $"El valor indicado en el campo {selementoSelec.Field} de la tabla {selementoSelec.Table} debe ser S o N. Línea Nº {selementoSelec.NumberOfLine}.")
                            End If
                        End If
                    End If
                End If
            End If
            'EST - Estadística
            If Not IndicatorsEnum.Forbidden.Key.Equals(GetIndicator("CARTUSO", article.ItemNumber)) Then
                ' When CARTUSO is allowed and informed, its value must be a key of dicEST.
                If WasInformed("CARTUSO", article.ItemNumber) Then
                    Dim estadistica As FieldIniStructure = GetItem(article, "CARTUSO")
                    If (Not dicEST.ContainsKey(estadistica?.Value)) Then
                        AddError(article.ItemNumber, String.Empty, ErrFieldInvalid(estadistica))
                    End If
                End If
            End If
            'Pais de ORIG PAY
            If Not IndicatorsEnum.Forbidden.Key.Equals(GetIndicator("CARTPAYORI", article.ItemNumber)) Then
                ' The origin country is accepted when it is a key of either dicPAY or dicPRV.
                If WasInformed("CARTPAYORI", article.ItemNumber) Then
                    Dim paisOri As FieldIniStructure = GetItem(article, "CARTPAYORI")
                    If (Not dicPAY.ContainsKey(paisOri?.Value)) Then
                        If (Not dicPRV.ContainsKey(paisOri?.Value)) Then
                            AddError(article.ItemNumber, String.Empty, ErrFieldInvalid(paisOri))
                        End If
                    End If
                End If
            End If
            'Pais de PROCEDENCIA PAY
            If Not IndicatorsEnum.Forbidden.Key.Equals(GetIndicator("CARTPAYPRC", article.ItemNumber)) Then
                ' The provenance country accepts only keys of dicPAY; dicPRV is not consulted
                ' here.
                If WasInformed("CARTPAYPRC", article.ItemNumber) Then
                    Dim paisProce As FieldIniStructure = GetItem(article, "CARTPAYPRC")
                    If (Not dicPAY.ContainsKey(paisProce?.Value)) Then
                        AddError(article.ItemNumber, String.Empty, ErrFieldInvalid(paisProce))
                    End If
                End If
            End If


            'NART: lo genera por sistema con el numero de item.
            If article.Fields.Exists(Function(r) r.Field = "NART") Then
                ' NART is always set from the item number padded to four digits, overriding any
                ' value supplied. Item 7 becomes "0007". PadLeft never truncates, so item 12345
                ' stays "12345".
                article.Fields.Find(Function(r) r.Field = "NART").Value = article.ItemNumber.ToString().PadLeft(4, "0"c)
            Else
                article.Fields.Add(New FieldIniStructure() With {
                    .Field = "NART",
                    .ItemNumber = article.ItemNumber,
                    .NumberOfBlock = article.NumberOfBlock,
                    .Table = article.NameOfTable,
                    .Value = article.ItemNumber.ToString().PadLeft(4, "0"c)
                    })
            End If

            'MARTCOEFIC: Por defecto es de 0. No es requerido.
            If (CoeficMult Is Nothing) Then
                ' MARTCOEFIC defaults to "0" only when the field is absent. A field present with
                ' an empty value is left as it is.
                article.Fields.Add(New FieldIniStructure() With {
                    .Field = "MARTCOEFIC",
                    .Table = article.NameOfTable,
                    .ItemNumber = article.ItemNumber,
                    .NumberOfBlock = article.NumberOfBlock,
                    .Value = "0"})
            End If
            'CARTETA
            article.Fields.Add(New FieldIniStructure() With {
                    .Field = "CARTETA",
                    .ItemNumber = article.ItemNumber,
                    .NumberOfBlock = article.NumberOfBlock,
                    .Table = article.NameOfTable,
                    .Value = "I"})
            'CARTSTUDEV
            article.Fields.Add(New FieldIniStructure() With {
                    .Field = "CARTSTUDEV",
                    .ItemNumber = article.ItemNumber,
                    .NumberOfBlock = article.NumberOfBlock,
                    .Table = article.NameOfTable,
                    .Value = "I"})
        End If
    End Sub

    ''' <summary>
    ''' Validates the SRG (tax advantage) records of the article's item, as allowed by the ISRG
    ''' indicator of GeaDestination.
    ''' </summary>
    Public Sub VerificarVentajas(article As IniFile)
        'SRG - Verificar códigos de ventaja tributaria del SIM
        Dim indicatorSrg = IndicatorsEnum.FromKey(GeaDestination.ISRG)
        ' When ISRG is Forbidden, no SRG check runs and the SRG records are removed in the Else
        ' branch.
        If Not IndicatorsEnum.Forbidden.Key.Equals(indicatorSrg.Key) Then
            ' Selects every SRG record of the article's item, in block order.
            Dim blocksSrg = IniFile.Where(Function(r) r.ItemNumber = article.ItemNumber AndAlso r.NameOfTable = "SRG").OrderBy(Function(r) r.NumberOfBlock).ToList()
            ' Reports the missing SRG table only when the indicator is Required and the item has no
            ' SRG record.
            If (IndicatorsEnum.Required.Key.Equals(indicatorSrg.Key) AndAlso blocksSrg.Count = 0) Then
                AddError(article.ItemNumber, String.Empty, $"Es obligatorio informar la tabla {"SRG"}")
            End If
            ' Each SRG block must carry a CSRG that is a key of dicVEN, and must carry an NART.
            For Each datbq In blocksSrg
                Dim srgxx = GetItem(datbq, "CSRG") 'srgxx= codigo de ventaja tributaria del SIM
                Dim datse = GetItem(datbq, "NART")
                If (Not dicVEN.ContainsKey(srgxx.Value)) Then
                    AddError(article.ItemNumber, String.Empty, ErrFieldInvalid(srgxx))
                End If
                If (datse Is Nothing) Then
                    AddError(article.ItemNumber, String.Empty, ErrRequired({"NART", datbq.NameOfTable}))
                Else
                    'Formateo con ceros el item si con 4 dígitos
                    If (Len(datse.Value) < 4) Then
                        ' A short NART is zero-padded in place, so "12" becomes "0012". Values of
                        ' four or more characters are left unchanged.
                        datse.Value = datse.Value.PadLeft(4, "0"c)
                    End If
                End If
            Next
        Else
            ' Deletes the SRG records whose block number matches the article's block. The match is
            ' on NumberOfBlock, not on item number.
            IniFile.RemoveAll(Function(r) (r.NumberOfBlock = article.NumberOfBlock AndAlso r.NameOfTable = "SRG"))
        End If
    End Sub


    ''' <summary>
    ''' Turns a quantity field into a Decimal for ValidoCantidadesItems. A missing or empty field
    ''' silently yields 0. Text that Decimal.TryParse rejects under the current culture records an
    ''' invalid-field error and also yields 0, so the caller cannot tell these cases apart from a
    ''' real zero.
    ''' </summary>
    Private Function ConvertirCantidad(campo As FieldIniStructure, article As IniFile) As Decimal
        Dim valor As Decimal
        If campo Is Nothing OrElse String.IsNullOrEmpty(campo.Value) Then
            Return 0
        End If
        If Not Decimal.TryParse(campo.Value, valor) Then
            AddError(article.ItemNumber, String.Empty, ErrFieldInvalid(campo))
            Return 0
        End If
        Return valor
    End Function

    ''' <summary>
    ''' Always strips a non-empty MSBTUNITAR from the subitem, as a side effect and whatever the
    ''' result. It then returns True only when QSBTUNTDCL has a non-empty value.
    ''' </summary>
    Private Function InformoCamposNoPermitidosParaUnSoloSubitem(datsb As IniFile) As Boolean
        Dim CantidadMercaderiaUnidadComerc = GetItem(datsb, "QSBTUNTDCL")
        Dim MontoUnitarioVentaitem = GetItem(datsb, "MSBTUNITAR")
        If (Not String.IsNullOrEmpty(MontoUnitarioVentaitem?.Value)) Then
            datsb.Fields.Remove(datsb.Fields.Find(Function(r) r.Field = "MSBTUNITAR"))
        End If
        If String.IsNullOrEmpty(CantidadMercaderiaUnidadComerc?.Value) Then
            Return False
        End If
        Return True
    End Function

#End Region

End Class
