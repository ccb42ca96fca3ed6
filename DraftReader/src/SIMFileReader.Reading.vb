' Parses an INI-style text file of bracketed table headers and FIELD=value lines into a list of
' IniFile blocks with their fields, then checks the block structure. The Read overloads for bytes
' and for a path both open a StreamReader and pass it to the StreamReader overload, which does the
' parsing. Each header opens a block owned either by the declaration (DDT) or by the current
' article (ART). The identifier fields of each block build a signature string, and the signatures
' are checked for repeats whenever a DDT or ART header arrives and again at end of file. Problems
' collect in ListOfErrors through AddError, and VerificaTablas inspects the IniFile list that Read
' fills.
Imports System.IO
Imports DraftReader.Model

Partial Public MustInherit Class SIMFileReader
#Region "Modificado para analizar tags vacios"
    ''' <summary>
    ''' Loads the column names of GEN and GEA into fieldsDDT and fieldsART; if the query returns no
    ''' rows, both arrays keep their previous values.
    ''' </summary>
    Private Sub ChargeFields()
        Dim simColumn = db.QueryDB(Of SchemaColumns)("SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME IN ('GEN','GEA') Order By TABLE_NAME")
        If simColumn.Count > 0 Then
            Dim columnGen = simColumn.FindAll(Function(c) c.TABLE_NAME = "GEN").Select(Function(c) c.COLUMN_NAME).ToList()
            ' CDDTPFXTIT is always appended to the GEN list, once, even when it is not a column of
            ' GEN.
            If Not columnGen.Exists(Function(c) c = "CDDTPFXTIT") Then
                columnGen.Add("CDDTPFXTIT")
            End If
            fieldsDDT = columnGen.ToArray()
            fieldsART = simColumn.FindAll(Function(c) c.TABLE_NAME = "GEA").Select(Function(c) c.COLUMN_NAME).ToArray()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The first argument fills {0} (field) and the second fills {1} (table); String.Format throws
    ''' FormatException if fewer than two are passed.
    ''' </summary>
    Private Function ErrRequired(ParamArray params As Object()) As String
        Return String.Format("Debe indicar un valor para el campo {0} de la tabla {1}.", params)
    End Function

    ''' <summary>
    ''' The null-conditional accesses make a Nothing field produce empty placeholders instead of
    ''' throwing.
    ''' </summary>
    Private Function ErrFieldInvalid(field As FieldIniStructure) As String
        Return String.Format("Valor incorrecto. Línea Nº '{0}', tabla '{1}', campo '{2}'",
                            field?.NumberOfLine, field?.Table, field?.Field)
    End Function

    Public Sub Read(pArchivo As Byte())
        Using tempStream As New MemoryStream(pArchivo)
            ' Both public overloads decode with Text.Encoding.Default, so the same bytes yield the
            ' same text whether given as an array or as a file.
            Using simStream = New StreamReader(tempStream, Text.Encoding.Default)
                Me.Read(simStream)
            End Using
        End Using
    End Sub

    Public Sub Read(pArchivo As String)
        Using sim = New StreamReader(pArchivo, Text.Encoding.Default)
            Me.Read(sim)
        End Using
    End Sub

    Public Sub Read(reader As StreamReader)
        Try
            Dim varTable As String = String.Empty
            Dim tableName As String = String.Empty
            ' numberOfBlock is always one ahead of the block being filled, so field lines use
            ' numberOfBlock - 1. Likewise ItemNumber - 1 is the current article: the first ART
            ' header raises it to 2, giving article 1.
            Dim numberOfBlock = 1L
            Dim ItemNumber = 1L
            Dim NumberOfLine = 1L
            Dim CCPLCon As String = String.Empty

#Region "Agregado 7/11 para identificar CCPL con CCPL-INV-TRI-OPC"
            Dim lineOfCode As String
