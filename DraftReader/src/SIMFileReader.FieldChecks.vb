' Validates the parsed INI blocks in IniFile against the known table/column pairs in Tables, then
' trims the field lists before they are used. The checks run in stages, and the first stage that
' finds problems records them through AddError and returns False, so later checks and all pruning
' are skipped. If every check passes, fields outside the ART and DDT allowed lists are removed,
' along with one fixed field from each of several other tables. Blocks left with no fields are
' then dropped.
Imports DraftReader.Model

Partial Public MustInherit Class SIMFileReader

    ''' <summary>
    ''' Returns True only when all three checks pass; IniFile is modified only in that case.
    ''' </summary>
    Public Function VerificarCampos() As Boolean

        ' ChargeFields runs first; every check below reads IniFile and Tables after it.
        ChargeFields()
        ' Find returns only the first field per block whose Table/Field pair is absent from
        ' Tables, so a block with several bad columns reports just one of them.
        Dim ListaNoValida As List(Of FieldIniStructure) = IniFile.Select(Function(z) z.Fields.Find(Function(d) Not Tables.Any(Function(k) k.TableName = d.Table AndAlso k.Column = d.Field AndAlso k.Column.Equals(d.Field)))).Where(Function(y) y IsNot Nothing).ToList()
        If ListaNoValida IsNot Nothing AndAlso ListaNoValida.Count > 0 Then
            For i = 0 To ListaNoValida.Count - 1
                AddError(ListaNoValida.Item(i).ItemNumber, String.Empty, String.Format("La columna {0} indicada en la tabla {1} no es una columna válida. Línea Nº {2}", ListaNoValida.Item(i).Field, ListaNoValida.Item(i).Table, ListaNoValida.Item(i).NumberOfLine))
            Next
            Return False
        End If
        '------------
        Dim ListaRepetidos As List(Of FieldIniStructure) = IniFile.Select(Function(z) z.Fields.Where(Function(d) Tables.Any(Function(k) k.TableName = d.Table AndAlso k.Column = d.Field AndAlso k.Column.Equals(d.Field)))).SelectMany(Function(d) d).GroupBy(Function(x) (New With {Key .Field = x.Field, Key .NumberOfBlock = x.NumberOfBlock})).Where(Function(d) d.Count > 1).SelectMany(Function(d) d).ToList()
        ' The list above groups valid fields from all blocks by Field and NumberOfBlock, and keeps
        ' every member of a group of two or more, so each copy of a duplicated column gets its own
        ' error.
        If ListaRepetidos IsNot Nothing AndAlso ListaRepetidos.Count > 0 Then
            For i = 0 To ListaRepetidos.Count - 1
                AddError(ListaRepetidos.Item(i).ItemNumber, String.Empty, String.Format("La columna {0}, ya se encuentra en la tabla {1}. Línea Nº {2}, campo = {0}", ListaRepetidos.Item(i).Field, ListaRepetidos.Item(i).Table, ListaRepetidos.Item(i).NumberOfLine))
            Next
            Return False
        End If
        '------------
        Dim noVacios = IniFile.Select(Function(z) z.Fields.Find(Function(d) d.Value = String.Empty)).Where(Function(y) y IsNot Nothing).ToList()
        ' As in the first check, only the first field with an empty Value in each block is
        ' reported.
        If noVacios IsNot Nothing AndAlso noVacios.Count > 0 Then
            For i = 0 To noVacios.Count - 1
                AddError(noVacios.Item(i).ItemNumber, String.Empty, String.Format("Debe indicar un valor para el campo {0} de la tabla {1}.", noVacios.Item(i).Field, noVacios.Item(i).Table))
            Next
            Return False
        End If
        '------------
        IniFile.FindAll(Function(r) r.NameOfTable.Equals("ART")).ForEach(Sub(obj) obj.Fields.RemoveAll(Function(d) Not fieldsART.Any(Function(u) u = d.Field) AndAlso Not fieldsNecesaryART.Any(Function(n) n = d.Field)))
        '------------
        IniFile.FindAll(Function(r) r.NameOfTable.Equals("DDT")).ForEach(Sub(obj) obj.Fields.RemoveAll(Function(d) Not fieldsDDT.Any(Function(u) u = d.Field) AndAlso Not fieldsNecesaryDDT.Any(Function(n) n = d.Field)))
        '------------
        IniFile.FindAll(Function(r) r.NameOfTable.Equals("CPL")).ForEach(Sub(obj) obj.Fields.RemoveAll(Function(d) d.Field = "ICPL"))
        '------------
        IniFile.FindAll(Function(r) r.NameOfTable.Equals("DVD")).ForEach(Sub(obj) obj.Fields.RemoveAll(Function(d) d.Field = "IDVD"))
        '------------
        IniFile.FindAll(Function(r) r.NameOfTable.Equals("SRG")).ForEach(Sub(obj) obj.Fields.RemoveAll(Function(d) d.Field = "ISRG"))
        '------------
        IniFile.FindAll(Function(r) r.NameOfTable.Equals("DCN")).ForEach(Sub(obj) obj.Fields.RemoveAll(Function(d) d.Field = "IDCN"))
        '------------
        IniFile.FindAll(Function(r) r.NameOfTable.Equals("BUL")).ForEach(Sub(obj) obj.Fields.RemoveAll(Function(d) d.Field = "NBULLIG"))
        '------------
        IniFile.RemoveAll(Function(c) c.Fields.Count.Equals(0))
        ' Reached only after pruning, so a block whose only fields were removed is no longer in
        ' IniFile.
        Return True

    End Function

End Class
