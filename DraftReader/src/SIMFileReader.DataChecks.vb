' Checks the values loaded by ChargeData before they are used, recording each problem through
' AddError with its item number and source line. VerificarDatos runs the stages in a fixed order:
' NARTEXT item numbering, NART item identity, then Number, Date and String fields, matched by
' table and column against the Tables definitions. After each stage it stops and returns False if
' ListOfErrors holds anything, so later stages only see data that passed the earlier ones. The
' validators also rewrite some values in place, such as zero-padded item numbers, comma decimals
' and padded dates.
Imports System.ComponentModel
Imports System.Globalization
Imports DraftReader.Model

Partial Public MustInherit Class SIMFileReader

#Region "Properties"

#End Region

#Region "Methods"


    ''' <summary>
    ''' Returns True only when no stage leaves entries in ListOfErrors. Because it can rewrite
    ''' FieldIniStructure values, calling it changes the loaded data as well as checking it.
    ''' </summary>
    Public Function VerificarDatos() As Boolean

        ' Loads IniFile before any check reads it.
        ChargeData()

        'Verificacion del Numero de Item
        Dim lstNumOfItem As List(Of FieldIniStructure) = IniFile.OrderBy(Function(d) d.NumberOfBlock).Select(Function(d) d.Fields.Find(Function(f) f.Field.Equals("NARTEXT"))).Where(Function(y) Not y Is Nothing).ToList()

        ' Takes one NARTEXT field per block, ordered by NumberOfBlock, and expects the values to
        ' run 1, 2, 3… in that order. For example, with values 1, 2, 4 the third item fails the i
        ' + 1 test.
        If lstNumOfItem.Count > 0 Then
            For i As Integer = 0 To lstNumOfItem.Count - 1
                If lstNumOfItem(i).Value.IsNumeric = False Then
                    AddError(lstNumOfItem(i).ItemNumber, "", String.Format("El valor indicado en el campo {0} debe ser numérico. Línea Nº {1}.", lstNumOfItem(i).Field, lstNumOfItem(i).NumberOfLine))
                ElseIf CDbl(lstNumOfItem(i).Value) > 9999 Then
                    AddError(lstNumOfItem(i).ItemNumber, "", String.Format("El valor indicado en el campo {0} debe ser menor a 9999. Línea Nº {1}.", lstNumOfItem(i).Field, lstNumOfItem(i).NumberOfLine))
                ElseIf CDbl(lstNumOfItem(i).Value) < 0 Then
                    AddError(lstNumOfItem(i).ItemNumber, "", String.Format("El valor indicado en el campo {0} debe ser mayor a 0. Línea Nº {1}.", lstNumOfItem(i).Field, lstNumOfItem(i).NumberOfLine))
                ElseIf CDbl(lstNumOfItem(i).Value) <> i + 1 Then
                    AddError(lstNumOfItem(i).ItemNumber, "", String.Format("El número de item indicado no es correlativo. Línea Nº {0}.", lstNumOfItem(i).NumberOfLine))
                    ' After the first gap, every later position would also be reported as out of
                    ' sequence, so only the first break is recorded.
                    Exit For
                ElseIf Len(lstNumOfItem(i).Value) < 4 Then
                    ' This branch runs only after all the range and sequence tests have passed. It
                    ' pads the value to four digits, so "7" becomes "0007".
                    lstNumOfItem(i).Value = lstNumOfItem(i).Value.PadLeft(4, "0")
                End If
            Next

            ' The test covers the whole ListOfErrors, so any error already recorded, not only
            ' those from this loop, ends the verification here.
            If ListOfErrors.Count > 0 Then Return False
        End If

        'Verificacion del ítem
        Dim lstItems As List(Of FieldIniStructure) = IniFile.OrderBy(Function(d) d.NumberOfBlock).Select(Function(d) d.Fields.Find(Function(f) f.Field.Equals("NART"))).Where(Function(y) Not y Is Nothing AndAlso (y.Value.IsNumeric = False OrElse Not y.ItemNumber = CDbl(y.Value))).ToList()

        ' The query keeps only NART fields whose value is not numeric or differs from their own
        ' ItemNumber, so every entry here is an error.
        If lstItems.Count > 0 Then
            ' The Where clause short-circuits with OrElse, so CDbl only ever sees values that
            ' passed IsNumeric.
            For i As Integer = 0 To lstItems.Count - 1
                AddError(lstItems(i).ItemNumber, "", String.Format("El ítem {0}, no es válido en esta posición. Línea Nº {1}.", lstItems(i).Value, lstItems(i).NumberOfLine))
            Next
            If ListOfErrors.Count > 0 Then Return False
        End If

        'Verificacion de Numeros
        Dim lstNumber = From d In IniFile
                        Select fields = d.Fields.FindAll(Function(f) Tables.Any(Function(t) t.TableName = f.Table AndAlso t.Column = f.Field AndAlso t.DataType = DataType.Number))
                        Where Not fields Is Nothing AndAlso fields.Count > 0

        ' Each element is the list of one block's fields whose table and column are declared as
        ' DataType.Number in Tables. Blocks with no such fields are filtered out.
        If lstNumber.Count > 0 Then

            For Each lstField As List(Of FieldIniStructure) In lstNumber
                For i As Integer = 0 To lstField.Count - 1
                    EsNumeroValido(lstField(i))
                Next
            Next

            If ListOfErrors.Count > 0 Then Return False
        End If

        'Verificacion de Fechas
        Dim lstDate = From d In IniFile
                        Select fields = d.Fields.FindAll(Function(f) Tables.Any(Function(t) t.TableName = f.Table AndAlso t.Column = f.Field AndAlso t.DataType = DataType.Date))
                        Where Not fields Is Nothing AndAlso fields.Count > 0

        If lstDate.Count > 0 Then

            For Each lstField As List(Of FieldIniStructure) In lstDate
                For i As Integer = 0 To lstField.Count - 1
                    EsFechaValida(lstField(i))
                Next

            Next

            If ListOfErrors.Count > 0 Then Return False
        End If

        'Verificacion de String
        Dim lstString = From d In IniFile
                        Select fields = d.Fields.FindAll(Function(f) Tables.Any(Function(t) t.TableName = f.Table AndAlso t.Column = f.Field AndAlso t.DataType = DataType.String))
                        Where Not fields Is Nothing AndAlso fields.Count > 0


        If lstString.Count > 0 Then

            For Each lstField As List(Of FieldIniStructure) In lstString
                For i As Integer = 0 To lstField.Count - 1
                    EsStringValido(lstField(i))
                Next
            Next

            If ListOfErrors.Count > 0 Then Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Checks one numeric field and normalises it, stopping at the first failure. Digits and
    ''' Mascara override the limits taken from the matching Tables entry. The value ends with a
    ''' comma as its decimal separator.
    ''' </summary>
    Private Sub EsNumeroValido(pItem As FieldIniStructure, Optional Digits As Long = 0, Optional Mascara As String = Nothing)

        If pItem.Value.IsNumeric = False Then
            AddError(pItem.ItemNumber, "", String.Format("El valor {0} indicado en el campo {1} de la tabla {2} debe ser numérico. Línea Nº {3}.", pItem.Value, pItem.Field, pItem.Table, pItem.NumberOfLine))
            Exit Sub
        End If

        ' For values matching NumberPattern, dots are removed and commas turned into dots. For
        ' example, "1.234,5" would become "1234.5".
        If NumberPattern.IsMatch(pItem.Value) Then
            pItem.Value = pItem.Value.Replace(".", "")
            pItem.Value = pItem.Value.Replace(",", ".")
        End If

        ' After normalising, a second dot can only mean more than one decimal separator.
        If pItem.Value.Count(Function(z) z = ".") > 1 Then
            AddError(pItem.ItemNumber, "", String.Format("El valor {0} indicado en el campo {1} de la tabla {2} contiene más de un separador decimal. Línea Nº {3}.", pItem.Value, pItem.Field, pItem.Table, pItem.NumberOfLine))
            Exit Sub
        End If

        ' Any comma left at this point was not converted above, so it is reported as the wrong
        ' separator.
        If StringContains(pItem.Value, ",") Then
            AddError(pItem.ItemNumber, "", String.Format("El separador decimal del campo {0} de la tabla {1} es incorrecto. Línea Nº {2}.", pItem.Field, pItem.Table, pItem.NumberOfLine))
            Exit Sub
        End If

        If CDbl(pItem.Value) < 0 Then
            AddError(pItem.ItemNumber, "", String.Format("El valor {0} indicado del campo {1} de la tabla {2} debe ser mayor a 0. Línea Nº {3}.", pItem.Value, pItem.Field, pItem.Table, pItem.NumberOfLine))
            Exit Sub
        End If

        Dim lTable = Tables.Find(Function(z) z.TableName.Equals(pItem.Table) AndAlso z.Column.Equals(pItem.Field))

        ' A Digits of 0 means no override was given, so the table's limit is used.
        If Digits = 0 Then Digits = lTable.Digits

        ' Len counts the whole string, including the dot and the decimals. For example, "123.45"
        ' has length 6.
        If Len(pItem.Value) > Digits Then
            AddError(pItem.ItemNumber, "", String.Format("El valor {0} indicado del campo {1} de la tabla {2} supera la cantidad de dígitos enteros permitidos ({3}). Línea Nº {4}.", pItem.Value, pItem.Field, pItem.Table, lTable.Digits, pItem.NumberOfLine))
            Exit Sub
        End If

        ' A mask such as "9.99" sets lTable.Decimals to 2, the length of the part after the dot.
        If Not Mascara Is Nothing AndAlso Mascara.Contains(".") Then
            lTable.Decimals = Mascara.Split(".")(1).Length
        End If

        If StringContains(pItem.Value, ".") Then
            If Len(pItem.Value.Split(".")(1)) > lTable.Decimals Then
                AddError(pItem.ItemNumber, "", String.Format("El valor {0} indicado del campo {1} de la tabla {2} supera la cantidad de decimales permitidos ({3}). Línea Nº {4}.", pItem.Value, pItem.Field, pItem.Table, lTable.Decimals, pItem.NumberOfLine))
            End If
            ' The dot is turned back into a comma even when too many decimals were just reported,
            ' since this branch does not exit.
            pItem.Value = pItem.Value.Replace(".", ",")
        End If

        If pItem.Value.Equals(0) Then pItem.Value = String.Empty

    End Sub

    ''' <summary>
    ''' Uses VB string comparison, where an empty string equals Nothing. So both a Nothing value and
    ''' an empty value return False, as does an empty find.
    ''' </summary>
    Private Function StringContains(value As String, find As String) As Boolean
        Return value <> Nothing AndAlso Not String.IsNullOrEmpty(find) AndAlso value.IndexOf(find) >= 0
    End Function

    ''' <summary>
    ''' Limits the field's length to the table's Digits, unless large is passed. Only the length is
    ''' checked, and the value is never changed.
    ''' </summary>
    Private Sub EsStringValido(pItem As FieldIniStructure, Optional large As Long = 0)

        Dim lTable = Tables.Find(Function(z) z.TableName.Equals(pItem.Table) AndAlso z.Column.Equals(pItem.Field))

        If large = 0 Then large = lTable.Digits

        If Len(pItem.Value) > large Then
            AddError(pItem.ItemNumber, "", String.Format("El valor {0} indicado del campo {1} de la tabla {2} supera la cantidad de dígitos permitidos ({3}). Línea Nº {4}.", pItem.Value, pItem.Field, pItem.Table, large, pItem.NumberOfLine))
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Accepts day/month/year with parts that may be shorter than full width. It stops at the first
    ''' failed check, and stores the zero-padded form when the input was not already ten characters
    ''' long.
    ''' </summary>
    Private Sub EsFechaValida(pItem As FieldIniStructure)

        If pItem.Value.Length > 10 OrElse pItem.Value.Split("/"c).Count <> 3 Then
            AddError(pItem.ItemNumber, "", String.Format("La fecha indicada en el campo {0} de la tabla {1} no tiene el formato correcto. Línea Nº {2}.", pItem.Field, pItem.Table, pItem.NumberOfLine))
            Exit Sub
        End If

        ' Pads each part to full width, so "1/2/2020" gives "01", "02" and "2020" for the exact
        ' parse.
        Dim day = pItem.Value.Split("/"c)(0).PadLeft(2, "0")
        Dim month = pItem.Value.Split("/"c)(1).PadLeft(2, "0")
        Dim year = pItem.Value.Split("/"c)(2).PadLeft(4, "0")

        Dim dDate As DateTime
        If Not DateTime.TryParseExact(day & "/" & month & "/" & year, "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, dDate) Then
            AddError(pItem.ItemNumber, "", String.Format("La fecha indicada en el campo {0} de la tabla {1} no tiene el formato correcto. Línea Nº {2}.", pItem.Field, pItem.Table, pItem.NumberOfLine))
            Exit Sub
        End If

        ' Rebuilds the date from the raw parts, implicitly converted to numbers, and compares it
        ' with the parsed date as text.
        If CStr(dDate) <> CStr(New DateTime(pItem.Value.Split("/"c)(2), pItem.Value.Split("/"c)(1), pItem.Value.Split("/"c)(0))) Then
            AddError(pItem.ItemNumber, "", String.Format("La fecha indicada en el campo {0} de la tabla {1} no tiene el formato correcto. Línea Nº {2}.", pItem.Field, pItem.Table, pItem.NumberOfLine))
            Exit Sub
        End If

        ' The date is written as day/month/year and must match the padded parts to pass.
        If dDate.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) <> day & "/" & month & "/" & year Then
            AddError(pItem.ItemNumber, "", String.Format("La fecha indicada en el campo {0} de la tabla {1} no tiene el formato correcto. Línea Nº {2}.", pItem.Field, pItem.Table, pItem.NumberOfLine))
            Exit Sub
        End If


        ' Dates outside the range from 1 January 1800 to 31 December 3000 are rejected, even when
        ' they are valid calendar dates.
        If dDate < New DateTime(1800, 1, 1) Or dDate > New DateTime(3000, 12, 31) Then
            AddError(pItem.ItemNumber, "", String.Format("La fecha indicada en el campo {0} de la tabla {1} debe ser >= 01/01/1800 y <= 31/12/3000. Línea Nº {2}.", pItem.Field, pItem.Table, pItem.NumberOfLine))
            Exit Sub
        End If

        ' A ten-character value already has the padded form, so only shorter inputs such as
        ' "1/2/2020" are rewritten, here to "01/02/2020".
        If pItem.Value.Length <> 10 Then
            pItem.Value = day & "/" & month & "/" & year
        End If

    End Sub

#End Region

End Class
