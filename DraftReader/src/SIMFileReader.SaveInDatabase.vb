' Saves the records parsed from a file as one document. It builds a document identifier, stamps it
' onto every record group as a linking key, and passes all groups to the database in one DataSet.
' Control runs straight through: reserve a sequence number, compose the identifier, then for each
' table name take the matching records from the IniFile collection, set or add the key field, and
' convert them into a named DataTable. The DDT and ART groups are always converted; the other
' groups only when records exist. Records in the IniFile collection are changed in place, and the
' sequence number is written back only after the bulk insert.
Imports DraftReader.Model
Imports Newtonsoft.Json
Imports DraftReader.Model.Types

Partial Public MustInherit Class SIMFileReader

#Region " Save in Database Methods "

    ''' <summary>
    ''' Precondition: the IniFile collection holds at least one DDT record carrying CDDTBUR and ISTA
    ''' fields, otherwise ddtList(0) or the Find results fail before anything is written. Only the
    ''' first DDT record receives the identifier fields, though the whole DDT list is converted.
    ''' </summary>
    Public Sub SaveInDatabase()
        ' The number reserved here is both embedded in the identifier and passed to UpdateNroInt
        ' at the end, so the two stay in step.
        Dim NextNro As Integer = GetNextNroInt()
        Dim ds As New DataSet

        Dim ddtList As List(Of IniFile) = IniFile.FindAll(Function(r) r.NameOfTable.Equals("DDT"))

        ' Identifier layout: two-digit year of OperationDate, then the CDDTBUR and ISTA values,
        ' then NextNro left-padded with zeros to six digits, then "@". For NextNro 42 the numeric
        ' part is "000042"; PadLeft never truncates, so a number above 999999 makes the identifier
        ' longer instead of wrapping.
        IDDT = OperationDate.ToString("yy") & ddtList(0).Fields.Find(Function(r) r.Field = "CDDTBUR").Value & ddtList(0).Fields.Find(Function(r) r.Field = "ISTA").Value & NextNro.ToString.PadLeft(6, "0"c) & "@"

        ' IDDT and IDDTEXT get the same value and are appended without checking for an existing
        ' field, unlike the ICPL and IDVD steps below, which overwrite a field that is already
        ' present.
        ddtList(0).Fields.Add(New FieldIniStructure With {.Field = "IDDT", .Value = IDDT})
        ddtList(0).Fields.Add(New FieldIniStructure With {.Field = "IDDTEXT", .Value = IDDT})

        ' The DDT record gets ICPL only when some CPL record is assigned to "DDT" itself; CPL
        ' records assigned to articles don't trigger this.
        If IniFile.Exists(Function(r) r.NameOfTable.Equals("CPL") AndAlso r.AsignedTo = "DDT") Then
            If ddtList(0).Fields.Exists(Function(r) r.Field = "ICPL") Then
                ddtList(0).Fields.Find(Function(r) r.Field = "ICPL").Value = IDDT
            Else
                ddtList(0).Fields.Add(New FieldIniStructure With {.Field = "ICPL", .Value = IDDT})
            End If
        End If

        ' Same rule as for ICPL, applied to DVD records assigned to "DDT".
        If IniFile.Exists(Function(r) r.NameOfTable.Equals("DVD") AndAlso r.AsignedTo = "DDT") Then
            If ddtList(0).Fields.Exists(Function(r) r.Field = "IDVD") Then
                ddtList(0).Fields.Find(Function(r) r.Field = "IDVD").Value = IDDT
            Else
                ddtList(0).Fields.Add(New FieldIniStructure With {.Field = "IDVD", .Value = IDDT})
            End If
        End If

        ' The key fields are filled in before this conversion so the DDT table carries them.
        ds.Tables.Add(ConvertToDataTable(Of DDT)(ddtList, "DDT"))

        ' Articles are fetched after the DDT step, so the identifier they receive is the one just
        ' built.
        Dim artList As List(Of IniFile) = IniFile.FindAll(Function(r) r.NameOfTable.Equals("ART"))

        ' Every article gets IDDT appended unconditionally; the three passes below add ICPL, IDVD
        ' and ISRG only to articles that have a matching record of that kind.
        artList.ForEach(Sub(obj As IniFile)
                            obj.Fields.Add(New FieldIniStructure With {.Field = "IDDT", .Value = IDDT}) 'Relacion al documento
                        End Sub)

        artList.ForEach(Sub(obj As IniFile)
                            ' A CPL record belongs to an article when their AsignedTo values are
                            ' equal. For example, an article assigned to "A1" gets ICPL only if
                            ' some CPL record is also assigned to "A1". The key value is always
                            ' the document identifier, not a per-article number.
                            If IniFile.Exists(Function(r) r.NameOfTable.Equals("CPL") AndAlso r.AsignedTo = obj.AsignedTo) Then
                                If obj.Fields.Exists(Function(r) r.Field = "ICPL") Then
                                    obj.Fields.Find(Function(r) r.Field = "ICPL").Value = IDDT
                                Else
                                    obj.Fields.Add(New FieldIniStructure With {.Field = "ICPL", .Value = IDDT})
                                End If
                            End If
                        End Sub)

        artList.ForEach(Sub(obj As IniFile)
                            If IniFile.Exists(Function(r) r.NameOfTable.Equals("DVD") AndAlso r.AsignedTo = obj.AsignedTo) Then
                                If obj.Fields.Exists(Function(r) r.Field = "IDVD") Then
                                    obj.Fields.Find(Function(r) r.Field = "IDVD").Value = IDDT
                                Else
                                    obj.Fields.Add(New FieldIniStructure With {.Field = "IDVD", .Value = IDDT})
                                End If
                            End If
                        End Sub)

        artList.ForEach(Sub(obj As IniFile)
                            If IniFile.Exists(Function(r) r.NameOfTable.Equals("SRG") AndAlso r.AsignedTo = obj.AsignedTo) Then
                                If obj.Fields.Exists(Function(r) r.Field = "ISRG") Then
                                    obj.Fields.Find(Function(r) r.Field = "ISRG").Value = IDDT
                                Else
                                    obj.Fields.Add(New FieldIniStructure With {.Field = "ISRG", .Value = IDDT})
                                End If
                            End If
                        End Sub)

        ' ART is converted without a Count check, unlike the groups that follow.
        ds.Tables.Add(ConvertToDataTable(Of ART)(artList, "ART"))

        Dim CPLNewList As List(Of IniFile) = IniFile.FindAll(Function(r) r.NameOfTable.Equals("CPL"))

        ' From here on, each group is converted and added only when it has records, so absent
        ' groups add no table to the DataSet.
        If CPLNewList.Count > 0 Then

            ' Every CPL record gets ICPL set to the identifier, whatever it is assigned to, and
            ' any existing value is overwritten.
            CPLNewList.ForEach(Sub(obj As IniFile)
                                   If obj.Fields.Exists(Function(r) r.Field = "ICPL") Then
                                       obj.Fields.Find(Function(r) r.Field = "ICPL").Value = IDDT
                                   Else
                                       obj.Fields.Add(New FieldIniStructure With {.Field = "ICPL", .Value = IDDT})
                                   End If
                               End Sub)

            ds.Tables.Add(ConvertToDataTable(Of CPL)(CPLNewList, "CPL"))

        End If

        Dim SRGNewList As List(Of IniFile) = IniFile.FindAll(Function(r) r.NameOfTable.Equals("SRG"))

        If SRGNewList.Count > 0 Then

            ' SRG records hold the identifier in their own key, ISRG, using the same set-or-add
            ' step.
            SRGNewList.ForEach(Sub(obj As IniFile)
                                   If obj.Fields.Exists(Function(r) r.Field = "ISRG") Then
                                       obj.Fields.Find(Function(r) r.Field = "ISRG").Value = IDDT
                                   Else
                                       obj.Fields.Add(New FieldIniStructure With {.Field = "ISRG", .Value = IDDT})
                                   End If
                               End Sub)

            ds.Tables.Add(ConvertToDataTable(Of SRG)(SRGNewList, "SRG"))

        End If

        Dim DVDNewList As List(Of IniFile) = IniFile.FindAll(Function(r) r.NameOfTable.Equals("DVD"))

        If DVDNewList.Count > 0 Then

            ' DVD records likewise hold the identifier in IDVD.
            DVDNewList.ForEach(Sub(obj As IniFile)
                                   If obj.Fields.Exists(Function(r) r.Field = "IDVD") Then
                                       obj.Fields.Find(Function(r) r.Field = "IDVD").Value = IDDT
                                   Else
                                       obj.Fields.Add(New FieldIniStructure With {.Field = "IDVD", .Value = IDDT})
                                   End If
                               End Sub)

            ds.Tables.Add(ConvertToDataTable(Of DVD)(DVDNewList, "DVD"))

        End If

        Dim SBTNewList As List(Of IniFile) = IniFile.FindAll(Function(r) r.NameOfTable.Equals("SBT"))

        If SBTNewList.Count > 0 Then

            ' SBT, TRC, BUL, CIB, DIB, CCM and DCM records all reference the document through an
            ' IDDT field that is set or added the same way.
            SBTNewList.ForEach(Sub(obj As IniFile)
                                   If obj.Fields.Exists(Function(r) r.Field = "IDDT") Then
                                       obj.Fields.Find(Function(r) r.Field = "IDDT").Value = IDDT
                                   Else
                                       obj.Fields.Add(New FieldIniStructure With {.Field = "IDDT", .Value = IDDT})
                                   End If
                               End Sub)

            ds.Tables.Add(ConvertToDataTable(Of SBT)(SBTNewList, "SBT"))

        End If

        Dim DCNNewList As List(Of IniFile) = IniFile.FindAll(Function(r) r.NameOfTable.Equals("DCN"))

        If DCNNewList.Count > 0 Then

            ' DCN records take the identifier in IDCN, not IDDT.
            DCNNewList.ForEach(Sub(obj As IniFile)
                                   If obj.Fields.Exists(Function(r) r.Field = "IDCN") Then
                                       obj.Fields.Find(Function(r) r.Field = "IDCN").Value = IDDT
                                   Else
                                       obj.Fields.Add(New FieldIniStructure With {.Field = "IDCN", .Value = IDDT})
                                   End If
                               End Sub)

            ds.Tables.Add(ConvertToDataTable(Of DCN)(DCNNewList, "DCN"))

        End If

        Dim TRCNewList As List(Of IniFile) = IniFile.FindAll(Function(r) r.NameOfTable.Equals("TRC"))

        If TRCNewList.Count > 0 Then

            TRCNewList.ForEach(Sub(obj As IniFile)
                                   If obj.Fields.Exists(Function(r) r.Field = "IDDT") Then
                                       obj.Fields.Find(Function(r) r.Field = "IDDT").Value = IDDT
                                   Else
                                       obj.Fields.Add(New FieldIniStructure With {.Field = "IDDT", .Value = IDDT})
                                   End If
                               End Sub)

            ds.Tables.Add(ConvertToDataTable(Of TRC)(TRCNewList, "TRC"))

        End If

        Dim BULNewList As List(Of IniFile) = IniFile.FindAll(Function(r) r.NameOfTable.Equals("BUL"))

        If BULNewList.Count > 0 Then

            BULNewList.ForEach(Sub(obj As IniFile)
                                   If obj.Fields.Exists(Function(r) r.Field = "IDDT") Then
                                       obj.Fields.Find(Function(r) r.Field = "IDDT").Value = IDDT
                                   Else
                                       obj.Fields.Add(New FieldIniStructure With {.Field = "IDDT", .Value = IDDT})
                                   End If
                               End Sub)

            ds.Tables.Add(ConvertToDataTable(Of BUL)(BULNewList, "BUL"))

        End If

        Dim CIBNewList As List(Of IniFile) = IniFile.FindAll(Function(r) r.NameOfTable.Equals("CIB"))

        If CIBNewList.Count > 0 Then

            CIBNewList.ForEach(Sub(obj As IniFile)
                                   If obj.Fields.Exists(Function(r) r.Field = "IDDT") Then
                                       obj.Fields.Find(Function(r) r.Field = "IDDT").Value = IDDT
                                   Else
                                       obj.Fields.Add(New FieldIniStructure With {.Field = "IDDT", .Value = IDDT})
                                   End If
                               End Sub)

            ds.Tables.Add(ConvertToDataTable(Of CIB)(CIBNewList, "CIB"))

        End If

        Dim DIBNewList As List(Of IniFile) = IniFile.FindAll(Function(r) r.NameOfTable.Equals("DIB"))

        If DIBNewList.Count > 0 Then

            DIBNewList.ForEach(Sub(obj As IniFile)
                                   If obj.Fields.Exists(Function(r) r.Field = "IDDT") Then
                                       obj.Fields.Find(Function(r) r.Field = "IDDT").Value = IDDT
                                   Else
                                       obj.Fields.Add(New FieldIniStructure With {.Field = "IDDT", .Value = IDDT})
                                   End If
                               End Sub)

            ds.Tables.Add(ConvertToDataTable(Of DIB)(DIBNewList, "DIB"))

        End If

        Dim CCMNewList As List(Of IniFile) = IniFile.FindAll(Function(r) r.NameOfTable.Equals("CCM"))

        If CCMNewList.Count > 0 Then

            CCMNewList.ForEach(Sub(obj As IniFile)
                                   If obj.Fields.Exists(Function(r) r.Field = "IDDT") Then
                                       obj.Fields.Find(Function(r) r.Field = "IDDT").Value = IDDT
                                   Else
                                       obj.Fields.Add(New FieldIniStructure With {.Field = "IDDT", .Value = IDDT})
                                   End If
                               End Sub)

            ds.Tables.Add(ConvertToDataTable(Of CCM)(CCMNewList, "CCM"))

        End If

        Dim DCMNewList As List(Of IniFile) = IniFile.FindAll(Function(r) r.NameOfTable.Equals("DCM"))

        If DCMNewList.Count > 0 Then

            DCMNewList.ForEach(Sub(obj As IniFile)
                                   If obj.Fields.Exists(Function(r) r.Field = "IDDT") Then
                                       obj.Fields.Find(Function(r) r.Field = "IDDT").Value = IDDT
                                   Else
                                       obj.Fields.Add(New FieldIniStructure With {.Field = "IDDT", .Value = IDDT})
                                   End If
                               End Sub)

            ds.Tables.Add(ConvertToDataTable(Of DCM)(DCMNewList, "DCM"))

        End If

        ' All converted tables go through one BulkInsert call, in the order they were added: DDT
        ' and ART, then CPL, SRG, DVD, SBT, DCN, TRC, BUL, CIB, DIB, CCM and DCM when present.
        db.BulkInsert(ds)

        ' This runs only after BulkInsert returns. If the insert throws, the exception leaves this
        ' method and the stored number is not advanced.
        db.UpdateNroInt(NextNro)

    End Sub

#End Region

End Class