#End Region
            ' Keys are "TABLE_block"; values are signatures of the form
            ' "TABLE|item|FIELD:value|..." that CheckDuplicates compares.
            Dim ListCodeOfBlock = New Dictionary(Of String, String)
            ChargeTables()
            ' Both lists are cleared so the same reader object can parse several files.
            ListOfErrors.Clear()
            IniFile.Clear()
            Do While Not reader.EndOfStream
                ' FiltraChars sees the CCPL= line from before this one, because CCPLCon is updated
                ' only after filtering.
                lineOfCode = FiltraChars(reader.ReadLine(), CCPLCon)
                If lineOfCode.StartsWith("CCPL=", StringComparison.OrdinalIgnoreCase) Then
                    CCPLCon = lineOfCode
                End If
                If lineOfCode.StartsWith("[") AndAlso lineOfCode.EndsWith("]") Then
                    tableName = lineOfCode.Substring(1, lineOfCode.Length - 2).ToUpper
                    Select Case tableName
                        Case "DDT"
                            varTable = tableName
                        Case "ART"
                            varTable = tableName
                            ItemNumber += 1
                        Case Else
                            ' Any other table belongs to the DDT until the first ART block exists,
                            ' and from then on to the latest article.
                            varTable = If(IniFile.Exists(Function(c) c.NameOfTable.Equals("ART")) = False, "DDT", "ART")
                    End Select
                    ' Repeats are checked only among the blocks gathered since the previous
                    ' DDT/ART header, because a successful check clears the dictionary. On a
                    ' repeat, Read stops and leaves IniFile partly filled.
                    If (tableName = "ART" Or tableName = "DDT") Then
                        If Not CheckDuplicates(ListCodeOfBlock) Then
                            Exit Sub
                        End If
                    End If

                    ' Example: [DDT] gives "DDT_1" with "DDT|0"; a following [ART] gives "ART_2"
                    ' with "ART|1"; a line NART=5 then turns that into "ART|1|NART:5".
                    ListCodeOfBlock.Add(String.Format("{0}_{1}", tableName, numberOfBlock),
                                        String.Concat(tableName, "|", If(varTable.Contains("ART"), ItemNumber - 1, 0)))
                    IniFile.Add(New IniFile With {
                                .NameOfTable = tableName, .AsignedTo = varTable, .NumberOfBlock = numberOfBlock,
                                .NumberOfLine = NumberOfLine, .ItemNumber = If(varTable.Contains("ART"), ItemNumber - 1, 0),
                                .Fields = New List(Of FieldIniStructure)
                                })
                    numberOfBlock += 1
                ElseIf lineOfCode.StartsWith(";") = False AndAlso lineOfCode.Contains("=") Then
                    Dim field As String
                    Dim value As String
                    ' The line is split at the first "=", so a value may itself contain "=". The
                    ' field is trimmed and upper-cased; the value is trimmed and keeps its case.
                    Dim indexToCut = lineOfCode.IndexOf("="c)
                    field = Trim(lineOfCode.Substring(0, indexToCut))?.ToUpper
                    value = lineOfCode.Substring(indexToCut + 1, lineOfCode.Length - indexToCut - 1)?.Trim
                    ' Nullability comes from the Tables entry of the owner (DDT or ART), not of
                    ' tableName, and is Nothing when no entry matches.
                    Dim isNull = Tables.Find(Function(t) t.TableName = varTable)?.IsNulleable
                    Dim kySrt = String.Format("{0}_{1}", tableName, numberOfBlock - 1)
                    ' A field before any header has an empty tableName, which counts as an
                    ' identifier. The lookup of "_0" then throws KeyNotFoundException, and the
                    ' Catch wraps it.
                    If IsIdentifierOf(tableName, field) Then
                        ListCodeOfBlock(kySrt) = String.Concat(ListCodeOfBlock(kySrt), "|", field, ":", value)
                    End If
                    IniFile.Find(Function(i) i.NumberOfBlock = numberOfBlock - 1 And i.NameOfTable = tableName).Fields.Add(New FieldIniStructure With {
                                .Field = field,
                                .NumberOfLine = NumberOfLine,
                                .NumberOfBlock = numberOfBlock - 1,
                                .Value = value,
                                .Table = tableName,
                                .IsNulleable = isNull,
                                .ItemNumber = If(varTable.Contains("ART"), ItemNumber - 1, 0)
                                })
                End If

                ' KeepParsing can end the read early, skipping the final duplicate check.
                If Not KeepParsing(tableName, NumberOfLine, numberOfBlock, ItemNumber) Then
                    Exit Sub
                End If
                NumberOfLine += 1
            Loop
            ' The last group is checked here because no further header triggers it.
            If Not CheckDuplicates(ListCodeOfBlock) Then
                Exit Sub
            End If
        Catch ex As Exception
            Logger.LogError(ex, "Problema inesperado en la lectura del archivo")
            Throw New ApplicationException("Problema inesperado en la lectura del archivo", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns whether a column is part of a block's identity. Tables not listed treat every field
    ''' as an identifier; both arguments are already upper-case.
    ''' </summary>
    Private Function IsIdentifierOf(tableName As String, pColumn As String) As Boolean
        Select Case tableName
            Case "DDT"
                Return "IDDT".Equals(pColumn)
            Case "ART"
                Return "IDDT,NART".Split(","c).Contains(pColumn)
            Case "CPL"
                Return "ICPL,NART,CCPL".Split(","c).Contains(pColumn)
            Case "DVD"
                Return "IDVD,NART,CDVDDOC,LDVDREFDOC".Split(","c).Contains(pColumn)
            Case "BUL"
                Return "IDDT,CBULEXT,NBULLIG".Split(","c).Contains(pColumn)
            Case "SRG"
                Return "ISRG,NART,CSRG".Split(","c).Contains(pColumn)
            Case "TRC"
                Return "IDDT,CTRCTIPDOC,CTRCNUMDOC".Split(","c).Contains(pColumn)
            Case "DCN"
                Return "IDCN,NDCNART,IDCNAPU,NDCNARTAPU,NDCNSBTAPU".Split(","c).Contains(pColumn)
            Case "SBT"
                Return "IDDT,NART,ISBT".Split(","c).Contains(pColumn)
            Case Else
                Return True
        End Select
    End Function

    ''' <summary>
    ''' Reports one error per repeated signature. For example, "ART|1|NART:5" twice gives item
    ''' "0001" and causante "NART:5". The dictionary is cleared only when no repeats are found.
    ''' </summary>
    Private Function CheckDuplicates(dicVal As Dictionary(Of String, String))
        If dicVal.Values.Distinct().Count <> dicVal.Count Then
            Dim duplicated = dicVal.GroupBy(Function(k) k.Value).
                Where(Function(g) g.Count > 1).
                Select(Function(s) New With {.Key = s.Key, .Count = s.Count}).ToList
            For Each duplicate In duplicated
                Dim tempKey = duplicate.Key.Split("|"c)
                Dim causante = String.Join("|", tempKey.Skip(2))
                AddError(tempKey(1).PadLeft(4, "0"c), causante, String.Format("Existen registros repetidos en la tabla {0}", tempKey(0)))
            Next
            Return False
        End If
        dicVal.Clear()
        Return True
    End Function

    ''' <summary>
    ''' Shadows VB's Trim inside this class; a Nothing argument throws NullReferenceException.
    ''' </summary>
    Private Function Trim(v As String) As String
        Trim = v.Trim
    End Function

    ''' <summary>
    ''' The suffix flag is true only when the last CCPL line was CON-INV-TRI-OPC1 and the current
    ''' line is an MCPL= line.
    ''' </summary>
    Private Function FiltraChars(ByVal pStr As String, Optional pCCPL As String = "") As String
        Return pStr.FiltraCharsSuf(pCCPL.Equals("CCPL=CON-INV-TRI-OPC1", StringComparison.OrdinalIgnoreCase) AndAlso pStr.StartsWith("MCPL=", StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>
    ''' Item becomes a four-digit zero-padded number when pNart is numeric, and empty otherwise.
    ''' </summary>
    Protected Sub AddError(pNart As String, Optional ByVal pSource As String = "", Optional pDesc As String = "")
        ListOfErrors.Add(New LectureErrors With {
                                    .Causante = pSource,
                                    .Descripcion = pDesc,
                                    .Item = If(pNart.IsNumeric, pNart.PadLeft(4, "0"c), String.Empty)
                                    })
    End Sub

    ''' <summary>
    ''' Valida los Tags de las tablas cargadas, no debe encontrar tags que no se correspondan con las tablas de la declaración.
    ''' </summary>
    ''' <returns>True:    si las Tablas contenidas en el archivo se corresponden con una DDT.</returns>
    Public Function VerificaTablas() As Boolean
        ' The first parsed block must be DDT; an empty file fails here too.
        If IniFile.Count = 0 OrElse IniFile(0)?.NameOfTable <> "DDT" Then
            AddError("", "", "La primer tabla debe ser la DDT. Línea Nº 1")
            Return False
        End If

        Dim listDdt = IniFile.Where(Function(x) x.NameOfTable = "DDT").ToList
        ' Each DDT block gets its own error with its line, so the user sees every occurrence.
        If listDdt.Count > 1 Then
            For index = 0 To listDdt.Count - 1
                AddError("", "", $"La tabla DDT debe existir una sola vez. Línea Nº {listDdt(index).NumberOfLine}")
            Next
            Return False
        ElseIf Not IniFile.Exists(Function(x) x.NameOfTable = "ART") Then
            AddError("", "", "La tabla ART debe existir al menos una vez")
            Return False
        End If

        ' Finds blocks owned by the DDT whose table is not in Tables. Their ItemNumber is 0, so
        ' AddError records item "0000".
        Dim ddtNotFound = IniFile.Where(Function(r) Not r.NameOfTable.Equals("DDT") And
                                        r.AsignedTo.Equals("DDT") AndAlso
                                        Tables.Any(Function(t) t.TableName.Equals(r.NameOfTable)) = False).ToList

        ' The checks stop at the first failing stage, so errors from later stages are not reported
        ' in the same pass.
        If (ddtNotFound IsNot Nothing) AndAlso ddtNotFound.Count > 0 Then
            For index = 0 To ddtNotFound.Count - 1
                AddError(ddtNotFound(index).ItemNumber, "",
                         $"La tabla {ddtNotFound(index).NameOfTable} indicada, no es una tabla permitida para la Declaración. Línea Nº {ddtNotFound(index).NumberOfLine}")
            Next
            Return False
        End If

        ' Same check for blocks owned by articles, reported with the article number.
        Dim articuloNotFound = IniFile.Where(Function(r) Not r.NameOfTable.Equals("ART") And
                                             r.AsignedTo.Equals("ART") AndAlso
                                             Tables.Any(Function(t) t.TableName.Equals(r.NameOfTable)) = False).ToList

        If (articuloNotFound IsNot Nothing) AndAlso articuloNotFound.Count > 0 Then
            For index = 0 To articuloNotFound.Count - 1
                AddError(articuloNotFound(index).ItemNumber, "",
                         $"La tabla {articuloNotFound(index).NameOfTable} indicada, no es una tabla permitida para los Articulos. Línea Nº {articuloNotFound(index).NumberOfLine}")
            Next
            Return False
        End If
        Return True
    End Function

End Class
