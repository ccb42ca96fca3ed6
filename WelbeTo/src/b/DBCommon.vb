' Shares one ADO connection across the module and moves table data between the database and
' per-table .adtg files on disk. OpenConnection must run first with ConectionString set; every
' query, export, import and transaction helper then goes through the same connection object.
' ExportTables writes each table's rows to a file, ReadDataTexts reads selected columns back from
' the TAB_INS_OBS file, and ImportBdo copies file rows into the database under newly generated ids
' inside one transaction. The numeric part of each new id comes from a counter kept in the
' PARAMETRO table and advanced by NextSequence.
Imports WelbeTo
Imports System.IO
Imports System.Reflection
Imports ADODB
Imports AdoExtSf
Imports AdoObjSF
Imports DraftReader
Imports WelbeTo.Logging

Namespace Global.b
Module DBCommon

    ''' <summary>
    ''' The single connection wrapper used by every method here, so its open state and any active
    ''' transaction are shared by all callers.
    ''' </summary>
    Private adoObjSfConexao As AdoObjSfRW = New AdoObjSfRW
    Private adoExtSfParametros As AdoExtSfParameters = New AdoExtSfParameters
    ''' <summary>
    ''' Must be assigned before OpenConnection, which passes it to Open unchanged.
    ''' </summary>
    Public Property ConectionString As String

    Private _logger As ILogger
    ''' <summary>
    ''' Created on first access from the Main form's type and reused afterwards.
    ''' </summary>
    Public ReadOnly Property Logger As ILogger
        Get
            If _logger Is Nothing Then
                _logger = LogUtils.Logger(My.Forms.Main.GetType())
            End If
            Return _logger
        End Get
    End Property

    Public Sub OpenConnection()

        Try
            ' Both settings are applied before Open; the command timeout is 900 seconds and
            ' cursors are client-side, which the Filter and UpdateBatch calls in ImportBdo and
            ' NextSequence work against.
            adoObjSfConexao.Connection.CommandTimeout = 900
            adoObjSfConexao.Connection.CursorLocation = AdoObjSF.CursorLocationEnum.adUseClient
            adoObjSfConexao.Open(ConectionString)
        Catch ex As Exception
            Logger?.LogError(ex, "Falha ao abrir conexão ao banco de dados.")
            ' The failure is logged, then rethrown with a fixed message and the original as inner
            ' exception.
            Throw New Exception("Falha ao abrir conexão ao banco de dados.", ex)
        End Try

    End Sub

    Private Sub CloseConnection()
        adoObjSfConexao.Close()
    End Sub

    ''' <summary>
    ''' Pair with CommitTransaction or RollbackTransaction, as ImportBdo does around its whole
    ''' import.
    ''' </summary>
    Public Sub BeginTransaction()
        adoObjSfConexao.BeginTransaction()
    End Sub

    Public Sub CommitTransaction()
        adoObjSfConexao.EndTransaction(AdoTransactType.E_TRANS_COMMIT)
    End Sub

    Public Sub RollbackTransaction()
        adoObjSfConexao.EndTransaction(AdoTransactType.E_TRANS_ROLLBACK)
    End Sub

    ''' <summary>
    ''' rs is replaced by the returned recordset, not filled. The result is True when there is at
    ''' least one row, since a freshly opened recordset has EOF and BOF both true only when it is
    ''' empty; on False the caller still owns rs and must close it.
    ''' </summary>
    Public Function GetRecordset(ByVal sql As String, ByRef rs As Recordset, Optional commandType As AdoCommandType = AdoCommandType.E_CMD_TEXT, Optional recordsetType As AdoRecordsetType = AdoRecordsetType.E_RS_READ_ONLY) As Boolean
        rs = adoObjSfConexao.GetRecordSet(sql, Missing.Value, commandType, recordsetType)
        Return Not (rs.EOF And rs.BOF)
    End Function

    Public Function ExportTables(ByVal tables As List(Of String), ByVal folder As String) As Boolean
        Try
            If Not Directory.Exists(folder) Then Directory.CreateDirectory(folder)
            For Each table As String In tables
                ' The old file is removed first because Recordset.Save will not overwrite an
                ' existing file; with no rows nothing is saved, so an empty table leaves no file
                ' at all.
                File.Delete(String.Format("{0}/{1}.adtg", folder, table))
                Dim rs As Recordset = New Recordset()
                If GetRecordset(String.Format("SELECT * FROM {0} ", table), rs) Then

                    ' Written in ADO XML persistence format even though the extension is .adtg.
                    rs.Save(String.Format("{0}/{1}.adtg", folder, table), PersistFormatEnum.adPersistXML)
                End If
                rs.Close()
            Next

            Return True
        Catch ex As Exception
            Logger?.LogError(ex, "Falha ao exportar tabela(s) do banco de dados.")
            Throw New Exception("Falha ao exportar tabela(s) do banco de dados.", ex)
        End Try
    End Function

    ''' <summary>
    ''' folder is joined to the file name with no separator added, so it must already end with one,
    ''' unlike ExportTables, which inserts "/" itself.
    ''' </summary>
    Public Function ReadDataTexts(ByVal folder As String) As List(Of Object)

        Dim rs As New Recordset()
        Try
            Dim result As List(Of Object) = New List(Of Object)()
            rs.Open(folder & "TAB_INS_OBS.adtg")
            While Not rs.EOF
                Dim item = New d(Of String, String, String, String, String, String, String)("", "", "", "", "", "", "")
                For Each fld As Field In rs.Fields
                    Dim fieldName = fld.Name
                    Select Case fieldName
                        Case "IDDT"
                            item.IDDT = ToStringOrEmpty(fld.Value)
                            Exit Select
                        Case "CDDTBUR"
                            item.CDDTBUR = ToStringOrEmpty(fld.Value)
                            Exit Select
                        Case "CDDTAGR"
                            item.CDDTAGR = ToStringOrEmpty(fld.Value)
                            Exit Select
                        Case "NDDTIMMIOE"
                            item.NDDTIMMIOE = ToStringOrEmpty(fld.Value)
                            Exit Select
                        Case "LDDTNOMIOE"
                            item.LDDTNOMIOE = ToStringOrEmpty(fld.Value)
                            Exit Select
                        Case "LDDTNOMFOD"
                            item.LDDTNOMFOD = ToStringOrEmpty(fld.Value)
                            Exit Select
                        ' The item is added to result only when the IEXT column is reached, so
                        ' columns after IEXT in the file's field order are still assigned to that
                        ' item but any row lacking an IEXT column contributes nothing.
                        Case "IEXT"
                            item.IEXT = ToStringOrEmpty(fld.Value)

                            result.Add(item)
                            Exit Select
                    End Select
                Next

                rs.MoveNext()
            End While

            Return result

        Catch ex As Exception

            Logger?.LogError(ex, "Falha ao ler dados e textos do BMD.")

            Throw New Exception("Falha ao ler dados e textos do BMD. Erro:" + ex.Message, ex)
        Finally
            ' Runs whether reading succeeded or not; checking State avoids closing a recordset
            ' whose Open failed.
            If rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
        End Try

    End Function

    ''' <summary>
    ''' Imports the rows belonging to the selected list items from the .adtg files in folder into
    ''' the matching tables, giving each item a new id, and returns the map from each item's text to
    ''' its new id. folder must end with a separator. All writes share one transaction, so any
    ''' failure rolls back every table.
    ''' </summary>
    Public Function ImportBdo(ByVal folder As String, ByVal items As List(Of ListViewItem)) As Dictionary(Of String, String)

        Try
            BeginTransaction()
            Dim newIds As Dictionary(Of String, String) = New Dictionary(Of String, String)()
            For Each item As ListViewItem In items
                ' New id = last two digits of the year + SubItems(1) + four characters of the item
                ' text from index 5 + sequence padded to six digits + "0"; e.g. SubItems(1) "007",
                ' text "ABCDE1234X" and sequence 42 give YY + "007" + "1234" + "000042" + "0".
                ' Duplicate item texts make Add throw.
                newIds.Add(item.Text, (Now.Year).ToString.Substring(2) + item.SubItems(1).Text + item.Text.Substring(5, 4) + NextSequence().ToString().PadLeft(6, "0"c) + "0")
            Next

            ' Files are processed in this fixed order and any file missing from folder is skipped.
            Dim tableFiles As List(Of String) = New List(Of String)({"TAB_EXT_DT.adtg", "TAB_INS_CPN.adtg", "TAB_INS_NUC.adtg", "TAB_INS_ILH.adtg", "TAB_INS_APR.adtg", "TAB_INS_BDG.adtg", "TAB_INS_GDS.adtg", "TAB_INS_LIN.adtg", "TAB_INS_PUR.adtg", "TAB_INS_EST.adtg", "TAB_INS_REI.adtg", "TAB_INS_SR0.adtg", "TAB_INS_CPL.adtg", "TAB_INS_CMC.adtg", "TAB_INS_BLC.adtg", "TAB_INS_ATA.adtg", "TAB_INS_SUP.adtg", "TAB_INS_TED.adtg", "TAB_INS_FIN.adtg", "TAB_INS_FNS.adtg", "TAB_INS_DAS.adtg", "TAB_INS_TRM.adtg", "TAB_INS_TCP.adtg", "TAB_INS_ENT.adtg", "TAB_INS_SBP.adtg", "TAB_INS_INT.adtg", "TAB_INS_SR1.adtg", "TAB_INS_SR2.adtg", "TAB_INS_SR3.adtg", "TAB_INS_FUN.adtg", "TAB_INS_ELV.adtg", "TAB_INS.adtg", "TAB_INS_OBS.adtg", "TAB_EXT_MDD.adtg", "TAB_EXT_CNV.adtg", "TAB_INS_IMG.adtg", "TAB_INS_OF.adtg"})
            Dim currentKey As String = Nothing
            For Each tableFile As String In tableFiles
                If File.Exists(folder + tableFile) Then
                    ' Columns of the file that TAB_EXT_DT does not list for this file name; they
                    ' are left out of the copy.
                    Dim ignoredFields As Dictionary(Of String, DataTypeEnum) = New Dictionary(Of String, DataTypeEnum)()
                    Dim fieldsRs As Recordset = New Recordset()
                    GetRecordset("SELECT * FROM TAB_EXT_DT WHERE NOMTAB = '" + tableFile + "'", fieldsRs)
                    Dim sourceRs As Recordset = New Recordset()
                    sourceRs.Open(folder + tableFile)
                    For Each fld As Field In sourceRs.Fields
                        ' Clearing the filter before applying the next one makes each column name
                        ' be searched across all TAB_EXT_DT rows; EOF after filtering means no
                        ' entry exists for that column.
                        fieldsRs.Filter = String.Empty
                        fieldsRs.Filter = "NOMCPO = '" + fld.Name + "'"
                        If fieldsRs.EOF Then
                            ignoredFields.Add(fld.Name, fld.Type)
                        End If
                    Next

                    If Not sourceRs.EOF And Not sourceRs.BOF Then sourceRs.MoveFirst()
                    Dim targetRs As Recordset = New Recordset()
                    ' The target table is named after the file without its extension, e.g.
                    ' TAB_INS_OBS.adtg is written to TAB_INS_OBS.
                    GetRecordset(String.Format("SELECT * FROM {0} ", Path.GetFileNameWithoutExtension(tableFile)), targetRs, AdoCommandType.E_CMD_TEXT, AdoRecordsetType.E_RS_READ_WRITE)
                    While Not sourceRs.EOF
                        ' The row's key is the value of whichever of IDDT or IDDTREF01 to
                        ' IDDTREF11 comes first in field order; rows whose key is not one of the
                        ' selected items are skipped.
                        Dim key = sourceRs.Fields.Cast(Of Field)().Where(Function(x) x.Name = "IDDT" OrElse x.Name = "IDDTREF01" OrElse x.Name = "IDDTREF02" OrElse x.Name = "IDDTREF03" OrElse x.Name = "IDDTREF04" OrElse x.Name = "IDDTREF05" OrElse x.Name = "IDDTREF06" OrElse x.Name = "IDDTREF07" OrElse x.Name = "IDDTREF08" OrElse x.Name = "IDDTREF09" OrElse x.Name = "IDDTREF10" OrElse x.Name = "IDDTREF11").[Select](Function(x) x.Value).FirstOrDefault()
                        If newIds.ContainsKey(key) Then
                            targetRs.AddNew()
                            For fieldIndex As Integer = 0 To sourceRs.Fields.Count - 1
                                Dim fieldName As String = sourceRs.Fields(fieldIndex).Name
                                If Not ignoredFields.ContainsKey(fieldName) Then
                                    Select Case fieldName
                                        ' UECNMTEL is always written as null.
                                        Case "UECNMTEL"
                                            targetRs.Fields(fieldName).Value = DBNull.Value
                                        Case "CIREGMLH"
                                            ' This and the next three cases use currentKey, which
                                            ' is updated only by an id column earlier in the field
                                            ' order, or left from the previous row. With a
                                            ' three-character SubItems(1), positions 9 to 14 of
                                            ' the new id are exactly the padded sequence, e.g.
                                            ' "000042".
                                            targetRs.Fields(fieldName).Value = newIds(currentKey).Substring(9, 6)
                                        Case "CDDTBUR"
                                            targetRs.Fields(fieldName).Value = items.Find(Function(li) li.Text = currentKey).SubItems(1).Text
                                        Case "CDDTAGR"
                                            targetRs.Fields(fieldName).Value = items.Find(Function(li) li.Text = currentKey).SubItems(2).Text
                                        Case "IEXT"
                                            targetRs.Fields(fieldName).Value = items.Find(Function(li) li.Text = currentKey).SubItems(5).Text
                                        ' A non-null id value that matches a selected item becomes
                                        ' currentKey; either way the column receives the new id
                                        ' for currentKey, while null ids are copied as null.
                                        Case "IDDTREF00", "IDDT", "IDDTREF01", "IDDTREF02", "IDDTREF03", "IDDTREF04", "IDDTREF05", "IDDTREF06", "IDDTREF07", "IDDTREF08", "IDDTREF09", "IDDTREF10", "IDDTREF11"
                                            If Not IsDBNull(sourceRs.Fields(fieldIndex).Value) Then
                                                If newIds.ContainsKey(sourceRs.Fields(fieldIndex).Value) Then
                                                    currentKey = sourceRs.Fields(fieldIndex).Value
                                                End If
                                                targetRs.Fields(fieldName).Value = newIds(currentKey)
                                            Else
                                                targetRs.Fields(fieldName).Value = sourceRs.Fields(fieldIndex).Value
                                            End If
                                        Case Else
                                            targetRs.Fields(fieldName).Value = sourceRs.Fields(fieldIndex).Value
                                    End Select
                                End If
                            Next
                        End If

                        sourceRs.MoveNext()
                    End While

                    ' All rows added for this table are written in one batch.
                    targetRs.UpdateBatch()
                    targetRs.Close()
                    sourceRs.Close()
                    fieldsRs.Close()
                End If
            Next

            CommitTransaction()
            Return newIds
        Catch ex As Exception
            ' Undoes every table written so far before the failure is logged and rethrown.
            RollbackTransaction()
            Logger?.LogError(ex, "Falha ao converter dados do bmd do formato .BDO")
            Throw New Exception("Falha ao converter dados do bmd do formato .BDO", ex)
        End Try

    End Function

    ''' <summary>
    ''' Turns database nulls into an empty string and any other value into its text form.
    ''' </summary>
    Private Function ToStringOrEmpty(ByVal value As Object) As String
        If Not DBNull.Value.Equals(value) Then
            Return value.ToString
        End If
        Return String.Empty
    End Function

    ''' <summary>
    ''' Advances the counter kept in the PARAMETRO column and returns the new value. With an empty
    ''' table it inserts the first row with 1 and returns 1; otherwise it reads the first row, so
    ''' e.g. 41 becomes 42.
    ''' </summary>
    Private Function NextSequence() As Long
        Dim rs As Recordset = New Recordset()
        If Not GetRecordset("Select * from PARAMETRO", rs, AdoCommandType.E_CMD_TEXT, AdoRecordsetType.E_RS_READ_WRITE) Then
            ExecuteCommand("insert into PARAMETRO (id, [nao_mexer_por favor]) Values (1, 1)")
            Return 1
        Else
            Dim sequence As Long = CLng(rs.Fields("nao_mexer_por favor").Value) + 1
            ' Wraps back to 1 after 999999 so the value always fits the six digits padded into new
            ' ids.
            If sequence > 999999 Then sequence = 1
            rs.Fields("nao_mexer_por favor").Value = sequence
            rs.UpdateBatch()
            rs.Close()
            Return sequence
        End If
    End Function

    ''' <summary>
    ''' Returns True on success; any failure raises a new exception with a fixed message and no
    ''' inner exception.
    ''' </summary>
    Public Function ExecuteCommand(ByVal sql As String) As Boolean

        Try
            adoObjSfConexao.Execute(sql, Missing.Value, AdoCommandType.E_CMD_TEXT)
            Return True
        Catch ex As Exception
            Throw New Exception("Ocorre um erro ao atualizar base de dados")
        End Try
    End Function

End Module
End Namespace
