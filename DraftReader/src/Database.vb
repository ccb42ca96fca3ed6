' Wraps SQL Server access around a single connection string. Each public method opens its own
' connection from GetConection, does its work, disposes the connection, and turns any failure into
' a logged exception carrying a negative code (-9999, -8888, -7777, -6666 or -5555).
' GenerateDataSet uses QueryDB to read every row that shares one key across many tables and
' rewrites that key to a new identifier built from GetOperationDate and a number. It then converts
' each list with ConvertToDataTable into one DataSet that BulkInsert can write back in a single
' transaction. GetNextNroInt only computes the next value of the number stored under 'NroInt', so
' a caller must pass it to UpdateNroInt to persist it. ExecuteAndConvertToCsv renders any query as
' semicolon-separated text.
Imports System.Text
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports System.Reflection

Public Class Database

    ''' <summary>
    ''' Part of the SQL Server error message for a primary key violation; BulkInsert looks for it to
    ''' report duplicate rows by table name.
    ''' </summary>
    Private Const PrimaryKeyExceptionText As String = "Violation of PRIMARY KEY constraint"

    ''' <summary>
    ''' Optional; every log call goes through ?., so with Nothing here logging is skipped, but the
    ''' wrapped exception is still thrown.
    ''' </summary>
    Private Logger As ILogger

    ''' <summary>
    ''' Must be set before any database method runs, because GetConection copies it into every new
    ''' connection.
    ''' </summary>
    Public Property ConectionString As String

    ''' <summary>
    ''' Leaves ConectionString and Logger as Nothing, so ConectionString has to be assigned before
    ''' any query.
    ''' </summary>
    Public Sub New()
        ' empty constructor
    End Sub

    ''' <summary>
    ''' The logger may be Nothing; errors are then thrown without being logged.
    ''' </summary>
    Public Sub New(connectionString As String, logger As ILogger)
        Me.ConectionString = connectionString
        Me.Logger = logger
    End Sub

    ''' <summary>
    ''' Returns a new, unopened connection on each call; every caller opens it itself and disposes
    ''' it through Using.
    ''' </summary>
    Private Function GetConection() As SqlConnection

        Return New SqlConnection() With {
            .ConnectionString = ConectionString
        }

    End Function

    ''' <summary>
    ''' Query a la base de datos que convierte a objetos pasados por parametros.
    ''' La conversion falla si la tabla no posee una columna
    ''' </summary>
    ''' <typeparam name="T">tipo de clase en donde convertir [.vb.entities]</typeparam>
    ''' <param name="query">Consulta de extraccion</param>
    ''' <returns>List(Of T) de objetos convertidos</returns>
    Public Function QueryDB(Of T)(ByVal query As String) As List(Of T)

        ' MapToList returns a finished List, which is built before the Using blocks dispose the
        ' reader, command and connection, so the result no longer depends on them.
        Try

            Using connx As SqlConnection = GetConection()

                connx.Open()

                Using comando As SqlCommand = New SqlCommand(query, connx)

                    Using reader As SqlDataReader = comando.ExecuteReader()
                        Return reader.MapToList(Of T)()
                    End Using

                End Using

            End Using

        Catch Ex As Exception

            ' The failing query text is logged in full, while the thrown exception carries only
            ' the code and message and keeps the cause as InnerException.
            Logger?.LogError(Ex, "-9999 - Error general de acceso al SIM." + vbNewLine + "Query: " + query)
            Throw New Exception("-9999 - Error general de acceso al SIM.", Ex)

        End Try

    End Function

    ''' <summary>
    ''' Wraps each string in a SqlCommand with no connection; the list overload attaches the shared
    ''' connection and runs them in list order.
    ''' </summary>
    Public Function ModifyInDB(querys As List(Of String)) As Integer
        Return ModifyInDB(querys.Select(Function(query) New SqlCommand(query)).ToList())
    End Function

    ''' <summary>
    ''' ModifyInDB for commands that carry their values as parameters; each command is disposed
    ''' after it runs.
    ''' </summary>
    Public Function ModifyInDB(commands As List(Of SqlCommand)) As Integer

        ' All commands share one open connection but no transaction, so if one fails the loop
        ' stops there and the commands already run stay applied.
        Try

            Dim rows As Integer = 0

            Using conn As SqlConnection = Me.GetConection

                conn.Open()

                For Each cmd As SqlCommand In commands
                    'declaro en cada iteracion de consultas la declaracion y apertura de conectores
                    Using cmd
                        ' The connection is assigned here, so commands built by the string
                        ' overload or by callers need none of their own.
                        cmd.Connection = conn

                        Using reader As SqlDataReader = cmd.ExecuteReader()
                            ' Totals rows across commands: two UPDATEs touching 3 and 2 rows
                            ' return 5. For a SELECT, RecordsAffected is -1, which lowers the sum.
                            rows += reader.RecordsAffected
                        End Using

                    End Using
                Next

            End Using

            ' UpdateNroInt reads a total of 0 as "no matching row" and falls back to an INSERT.
            Return rows

        Catch ex As Exception
            ' Logs the text of every command in the batch, not only the one that failed, each on
            ' its own line.
            Logger?.LogError(ex, "-8888 - Error general de acceso al SIM." + vbNewLine + "Querys: " + vbNewLine + String.Join(vbNewLine, commands.Select(Function(c) c.CommandText)))
            Throw New Exception("-8888 - Error general de acceso al SIM.", ex)

        End Try


    End Function

    ''' <summary>
    ''' Ejecuta un SP en el origen de datos SIM y retorna la cantidad
    ''' de registros afectados en la operacion. Tambien recibe el nombre y valor de los parametros
    ''' </summary>
    ''' <param name="sp_procedure">Nombre del procedimiento almacenado</param>
    ''' <param name="Params">Parametros del Procedimiento almacenado</param>
    ''' <returns>numero de registros afectados en la operacion</returns>
    Public Function Execute(sp_procedure As String, Params As List(Of SqlParameter)) As Integer

        Try

            Dim rows As Integer = 0

            Using connx As SqlConnection = GetConection()

                ' The command is configured before the connection opens; the connection only has
                ' to be open for ExecuteReader.
                Dim cmd As SqlCommand = connx.CreateCommand
                cmd.CommandType = System.Data.CommandType.StoredProcedure
                cmd.CommandText = sp_procedure
                ' ampliamos el timeout a todos los SP setearlo en tiempos mas cortos
                cmd.CommandTimeout = 300

                ' Parameters are added in list order; a SqlParameter that already belongs to
                ' another command's collection cannot be added here.
                For Each param As SqlParameter In Params
                    cmd.Parameters.Add(param)
                Next

                connx.Open()

                Using reader As SqlDataReader = cmd.ExecuteReader()
                    rows += reader.RecordsAffected
                End Using

                connx.Close()

            End Using

            Return rows


        Catch Ex As Exception
            ' Only the procedure name is logged; parameter values are not.
            Logger?.LogError(Ex, "-7777 - Error general de acceso al SIM. SP: " + sp_procedure)
            Throw New Exception("-7777 - Error general de acceso al SIM.", Ex)

        End Try

    End Function

    ''' <summary>
    ''' Copies each DataTable of data into the server table named by its TableName, inside one
    ''' transaction, so either every table is written or none is. KeepIdentity writes the identity
    ''' values carried in the rows instead of letting the server generate new ones.
    ''' </summary>
    Public Sub BulkInsert(data As DataSet)
        Try

            ' Only the connection string of this connection is used; the copy itself runs on the
            ' separate connection opened below.
            Dim conn As SqlConnection = GetConection()

            Using connx As New SqlConnection(conn.ConnectionString)

                connx.Open()

                ' Tables are written in the DataSet's insertion order; for GenerateDataSet output
                ' that begins with DDT and then ART.
                Using transaction As SqlTransaction = connx.BeginTransaction(IsolationLevel.ReadUncommitted)
                    For Each tabla As DataTable In data.Tables
                        Using bulkCopy As New SqlBulkCopy(connx, SqlBulkCopyOptions.KeepIdentity, transaction)
                            Try
                                bulkCopy.DestinationTableName = tabla.TableName
                                bulkCopy.WriteToServer(tabla)
                            Catch ex As Exception
                                ' The rollback undoes the tables already copied before the error
                                ' is rethrown. The outer Catch then logs it and wraps it under
                                ' -6666, so a duplicate-key ArgumentException reaches callers as
                                ' InnerException.
                                Call transaction.Rollback()
                                ' Example: a primary key violation while copying ART becomes "La
                                ' tabla ART tiene registros duplicados."
                                If (TypeOf ex Is SqlException AndAlso ex.Message.Contains(PrimaryKeyExceptionText)) Then
                                    Throw New ArgumentException("La tabla " + tabla.TableName + " tiene registros duplicados.")
                                Else
                                    Throw ex
                                End If
                            End Try
                        End Using
                    Next

                    transaction.Commit()
                End Using

                connx.Close()
            End Using


        Catch ex As Exception
            Logger?.LogError(ex, "Error en el insert masivo de datos")
            Throw New Exception("-6666 - Error general de acceso al SIM.", ex)
        End Try

    End Sub


    ''' <summary>
    ''' Toma una consulta sql del origen de datos SIM y la retorna
    ''' en formato CSV en una listado de strings.
    ''' Los strings poseen el formato:
    '''   - NombreColumna1;NombreColumna2;NombreColumna3;...\r\n
    '''   - Valor1;Valor2;Valor3;...;ValorN
    ''' </summary>
    ''' <param name="query">Consulta sql</param>
    Function ExecuteAndConvertToCsv(query As String) As List(Of String)

        ' Each element of the returned list is one data row. The first row of every result set
        ' also starts with that set's header line and a line break, and a result set with no rows
        ' adds nothing.
        Try
            Using connx As SqlConnection = GetConection()

                connx.Open()

                Dim resultadosCsv As New List(Of String)
                Using comando As SqlCommand = New SqlCommand(query, connx)

                    Using reader As SqlDataReader = comando.ExecuteReader()

                        ' Walks every result set of the query; columnNames is reset for each set,
                        ' so a batch of several SELECTs yields one header per set.
                        Do
                            Dim columnNames As List(Of String) = New List(Of String)

                            Do While reader.Read()

                                Dim rowBuilder As New StringBuilder

                                'si es la primera fila, se pone el nombre del campo
                                If (columnNames.Count = 0) Then
                                    'sacamos los nombres de la columna de la query
                                    '(obviamente que tiene que ser con nombres de campo y no con *)
                                    columnNames = reader.GetSchemaTable().Rows.OfType(Of DataRow)().Select(Function(row) row("ColumnName").ToString()).ToList()
                                    ' Names come from the schema table in select order and are
                                    ' then used to read each value by name; a repeated name
                                    ' resolves to the first column carrying it.
                                    rowBuilder.AppendLine(String.Join(";", columnNames.Select(Function(r) r)))
                                End If

                                For i As Integer = 0 To columnNames.Count - 1
                                    Dim separator As String = ";"
                                    ' No separator follows the last column: three values give
                                    ' "a;b;c".
                                    If (i = columnNames.Count - 1) Then
                                        separator = ""
                                    End If

                                    ' A DBNull cell writes only its separator, so columns stay
                                    ' aligned: a null middle value gives "a;;c". Numeric text has
                                    ' '.' replaced by ',' before escaping, so if ToString yields
                                    ' 12.5 the cell becomes 12,5, which EscapeCSVSpecialChars then
                                    ' wraps in quotes because of the comma.
                                    Dim valor As String = If(Not reader.Item(columnNames(i)).Equals(DBNull.Value),
                                                              EscapeCSVSpecialChars(If(IsNumeric(reader.Item(columnNames(i))), reader.Item(columnNames(i)).ToString().Replace(".", ","), reader.Item(columnNames(i)))) + separator,
                                                              If(separator, ""))

                                    rowBuilder.Append(valor)

                                Next


                                ' The header and the first data row of a set end up in the same
                                ' list element.
                                resultadosCsv.Add(rowBuilder.ToString())

                            Loop
                        Loop Until Not reader.NextResult()

                        ' Reached only after every result set has been consumed by the outer loop.
                        Return resultadosCsv
                    End Using

                End Using

            End Using


        Catch ex As Exception
            Logger?.LogError(ex, "-5555 - Error general de acceso al SIM.")
            Throw New Exception("-5555 - Error general de acceso al SIM.")
        End Try

    End Function

    ''' <summary>
    ''' Blank or whitespace-only input returns an empty field. The value is quoted when the original
    ''' contains a double quote, a comma, a CR or the platform newline, or when it starts with "0".
    ''' That keeps codes such as 0123 as text, written as "0123" in quotes. Embedded quotes are
    ''' doubled, so a"b is written as "a""b".
    ''' </summary>
    Private Function EscapeCSVSpecialChars(source As String) As String

        If (String.IsNullOrWhiteSpace(source)) Then Return String.Empty

        Dim hasSpecialChar As Boolean = source.Contains("""") OrElse source.Contains(",") OrElse source.StartsWith("0") OrElse source.Contains(Environment.NewLine) OrElse source.Contains(vbCr)
        Dim escaped As String = source.Replace("""", """""")

        ' Turns CRLF into CR and then every CR into CRLF, so both kinds of break end up as CRLF:
        ' "a\r\nb\rc" becomes "a\r\nb\r\nc". A lone LF is left untouched.
        escaped = escaped.Replace(vbCrLf, vbCr).Replace(vbCr, vbCrLf)

        If (hasSpecialChar) Then
            escaped = """" + escaped + """"
        End If

        Return escaped

    End Function

#Region "Conversiones a DataTable"
    ''' <summary>
    ''' Convierte una lista de objetos a filas del datatable
    ''' </summary>
    ''' <typeparam name="T">tipo de objeto de la lista</typeparam>
    ''' <param name="data">datos en formato lista</param>
    ''' <returns>List(Of T) convertido en DataTable</returns>
    Public Function ConvertToDataTable(Of T As Class)(data As List(Of T), tablename As String) As DataTable

        'crear datatable
        Dim tableReturn As DataTable = New DataTable
        ' One column per public property of T, in GetProperties order, named after the property
        ' and typed through ConvertDataType, because a DataColumn cannot hold a Nullable(Of T)
        ' type; every column accepts DBNull.
        Dim report As Type = GetType(T)

        Dim properties As PropertyInfo() = report.GetProperties

        For Each pro In properties
            Dim col As DataColumn = New DataColumn

            col.AllowDBNull = True

            col.ColumnName = pro.Name
            col.DataType = ConvertDataType(pro.PropertyType)
            tableReturn.Columns.Add(col)
        Next

        For Each iem As T In data
            Dim row As DataRow = tableReturn.NewRow()

            For Each dato In properties
                ' ReturnData replaces Nothing in a Nullable property with DBNull; every other
                ' value is stored as read.
                row(dato.Name) = ReturnData(Of T)(dato, iem)
            Next
            tableReturn.Rows.Add(row)
        Next

        ' BulkInsert uses TableName as the destination table, so tablename has to match the server
        ' table.
        tableReturn.TableName = tablename
        tableReturn.Namespace = tablename

        Return tableReturn

    End Function

    ''' <summary>
    ''' Convierte una datatable a un datatable de formato idem a T
    ''' </summary>
    ''' <typeparam name="T">tipo datatable a buscar</typeparam>
    ''' <param name="dtbl">datatable a convertir</param>
    ''' <returns>Datatable idem DTBL</returns>
    Public Function ConvertToDataTable(Of T As Class)(dtbl As DataTable) As DataTable

        'crear datatable
        Dim tableReturn As DataTable = New DataTable
        ' Same column layout as the list overload, but filled from an existing table's rows
        ' instead of objects.
        Dim report As Type = GetType(T)

        Dim properties As PropertyInfo() = report.GetProperties

        For Each pro In properties
            Dim col As DataColumn = New DataColumn

            col.AllowDBNull = True

            col.ColumnName = pro.Name
            col.DataType = ConvertDataType(pro.PropertyType)
            tableReturn.Columns.Add(col)
        Next

        ' Each source row must have a column for every property of T, since values are read by
        ' name. Each value is read as text and rebuilt by ReturnData, and the typed column then
        ' converts it.
        For Each iem As DataRow In dtbl?.Rows
            Dim row As DataRow = tableReturn.NewRow()

            For Each dato In properties
                ' Empty text becomes DBNull for Nullable and String properties, except for the
                ' property named LDVDREFDOC, which keeps the empty string.
                Dim v = ReturnData(dato.PropertyType, iem.Item(dato.Name).ToString(), Not "LDVDREFDOC".Equals(dato.Name))
                row(dato.Name) = v
            Next
            tableReturn.Rows.Add(row)
        Next

        ' The result keeps dtbl's table name, so BulkInsert writes it back to the same table.
        tableReturn.TableName = dtbl.TableName
        tableReturn.Namespace = dtbl.TableName

        Return tableReturn


    End Function

    ''' <summary>
    ''' Nullable types are recognized by a type name containing "Nullable" and are mapped by
    ''' searching FullName, which includes the generic argument: Nullable(Of Int32) becomes Int32. A
    ''' nullable type not listed, such as Nullable(Of Boolean), becomes String, and non-nullable
    ''' types pass through unchanged.
    ''' </summary>
    Private Function ConvertDataType(value As Type) As Type
        Dim retorno As Type

        If Not value.Name.Contains("Nullable") Then
            retorno = value
        ElseIf value.FullName.Contains("System.Int16") Then
            retorno = GetType(Int16)
        ElseIf value.FullName.Contains("System.Int32") Then
            retorno = GetType(Int32)
        ElseIf value.FullName.Contains("System.Decimal") Then
            retorno = GetType(Decimal)
        ElseIf value.FullName.Contains("System.DateTime") Then
            retorno = GetType(Date)
        ElseIf value.FullName.Contains("System.Double") Then
            retorno = GetType(Double)
        Else
            retorno = GetType(String)
        End If

        Return retorno

    End Function

    ''' <summary>
    ''' Reads the property by reflection; only a Nullable property turns Nothing into DBNull, and a
    ''' Nothing in a reference property is returned as Nothing.
    ''' </summary>
    Private Function ReturnData(Of T)(dato As PropertyInfo, itm As T) As Object

        Dim dt As Object = dato.GetValue(itm, Nothing)

        If (dt Is Nothing AndAlso dato.PropertyType.Name.Contains("Nullable")) Then
            Return DBNull.Value
        Else
            Return dt
        End If

    End Function

    ''' <summary>
    ''' Int16, Int32, DateTime and all other types get the text back unchanged for the column to
    ''' parse. Only Decimal and Double get '.' replaced by ',', so "3.75" becomes "3,75".
    ''' </summary>
    Private Function ReturnData(value As Type, itm As String, AllowNull As Boolean) As Object

        ' Nothing and "" count as empty here; whitespace-only text does not.
        If (String.IsNullOrEmpty(itm) AndAlso AllowNull AndAlso
            (value.Name.Contains("Nullable") OrElse value.Name.Contains("String"))) Then
            Return DBNull.Value
        End If

        If value.FullName.Contains("System.Int16") Then
            Return itm
        ElseIf value.FullName.Contains("System.Int32") Then
            Return itm
        ElseIf value.FullName.Contains("System.Decimal") Then
            Return itm.ToString().Replace(".", ",")
        ElseIf value.FullName.Contains("System.DateTime") Then
            Return itm
        ElseIf value.FullName.Contains("System.Double") Then
            Return itm.ToString().Replace(".", ",")
        Else
            Return itm
        End If

    End Function
#End Region

#Region "Utilidades en particular"
    Function GetOperationDate() As Date

        Try

            ' Takes the first PRM row whose CPRMPARAM is 'FecUltCx' and parses its CPRMVAL with
            ' CDate, which uses the current culture. With no row, index 0 throws, and the error is
            ' logged and rethrown as -9999.
            Dim dtOperacion As Date = CDate(QueryDB(Of PRM)("Select * FROM PRM WHERE CPRMPARAM='FecUltCx'")(0).CPRMVAL)

            Return dtOperacion


        Catch ex As Exception
            Logger?.LogError(ex, "-9999 - Error general de acceso al SIM." + vbNewLine)
            Throw New Exception("-9999 - Error general de acceso al SIM.", ex)
        End Try

    End Function

    ''' <summary>
    ''' Copies one record, identified by iddt, out of many tables into a DataSet under a new
    ''' identifier dh, ready for BulkInsert. Each table is queried with the same iddt value against
    ''' its own key column, and each loaded row's key is replaced by dh. The optional arguments
    ''' override the DDT row's CDDTBUR, CDDTAGR and IEXT before dh is built, so aduana also changes
    ''' dh.
    ''' </summary>
    Function GenerateDataSet(ByVal iddt As String, NroInt As Integer, Optional aduana As String = Nothing, Optional cuitDesp As String = Nothing, Optional iExt As String = Nothing) As Data.DataSet

        Try

            Dim dh As String

            Dim Gral As New DataSet

            ' iddt is embedded in the SQL text, so single quotes are doubled (O'B becomes O''B)
            ' and Nothing becomes "".
            Dim iddtSql As String = If(iddt, "").Replace("'", "''")

            'DDT >>>>>>>>>>>>>>>
            Dim dtQry_DDT As List(Of DDT) = QueryDB(Of DDT)($"SELECT * FROM DDT WHERE IDDT='{iddtSql}'")
            Dim FechaFija = GetOperationDate()

            ' Index 0 assumes a DDT row exists; with none, the exception is wrapped as -9999
            ' below. Only this first DDT row is rewritten, although every loaded DDT row goes into
            ' the table.
            If aduana IsNot Nothing Then dtQry_DDT(0).CDDTBUR = aduana
            If cuitDesp IsNot Nothing Then dtQry_DDT(0).CDDTAGR = cuitDesp
            If iExt IsNot Nothing Then dtQry_DDT(0).IEXT = iExt

            ' IDDT LDA YY + CODIGO ADUANA + TIPO OPERACION (I-) + NRO INTERNO (6) + ARROBA
            dh = FechaFija.ToString("yy") & dtQry_DDT(0).CDDTBUR & dtQry_DDT(0).ISTA & NroInt.ToString().PadLeft(6, "0"c) & "@"

            ' NroInt 0 keeps the source IDDT as dh; any other value fills the six-digit slot, so
            ' 42 becomes "000042".
            If NroInt = 0 Then
                dh = dtQry_DDT(0).IDDT
            End If

            dtQry_DDT(0).CDDTSTUSGG = "I"
            dtQry_DDT(0).CDDTSTUDEV = "I"
            dtQry_DDT(0).CDDTSTUBUL = "I"

            dtQry_DDT(0).IDDT = dh
            dtQry_DDT(0).IDDTEXT = dh

            ' Links that were empty stay empty; only links already set are pointed at dh.
            If dtQry_DDT(0).ICPL IsNot Nothing Then
                dtQry_DDT(0).ICPL = dh
            End If

            If dtQry_DDT(0).IDVD IsNot Nothing Then
                dtQry_DDT(0).IDVD = dh
            End If

            ' Same six-digit padding as in dh, giving "000000" when NroInt is 0.
            dtQry_DDT(0).NDDTSEQ = NroInt.ToString().PadLeft(6, "0"c)

            dtQry_DDT(0).CDDTKITID = Nothing

            ' DDT goes in first and ART second, even when ART has no rows; every later table is
            ' added only if its query returned rows, so the table count varies.
            Gral.Tables.Add(ConvertToDataTable(dtQry_DDT, "DDT"))

            'ART >>>>>>>>>>>>>>>
            Dim dtQry_ART As List(Of ART) = QueryDB(Of ART)($"SELECT * FROM ART WHERE IDDT='{iddtSql}'")
            dtQry_ART.ForEach(Sub(obj)
                                  obj.IDDT = dh
                                  obj.CARTETA = "I"

                                  ' As with DDT, only references already filled are redirected to
                                  ' dh.
                                  If (obj.IBNF IsNot Nothing) Then obj.IBNF = dh
                                  If (obj.ISRG IsNot Nothing) Then obj.ISRG = dh
                                  If (obj.IDVD IsNot Nothing) Then obj.IDVD = dh
                                  If (obj.ICPL IsNot Nothing) Then obj.ICPL = dh

                              End Sub)

            Gral.Tables.Add(ConvertToDataTable(dtQry_ART, "ART"))

            'CPL >>>>>>
            Dim dtQry_CPL As List(Of CPL) = QueryDB(Of CPL)($"Select * FROM CPL WHERE ICPL='{iddtSql}'")
            ' CPL, SRG, DVD and DCN are looked up on their own key columns, but with the same iddt
            ' value.
            If dtQry_CPL.Count > 0 Then

                dtQry_CPL.ForEach(Sub(obj)
                                      obj.ICPL = dh
                                  End Sub)


                Gral.Tables.Add(ConvertToDataTable(dtQry_CPL, "CPL"))

            End If


            'SRG------------
            Dim dtQry_SRG As List(Of SRG) = QueryDB(Of SRG)($"SELECT * FROM SRG WHERE ISRG='{iddtSql}'")
            If dtQry_SRG.Count > 0 Then
                dtQry_SRG.ForEach(Sub(obj)
                                      obj.ISRG = dh
                                  End Sub)

                Gral.Tables.Add(ConvertToDataTable(dtQry_SRG, "SRG"))
            End If

            'DVD
            Dim dtQry_DVD As List(Of DVD) = QueryDB(Of DVD)($"SELECT * FROM DVD WHERE IDVD='{iddtSql}'")
            If dtQry_DVD.Count > 0 Then
                dtQry_DVD.ForEach(Sub(v)
                                      v.IDVD = dh
                                  End Sub)

                Gral.Tables.Add(ConvertToDataTable(dtQry_DVD, "DVD"))
            End If

            'SBT >>>>>>>>>>>>>>>
            Dim dtQry_SBT As List(Of SBT) = QueryDB(Of SBT)($"SELECT * FROM SBT WHERE IDDT='{iddtSql}'")

            If dtQry_SBT.Count > 0 Then

                dtQry_SBT.ForEach(Sub(obj)
                                      obj.IDDT = dh
                                  End Sub)

                Gral.Tables.Add(ConvertToDataTable(dtQry_SBT, "SBT"))
            End If


            'DCN >>>>>>>>>>>>>>>
            Dim dtQry_DCN As List(Of DCN) = QueryDB(Of DCN)($"SELECT * FROM DCN WHERE IDCN='{iddtSql}'")
            If dtQry_DCN.Count > 0 Then

                dtQry_DCN.ForEach(Sub(obj)
                                      obj.IDCN = dh
                                  End Sub)

                Gral.Tables.Add(ConvertToDataTable(dtQry_DCN, "DCN"))
            End If


            'TRC >>>>>>>>>>>>>>>
            Dim dtQry_TRC As List(Of TRC) = QueryDB(Of TRC)($"SELECT * FROM TRC WHERE IDDT='{iddtSql}'")
            If dtQry_TRC.Count > 0 Then

                dtQry_TRC.ForEach(Sub(obj)
                                      obj.IDDT = dh
                                  End Sub)

                Gral.Tables.Add(ConvertToDataTable(dtQry_TRC, "TRC"))

            End If

            'BUL >>>>>>>>>>>>>>>
            Dim dtQry_BUL As List(Of BUL) = QueryDB(Of BUL)($"SELECT * FROM BUL WHERE IDDT='{iddtSql}'")
            If dtQry_BUL.Count > 0 Then

                dtQry_BUL.ForEach(Sub(obj)
                                      obj.IDDT = dh
                                  End Sub)

                Gral.Tables.Add(ConvertToDataTable(dtQry_BUL, "BUL"))
            End If

            'CIB >>>>>>>>>>>>>>>
            Dim dtQry_CIB As List(Of CIB) = QueryDB(Of CIB)($"SELECT * FROM CIB WHERE IDDT='{iddtSql}'")
            If dtQry_CIB.Count > 0 Then

                dtQry_CIB.ForEach(Sub(obj)
                                      obj.IDDT = dh
                                  End Sub)

                Gral.Tables.Add(ConvertToDataTable(dtQry_CIB, "CIB"))
            End If

            'DIB >>>>>>>>>>>>>>>
            Dim dtQry_DIB As List(Of DIB) = QueryDB(Of DIB)($"SELECT * FROM DIB WHERE IDDT='{iddtSql}'")
            If dtQry_DIB.Count > 0 Then

                dtQry_DIB.ForEach(Sub(obj)
                                      obj.IDDT = dh
                                  End Sub)

                Gral.Tables.Add(ConvertToDataTable(dtQry_DIB, "DIB"))
            End If


            'CCM >>>>>>>>>>>>>>>
            Dim dtQry_CCM As List(Of CCM) = QueryDB(Of CCM)($"SELECT * FROM CCM WHERE IDDT='{iddtSql}'")
            If dtQry_CCM.Count > 0 Then

                dtQry_CCM.ForEach(Sub(obj)
                                      obj.IDDT = dh
                                  End Sub)

                Gral.Tables.Add(ConvertToDataTable(dtQry_CCM, "CCM"))
            End If

            'DCM >>>>>>>>>>>>>>>
            Dim dtQry_DCM As List(Of DCM) = QueryDB(Of DCM)($"SELECT * FROM DCM WHERE IDDT='{iddtSql}'")
            If dtQry_DCM.Count > 0 Then

                dtQry_DCM.ForEach(Sub(obj)
                                      obj.IDDT = dh
                                  End Sub)

                Gral.Tables.Add(ConvertToDataTable(dtQry_DCM, "DCM"))
            End If

            'TPR >>>>>>>>>>>>>>>
            Dim dtQry_TPR As List(Of TPR) = QueryDB(Of TPR)($"SELECT * FROM TPR WHERE IDDT='{iddtSql}'")
            If dtQry_TPR.Count > 0 Then

                dtQry_TPR.ForEach(Sub(obj)
                                      obj.IDDT = dh
                                  End Sub)

                Gral.Tables.Add(ConvertToDataTable(dtQry_TPR, "TPR"))
            End If


            'LIQ >>>>>>>>>>>>>>>
            Dim dtQry_LIQ As List(Of LIQ) = QueryDB(Of LIQ)($"SELECT * FROM LIQ WHERE ILIQ='{iddtSql}'")
            ' LIQ, LIT and LQA are all matched and rewritten on ILIQ.
            If dtQry_LIQ.Count > 0 Then

                dtQry_LIQ.ForEach(Sub(obj)
                                      obj.ILIQ = dh
                                  End Sub)

                Gral.Tables.Add(ConvertToDataTable(dtQry_LIQ, "LIQ"))
            End If

            'LIT >>>>>>>>>>>>>>>
            Dim dtQry_LIT As List(Of LIT) = QueryDB(Of LIT)($"SELECT * FROM LIT WHERE ILIQ='{iddtSql}'")
            If dtQry_LIT.Count > 0 Then

                dtQry_LIT.ForEach(Sub(obj)
                                      obj.ILIQ = dh
                                  End Sub)

                Gral.Tables.Add(ConvertToDataTable(dtQry_LIT, "LIT"))
            End If

            'LQA >>>>>>>>>>>>>>>
            Dim dtQry_LQA As List(Of LQA) = QueryDB(Of LQA)($"SELECT * FROM LQA WHERE ILIQ='{iddtSql}'")
            If dtQry_LQA.Count > 0 Then

                dtQry_LQA.ForEach(Sub(obj)
                                      obj.ILIQ = dh
                                  End Sub)

                Gral.Tables.Add(ConvertToDataTable(dtQry_LQA, "LQA"))
            End If


            ' Tables appear in the order they were added, which is the order BulkInsert writes
            ' them.
            Return Gral

        Catch ex As Exception
            ' A QueryDB failure has already been logged and wrapped as -9999; here it is logged
            ' again and wrapped once more.
            Logger?.LogError(ex, "-9999 - Error general de acceso al SIM.")
            Throw New Exception("-9999 - Error general de acceso al SIM.", ex)
        End Try

    End Function
#End Region

#Region "Gestiona el NroInt"
    Public Function GetNroInt() As Integer

        Try

            ' FirstOrDefault yields Nothing when no 'NroInt' row exists, and CInt then gives 0; a
            ' non-numeric CPRMVAL makes CInt throw, which is rethrown as -9999.
            Dim prm = QueryDB(Of PRM)("Select CPRMPARAM, CPRMVAL FROM PRM WHERE CPRMPARAM='NroInt'").FirstOrDefault()

            Return CInt(prm?.CPRMVAL)

        Catch ex As Exception
            Logger?.LogError(ex, "-9999 - Error general de acceso al SIM." + vbNewLine)

            Throw New Exception("-9999 - Error general de acceso al SIM.")
        End Try

    End Function
    ''' <summary>
    ''' Wraps from 999999 back to 1, so values stay within the six digits padded in GenerateDataSet:
    ''' 41 gives 42 and 999999 gives 1. Nothing is stored here.
    ''' </summary>
    Public Function GetNextNroInt() As Integer
        Dim NroInt As Integer = GetNroInt()

        'posible aumento al incremento de numero interno
        If (NroInt = 999999) Then
            NroInt = 1
        Else
            NroInt += 1
        End If

        Return NroInt
    End Function

    Public Sub UpdateNroInt(ByVal newInt As Integer)

        Try
            ' Tries the UPDATE first; a total of 0 affected rows means no 'NroInt' row exists yet,
            ' so one is inserted. The number is stored as text.
            If ModifyInDB(New List(Of String) From {$"UPDATE PRM SET CPRMVAL='{newInt}' WHERE CPRMPARAM='NroInt'"}) = 0 Then
                ModifyInDB(New List(Of String) From {$"INSERT INTO PRM (CPRMPARAM,CPRMVAL) VALUES ('NroInt', '{newInt}')"})
            End If
        Catch ex As Exception
            ' Any failure in either statement is logged and rethrown under code -8888.
            Logger?.LogError(ex, "-8888 - Error general de acceso al SIM." + vbNewLine)

            Throw New Exception("-8888 - Error general de acceso al SIM.", ex)
        End Try


    End Sub
#End Region

End Class
