' Validates and enriches the DDT header table of a parsed declaration file. VerificarDestinacion
' checks the mandatory header fields against in-memory catalogs and against the connected customs
' office and user. It then looks up the GEN parameter row for the destination type that is valid
' on OperationDate and, when one is found, adds derived fields to DDT before checking the optional
' fields. Those checks ask GetIndicator, IsRequired and WasInformed, which read GEA rows of block
' 1000 held in IniFile, and compare header amounts with SumItems totals over ART items. Every
' problem goes through AddError, so validation continues after each failure.
Option Strict Off
Imports DraftReader.Model
Imports Newtonsoft.Json

Partial Public MustInherit Class SIMFileReader


    ''' <summary>
    ''' Runs in a fixed order: mandatory header checks, the IEXT update, then the GEN-dependent
    ''' enrichment and the optional field checks. ValidateGenGea is called before the checks that
    ''' read GEA rows through GetIndicator, IsRequired and WasInformed. If ExternalIdentifier is
    ''' Nothing, IEXT is left untouched, but an empty string still overwrites it.
    ''' </summary>
    Public Sub VerificarDestinacion(ByVal ConectedUser As String, ByVal ConectedBur As String, Optional ByVal ExternalIdentifier As String = Nothing)
        'Verificamos si se informa la aduana de destino
        Dim DDT As IniFile = IniFile.Where(Function(r) r.NameOfTable = "DDT").FirstOrDefault
        ' GetItem returns Nothing both when no DDT table exists and when DDT lacks the field, so
        ' each of these variables may be Nothing; the checks below treat Nothing and an empty
        ' value the same way.
        Dim CDDTBUR As FieldIniStructure = GetItem(DDT, "CDDTBUR")
        Dim NDDTIMMIOE As FieldIniStructure = GetItem(DDT, "NDDTIMMIOE")
        Dim CDDTAGR As FieldIniStructure = GetItem(DDT, "CDDTAGR")
        Dim ISTA As FieldIniStructure = GetItem(DDT, "ISTA")
        Dim IEXT As FieldIniStructure = GetItem(DDT, "IEXT")
        ' The GEN row must be in effect on OperationDate, meaning DGENEFF is on or before it and
        ' DGENFIN is after it. Single quotes in ISTA are doubled so the value stays inside the SQL
        ' literal. GenDestination stays Nothing when ISTA is missing or empty, which leads to the
        ' final Else branch.
        GenDestination = If(ISTA Is Nothing OrElse String.IsNullOrEmpty(ISTA?.Value), Nothing, db.QueryDB(Of GEN)(String.Format("Select * from GEN where DGENEFF<= '{0}' AND DGENFIN > '{0}' AND ISTA='{1}'", OperationDate.ToIso, ISTA?.Value.Replace("'", "''"))).FirstOrDefault)

        If ISTA Is Nothing OrElse String.IsNullOrEmpty(ISTA?.Value) Then
            ' Errors are recorded rather than thrown, so a missing ISTA does not stop the office,
            ' user and CUIT checks below.
            AddError(0, , ErrRequired({"ISTA", "DDT"}))
        ElseIf Not lstSTA.Any(Function(d) d.ISTA = ISTA.Value) Then
            AddError(0, , ErrFieldInvalid(ISTA))
        End If

        ' The office must be non-empty, present in dicBUR, and equal to ConectedBur; only the
        ' first failing condition of the three is reported.
        If CDDTBUR Is Nothing OrElse String.IsNullOrEmpty(CDDTBUR?.Value) Then
            AddError(0, , ErrRequired({"CDDTBUR", "DDT"}))
        ElseIf Not dicBUR.ContainsKey(CDDTBUR?.Value) Then
            AddError(0, , ErrFieldInvalid(CDDTBUR))
        ElseIf CDDTBUR?.Value <> ConectedBur Then
            AddError(0, , $"El valor {CDDTBUR?.Value} indicado en el campo {CDDTBUR.Field} de la tabla {CDDTBUR.Table}, no corresponde con la aduana de conexión. Línea Nº {CDDTBUR.NumberOfLine}.")
        End If
        If CDDTAGR Is Nothing OrElse String.IsNullOrEmpty(CDDTAGR?.Value) Then
            AddError(0, , ErrRequired({"CDDTAGR", "DDT"}))
        Else
            ' The user match is skipped when ConectedUser is Nothing or empty, but the CUIT format
            ' check on the next lines still runs.
            If Not String.IsNullOrEmpty(ConectedUser) Then
                If CDDTAGR?.Value <> ConectedUser Then AddError(0, , $"El valor {CDDTAGR?.Value} indicado en el campo {CDDTAGR.Field} de la tabla {CDDTAGR.Table}, no corresponde con el usuario conectado. Línea Nº {CDDTAGR.NumberOfLine}.")
            End If
                If Not ValidateCUIT(CDDTAGR.Value) Then AddError(0, , $"El valor {CDDTAGR?.Value} indicado en el campo {CDDTAGR.Field} de la tabla {CDDTAGR.Table}, no es un CUIT válido. Línea Nº {CDDTAGR.NumberOfLine}.")
        End If
        If NDDTIMMIOE Is Nothing OrElse String.IsNullOrEmpty(NDDTIMMIOE?.Value) Then
            AddError(0, , ErrRequired({"NDDTIMMIOE", "DDT"}))
        Else
            If Not ValidateCUIT(NDDTIMMIOE.Value) Then AddError(0, , $"El valor {NDDTIMMIOE?.Value} indicado en el campo {NDDTIMMIOE.Field} de la tabla {NDDTIMMIOE.Table}, no es un CUIT válido. Línea Nº {NDDTIMMIOE.NumberOfLine}.")

        End If

        If ExternalIdentifier IsNot Nothing Then

            ' A newly added IEXT field gets no NumberOfLine; an existing one only has its Value
            ' replaced.
            If IEXT Is Nothing Then
                'Lo agregamos
                DDT.Fields.Add(New FieldIniStructure With {
                    .Field = "IEXT",
                    .ItemNumber = DDT.ItemNumber,
                    .NumberOfBlock = DDT.NumberOfBlock,
                    .Table = DDT.NameOfTable,
                    .Value = ExternalIdentifier
                })
            Else
                IEXT.Value = ExternalIdentifier
            End If

        End If

        If GenDestination IsNot Nothing Then

            'Obtenemos la información de la destinación y la parametrización
            'Verificamos la información para la destinación

            ValidateGenGea(GenDestination, "DDT", Tables.ToList.FindAll(Function(d) d.TableName.Equals("DDT")), 0L) 'Se envia nart cero

            'Destinación
            If GenDestination.CDDTPRFTIT = IndicatorsEnum.Forbidden.ToString Then
                ' When GEN forbids the title prefix, any CDDTPFXTIT value is blanked rather than
                ' reported as an error.
                Dim fieldDT As FieldIniStructure = GetItem(DDT, "CDDTPFXTIT")
                If fieldDT IsNot Nothing Then fieldDT.Value = String.Empty 'Tiene que estar vacío
            End If

            ' CDDTIMPEXP is taken from the lstSTA entry whose ISTA matches the declared
            ' destination type.
            DDT.Fields.Add(New FieldIniStructure With {
                .Field = "CDDTIMPEXP",
                .ItemNumber = DDT.ItemNumber,
                .NumberOfBlock = DDT.NumberOfBlock,
                .Table = DDT.NameOfTable,
                .Value = lstSTA.Find(Function(d) d.ISTA = ISTA.Value).CSTAIMPEXP
            })

            'Tenia problemas por repetición de tipo de destinación (convertir régimen DDT)
            'Me aseguro que no existe otro campo CDDTPRD antes de agregarlo
            Dim CDDTPRD As FieldIniStructure = GetItem(DDT, "CDDTPRD")
            ' GetItem returns the first matching field, so an older CDDTPRD left in place would
            ' hide the GEN value added next.
            If CDDTPRD IsNot Nothing Then DDT.Fields.Remove(CDDTPRD)

            DDT.Fields.Add(New FieldIniStructure With {
                .Field = "CDDTPRD",
                .ItemNumber = DDT.ItemNumber,
                .NumberOfBlock = DDT.NumberOfBlock,
                .Table = DDT.NameOfTable,
                .Value = GenDestination.CDDTPRD
            })

            ' These three status fields are appended without first removing existing ones.
            DDT.Fields.Add(New FieldIniStructure With {
                                           .Field = "CDDTSTUDEV",
                                           .ItemNumber = DDT.ItemNumber,
                                           .NumberOfBlock = DDT.NumberOfBlock,
                                           .Table = DDT.NameOfTable,
                                           .Value = "I"
                                       })       'Nace con estado ingresado

            DDT.Fields.Add(New FieldIniStructure With {
                                           .Field = "CDDTSTUSGG",
                                           .ItemNumber = DDT.ItemNumber,
                                           .NumberOfBlock = DDT.NumberOfBlock,
                                           .Table = DDT.NameOfTable,
                                           .Value = "I"
                                       })       'Nace con estado ingresado

            'Estado de estadistica
            DDT.Fields.Add(New FieldIniStructure With {
                                          .Field = "CDDTSTUBUL",
                                          .ItemNumber = DDT.ItemNumber,
                                          .NumberOfBlock = DDT.NumberOfBlock,
                                          .Table = DDT.NameOfTable,
                                          .Value = "I"
                                      })       'Nace con estado ingresado

            ' Uses the same OperationDate that selected the GEN row, so the acceptance date and
            ' the parameter validity window agree.
            DDT.Fields.Add(New FieldIniStructure With {
                                           .Field = "DDDTOFICIA",
                                           .ItemNumber = DDT.ItemNumber,
                                           .NumberOfBlock = DDT.NumberOfBlock,
                                           .Table = DDT.NameOfTable,
                                           .Value = OperationDate.ToIso})     'Fecha de aceptación de la declaración (actual)


            ' Looks up the first DDT table again, so the lookups below read whatever DDT entry
            ' IniFile holds after ValidateGenGea and the additions above.
            DDT = IniFile.Where(Function(s) s.NameOfTable = "DDT").FirstOrDefault
            Dim CDDTDEVFOB As FieldIniStructure = GetItem(DDT, "CDDTDEVFOB")
            Dim MDDTFOB As FieldIniStructure = GetItem(DDT, "MDDTFOB")
            Dim CDDTDEVFLE As FieldIniStructure = GetItem(DDT, "CDDTDEVFLE")
            Dim MDDTFLE As FieldIniStructure = GetItem(DDT, "MDDTFLE")
            Dim CDDTDEVASS As FieldIniStructure = GetItem(DDT, "CDDTDEVASS")
            Dim MDDTASS As FieldIniStructure = GetItem(DDT, "MDDTASS")
            Dim CDDTPAIDST As FieldIniStructure = GetItem(DDT, "CDDTPAIDST")
            Dim CDDTBURDST As FieldIniStructure = GetItem(DDT, "CDDTBURDST")
            Dim CDDTMOT As FieldIniStructure = GetItem(DDT, "CDDTMOT")
            Dim CDDTINCOTE As FieldIniStructure = GetItem(DDT, "CDDTINCOTE")
            Dim CDDTIVA As FieldIniStructure = GetItem(DDT, "CDDTIVA")
            Dim CDDTIMPEXP As FieldIniStructure = GetItem(DDT, "CDDTIMPEXP")

            'Se obliga
            If Not IndicatorsEnum.Forbidden.Key.Equals(CDDTDEVFOB?.Indicator.Key) AndAlso WasInformed("CDDTDEVFOB") AndAlso
               Not dicDEV.ContainsKey(CDDTDEVFOB?.Value) Then
                ' Each catalog check below follows the same gate: the field's indicator is not
                ' Forbidden, GEA marks the column as informed, and the value is absent from its
                ' catalog. A field missing from DDT yields a Nothing key, which never equals
                ' Forbidden, so the field is still checked.
                AddError(0, , ErrFieldInvalid(CDDTDEVFOB))
            End If

            If Not IndicatorsEnum.Forbidden.Key.Equals(CDDTDEVFLE?.Indicator.Key) AndAlso WasInformed("CDDTDEVFLE") AndAlso
               Not dicDEV.ContainsKey(CDDTDEVFLE?.Value) Then
                AddError(0, , ErrFieldInvalid(CDDTDEVFLE))
            End If

            If Not IndicatorsEnum.Forbidden.Key.Equals(CDDTDEVASS?.Indicator.Key) AndAlso WasInformed("CDDTDEVASS") AndAlso
               Not dicDEV.ContainsKey(CDDTDEVASS?.Value) Then
                AddError(0, , ErrFieldInvalid(CDDTDEVASS))
            End If


            ' CDDTIVA is checked against the CPTRNAT values of lstPTR. The gate uses the GEA
            ' indicator looked up for NDDTIMMIOE, not CDDTIVA's own indicator.
            If Not IndicatorsEnum.Forbidden.Key.Equals(GetIndicator("NDDTIMMIOE")) AndAlso WasInformed("CDDTIVA") AndAlso Not lstPTR.Any(Function(p) p.CPTRNAT = CDDTIVA.Value) Then AddError(0, , ErrFieldInvalid(CDDTIVA))

            If Not IndicatorsEnum.Forbidden.Key.Equals(CDDTPAIDST?.Indicator.Key) AndAlso WasInformed("CDDTPAIDST") AndAlso
               Not dicPAY.ContainsKey(CDDTPAIDST?.Value) Then
                AddError(0, , ErrFieldInvalid(CDDTPAIDST))
            End If

            If Not IndicatorsEnum.Forbidden.Key.Equals(CDDTBURDST?.Indicator.Key) AndAlso WasInformed("CDDTBURDST") AndAlso
               Not dicBUR.ContainsKey(CDDTBURDST?.Value) Then
                AddError(0, , ErrFieldInvalid(CDDTBURDST))
            End If

            ' Unlike the dictionary lookups, the transport mode is matched by scanning lstMOT for
            ' an entry whose CMOTMOT equals the value.
            If Not IndicatorsEnum.Forbidden.Key.Equals(CDDTMOT?.Indicator.Key) AndAlso WasInformed("CDDTMOT") AndAlso
               Not lstMOT.Any(Function(m) m.CMOTMOT = CDDTMOT.Value) Then AddError(0, , ErrFieldInvalid(CDDTMOT))


            If Not IndicatorsEnum.Forbidden.Key.Equals(GetIndicator("IDAL")) AndAlso WasInformed("IDAL") Then
                'Solo se valida si se está informando que la inscripción que es válido informarlo
                Dim IDAL As FieldIniStructure = GetItem(DDT, "IDAL")
                ' IDAL is only required to be present here; its value is not compared against any
                ' catalog.
                If IDAL Is Nothing OrElse String.IsNullOrEmpty(IDAL?.Value) Then AddError(0, , ErrRequired({"IDAL", "DDT"}))
            End If

            If Not IndicatorsEnum.Forbidden.Key.Equals(GetIndicator("CDDTFACPAG")) AndAlso WasInformed("CDDTFACPAG") Then
                Dim CDDTFACPAG As FieldIniStructure = GetItem(DDT, "CDDTFACPAG")
                ' A missing or empty CDDTFACPAG passes; only a non-empty value other than S or N
                ' is rejected.
                If CDDTFACPAG IsNot Nothing AndAlso Not String.IsNullOrEmpty(CDDTFACPAG?.Value) AndAlso
               CDDTFACPAG?.Value <> "S" AndAlso
               CDDTFACPAG?.Value <> "N" Then AddError(0, , $"El valor indicado en el campo {CDDTFACPAG.Field} de la tabla {CDDTFACPAG.Table} debe ser S o N. Línea Nº {CDDTFACPAG.NumberOfLine}.")
            End If

            If Not IndicatorsEnum.Forbidden.Key.Equals(CDDTINCOTE?.Indicator.Key) AndAlso WasInformed("CDDTINCOTE") AndAlso
               Not dicINC.ContainsKey(CDDTINCOTE?.Value) Then
                AddError(0, , ErrFieldInvalid(CDDTINCOTE))
            End If

            If Not IndicatorsEnum.Forbidden.Key.Equals(MDDTFOB?.Indicator.Key) AndAlso WasInformed("MDDTFOB") Then
                'Se verifica si sumariza lo informado a nivel de items cuando se registra el monto de la declaración
                Dim CDDTDEVFOBJ As FieldIniStructure = GetItem(DDT, "CDDTDEVFOB")
                If CDDTDEVFOBJ Is Nothing OrElse String.IsNullOrEmpty(CDDTDEVFOBJ?.Value) Then
                    ' A missing currency for an informed FOB amount is reported here only when
                    ' IsRequired returns False for that currency.
                    If Not IsRequired("CDDTDEVFOB") Then AddError(0, , ErrRequired({"CDDTDEVFOB", "DDT"}))
                End If
                Dim MARTFOB As Decimal? = SumItems("MARTFOB")
                ' SumItems returns Nothing only when there are no ART tables. For example, items
                ' with MARTFOB 100 and 50 give 150, which must equal MDDTFOB. There is no zero
                ' guard here, so a sum of 0 is also compared.
                If MARTFOB IsNot Nothing AndAlso MARTFOB <> MDDTFOB?.Value.ConvertNulleableDecimal Then AddError(0, , $"La suma del monto {"MARTFOB"} de los items, no es igual al monto de la declaración.")
            End If

            If Not IndicatorsEnum.Forbidden.Key.Equals(MDDTFLE?.Indicator?.Key) AndAlso WasInformed("MDDTFLE") Then
                'Se verifica si sumariza lo informado a nivel de items cuando se registra el monto de la declaración
                Dim CDDTDEVFLEJ As FieldIniStructure = GetItem(DDT, "CDDTDEVFLE")
                If CDDTDEVFLEJ Is Nothing OrElse String.IsNullOrEmpty(CDDTDEVFLEJ?.Value) Then
                    If Not IsRequired("CDDTDEVFLE") Then AddError(0, , ErrRequired({"CDDTDEVFLE", "DDT"}))
                End If
                Dim MARTFLE As Decimal? = SumItems("MARTFLE")
                ' The greater-than-zero guard skips the comparison when the items total 0, for
                ' example when no ART item carries MARTFLE. In that case MDDTFLE may hold any
                ' value.
                If MARTFLE IsNot Nothing AndAlso MARTFLE > 0 AndAlso MARTFLE <> MDDTFLE?.Value.ConvertNulleableDecimal Then AddError(0, , $"La suma del monto {"MARTFLE"} de los items, no es igual al monto de la declaración.")
            End If

            If Not IndicatorsEnum.Forbidden.Key.Equals(MDDTASS?.Indicator?.Key) AndAlso WasInformed("MDDTASS") Then
                'Se verifica si sumariza lo informado a nivel de items cuando se registra el monto de la declaración
                Dim CDDTDEVASSJ As FieldIniStructure = GetItem(DDT, "CDDTDEVASS")
                If CDDTDEVASSJ Is Nothing OrElse String.IsNullOrEmpty(CDDTDEVASSJ?.Value) Then
                    If Not IsRequired("CDDTDEVASS") Then AddError(0, , ErrRequired({"CDDTDEVASS", "DDT"}))
                End If
                Dim MARTASS As Decimal? = SumItems("MARTASS")
                ' Same rule as freight: the insurance amount is compared only when the items'
                ' MARTASS total is positive.
                If MARTASS IsNot Nothing AndAlso MARTASS > 0 AndAlso MARTASS <> MDDTASS?.Value.ConvertNulleableDecimal Then AddError(0, , $"La suma del monto {"MARTASS"} de los items, no es igual al monto de la declaración.")
            End If

            If Not IndicatorsEnum.Forbidden.Key.Equals(GetIndicator("NDDTNUMCVT")) AndAlso WasInformed("NDDTNUMCVT") Then
                Dim CDDTMOTJ As FieldIniStructure = GetItem(DDT, "CDDTMOT")
                ' An informed NDDTNUMCVT makes CDDTMOT mandatory, even if the GEA parameters do
                ' not require CDDTMOT on their own.
                If CDDTMOTJ Is Nothing OrElse String.IsNullOrEmpty(CDDTMOTJ?.Value) Then AddError(0, , ErrRequired({"CDDTMOT", "DDT"}))
            End If

        Else
            ' Reached when ISTA is missing or no GEN row is valid on OperationDate. None of the
            ' derived fields are added, and none of the parameter-driven checks run.
            AddError("", "", "No existe un valor de parametrización para la destinación indicada.")
        End If
    End Sub

    Protected Function GetItem(ByVal pModel As IniFile, ByVal pColumn As String) As FieldIniStructure
        ' Returns the first field with that exact name. The result is Nothing when pModel is
        ' Nothing or has no such field.
        Return pModel?.Fields.Find(Function(d) d.Field = pColumn)
    End Function

    Protected Function GetIndicator(ByVal pColumn As String, Optional ByVal pNart As Long = 0) As String
        ' Searches the GEA tables of block "1000" for item pNart, where 0 means the header. It
        ' looks for a CGEAIND field whose Value names the column.
        Dim ColValor As FieldIniStructure = (From ini As IniFile In IniFile.FindAll(Function(c) c.NumberOfBlock = "1000" AndAlso c.ItemNumber = pNart AndAlso c.NameOfTable = "GEA")
                                             Select ini.Fields.Find(Function(d) d.Field = "CGEAIND" AndAlso d.Value = pColumn)).Where(Function(r) r IsNot Nothing).FirstOrDefault
        ' A column with no CGEAIND entry, or with an entry lacking an indicator, counts as
        ' Forbidden. Because of this, the unknown columns in the checks above are skipped.
        Return If(ColValor?.Indicator Is Nothing, Model.IndicatorsEnum.Forbidden.Key, ColValor.Indicator.Key)
    End Function

    Protected Function IsRequired(ByVal pColumn As String, Optional ByVal pNart As Long = 0) As Boolean
        ' Same lookup as GetIndicator, but on CGEAFOCMOD entries instead of CGEAIND.
        Dim ColValor As FieldIniStructure = (From ini As IniFile In IniFile.FindAll(Function(c) c.NumberOfBlock = "1000" AndAlso c.ItemNumber = pNart AndAlso c.NameOfTable = "GEA")
                                             Select ini.Fields.Find(Function(d) d.Field = "CGEAFOCMOD" AndAlso d.Value = pColumn)).Where(Function(r) r IsNot Nothing).FirstOrDefault
        ' Only an indicator whose key equals Required yields True; a missing entry or missing
        ' indicator yields False.
        Return If(ColValor?.Indicator Is Nothing, False, IndicatorsEnum.Required.Key.Equals(ColValor.Indicator.Key))
    End Function

    Protected Function WasInformed(ByVal pColumn As String, Optional ByVal pNart As Long = 0) As Boolean
        ' Uses the same CGEAFOCMOD lookup as IsRequired; here the answer depends on the entry's
        ' line number, not its indicator.
        Dim ColValor As FieldIniStructure = (From ini As IniFile In IniFile.FindAll(Function(c) c.NumberOfBlock = "1000" AndAlso c.ItemNumber = pNart AndAlso c.NameOfTable = "GEA")
                                             Select ini.Fields.Find(Function(d) d.Field = "CGEAFOCMOD" AndAlso d.Value = pColumn)).Where(Function(r) r IsNot Nothing).FirstOrDefault
        ' True only when the CGEAFOCMOD entry exists and its NumberOfLine is not 0.
        Return If(ColValor Is Nothing, False, Not ColValor.NumberOfLine.Equals(0))
    End Function

    Private Function SumItems(ByVal pColumn As String) As Decimal?
        ' Builds one entry per ART table, holding Nothing where that item has no pColumn field.
        ' The list is empty only when there are no ART tables at all.
        Dim ListaValores As List(Of FieldIniStructure) = (IniFile.FindAll(Function(z) z.NameOfTable = "ART").Select(Function(w) w.Fields.Find(Function(d) d.Field = pColumn)).ToList)
        If ListaValores IsNot Nothing AndAlso ListaValores.Count = 0 Then Return Nothing
        ' Only items that have a CARTTYP field with a value other than "G" are counted. For
        ' example, item 1 (type P, 100), item 2 (type G, 40) and item 3 (no CARTTYP, 10) total
        ' 100. Values that do not convert are skipped by the nullable Sum, and a set with nothing
        ' to add totals 0.
        Return (From campo In ListaValores
                Where campo IsNot Nothing AndAlso IniFile.FindAll(Function(z) z.NameOfTable = "ART").Select(Function(r) r.Fields.Find(Function(d) d.Field = "CARTTYP" And Not d.Value.Equals("G"))).Where(Function(n) n IsNot Nothing).Any(Function(n) n.ItemNumber = campo.ItemNumber)).Sum(Function(x) x.Value.ConvertNulleableDecimal)
    End Function

End Class
