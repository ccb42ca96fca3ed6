''' <summary>
''' Database against the SQL Server stand-in (stubs/TdsServer on MariaDB) that .ci/services starts
''' with the SIM schema; SIM_CONNECTION names it. Each test first clears the rows it makes (ids DBT…).
''' </summary>
Public Class DatabaseTests
    Implements IDisposable

    Private ReadOnly previous As CultureInfo = CultureInfo.CurrentCulture
    Private ReadOnly db As New Database(If(Environment.GetEnvironmentVariable("SIM_CONNECTION"),
        "Data Source=127.0.0.1,1433;Initial Catalog=KitSQL;User ID=sa;Password=KitSQL.1;"), Nothing)

    Public Sub New()
        CultureInfo.CurrentCulture = New CultureInfo("es-AR")
        db.ModifyInDB(New List(Of String) From {
            "DELETE FROM DDT WHERE IDDT LIKE 'DBT%' OR IDDT LIKE '24001IC04%'",
            "DELETE FROM ART WHERE IDDT LIKE 'DBT%' OR IDDT LIKE '24001IC04%'",
            "DELETE FROM CPL WHERE ICPL LIKE 'DBT%' OR ICPL LIKE '24001IC04%'",
            "DELETE FROM PRM WHERE CPRMPARAM IN ('NroInt', 'FecUltCx')",
            "INSERT INTO PRM (CPRMPARAM, CPRMVAL) VALUES ('FecUltCx', '15/03/2024')"})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CultureInfo.CurrentCulture = previous
    End Sub

    <Fact>
    Public Sub QueryDB_MapsRowsToDDT_AndModifyInDB_CountsRows()
        Assert.Equal(3, db.ModifyInDB(New List(Of String) From {
            "INSERT INTO DDT (IDDT, ISTA, QDDTBULTOS, MDDTFOB, DDDTOFICIA) VALUES ('DBT1', 'IC04', 3, 12.5, '2024-03-15')",
            "INSERT INTO DDT (IDDT, ISTA) VALUES ('DBT2', 'EC01')",
            "UPDATE DDT SET IEXT = 'X' WHERE IDDT = 'DBT2'",
            "UPDATE DDT SET IEXT = 'X' WHERE IDDT = 'DBT9'"}))

        Dim row = db.QueryDB(Of DDT)("SELECT * FROM DDT WHERE IDDT = 'DBT1'").Single()
        Assert.Equal("IC04", row.ISTA)
        Assert.Equal(3, row.QDDTBULTOS.Value)
        Assert.Equal(12.5D, row.MDDTFOB.Value)
        Assert.Equal(New Date(2024, 3, 15), row.DDDTOFICIA.Value)
        Assert.Null(row.IEXT)
        Dim ex = Assert.Throws(Of Exception)(Function() db.QueryDB(Of DDT)("SELECT * FROM NOTABLE"))
        Assert.StartsWith("-9999", ex.Message)
    End Sub

    <Fact>
    Public Sub UpdateNroInt_InsertsTheMissingRow_AndGetNextNroInt_WrapsAfter999999()
        Assert.Equal(1, db.GetNextNroInt())
        db.UpdateNroInt(999999)
        Assert.Equal(1, db.GetNextNroInt())
        db.UpdateNroInt(41)
        Assert.Equal(42, db.GetNextNroInt())
        Assert.Single(db.QueryDB(Of PRM)("SELECT * FROM PRM WHERE CPRMPARAM = 'NroInt'"))
    End Sub

    <Fact>
    Public Sub GetOperationDate_ReadsFecUltCx()
        Assert.Equal(New Date(2024, 3, 15), db.GetOperationDate())
    End Sub

    <Fact>
    Public Sub GenerateDataSet_CopiesUnderANewIddt_AndBulkInsert_RollsBackAllWhenAKeyRepeats()
        db.ModifyInDB(New List(Of String) From {
            "INSERT INTO DDT (IDDT, ISTA, CDDTBUR, ICPL, CDDTKITID, CDDTSTUSGG) VALUES ('DBT3', 'IC04', '001', 'DBT3', 'K1', 'C')",
            "INSERT INTO ART (IDDT, NART, ICPL, CARTETA, MARTFOB) VALUES ('DBT3', '0001', 'DBT3', 'C', 10.25), ('DBT3', '0002', NULL, 'C', NULL)",
            "INSERT INTO CPL (ICPL, NART, CCPL) VALUES ('DBT3', '0001', 'A')"})

        Dim data = db.GenerateDataSet("DBT3", 42)
        Assert.Equal({"DDT", "ART", "CPL"}, data.Tables.Cast(Of DataTable).Select(Function(t) t.TableName))
        db.BulkInsert(data)

        Dim copy = db.QueryDB(Of DDT)("SELECT * FROM DDT WHERE IDDT = '24001IC04000042@'").Single()
        Assert.Equal({"I", "000042", "24001IC04000042@", Nothing}, {copy.CDDTSTUSGG, copy.NDDTSEQ, copy.ICPL, copy.CDDTKITID})
        Dim arts = db.QueryDB(Of ART)("SELECT * FROM ART WHERE IDDT = '24001IC04000042@' ORDER BY NART")
        Assert.Equal({"24001IC04000042@", Nothing}, arts.Select(Function(a) a.ICPL))
        Assert.Equal(10.25D, arts(0).MARTFOB.Value)
        Assert.Single(db.QueryDB(Of CPL)("SELECT * FROM CPL WHERE ICPL = '24001IC04000042@'"))

        ' The DDT copy under 43 goes in first; its ART rows then repeat a key, and both are undone.
        db.ModifyInDB(New List(Of String) From {"INSERT INTO ART (IDDT, NART) VALUES ('24001IC04000043@', '0002')"})
        Dim ex = Assert.Throws(Of Exception)(Sub() db.BulkInsert(db.GenerateDataSet("DBT3", 43)))
        Assert.StartsWith("-6666", ex.Message)
        Assert.IsType(Of ArgumentException)(ex.InnerException)
        Assert.Empty(db.QueryDB(Of DDT)("SELECT * FROM DDT WHERE IDDT = '24001IC04000043@'"))
    End Sub

    <Fact>
    Public Sub ExecuteAndConvertToCsv_KeepsALineBreakInAText()
        db.ModifyInDB(New List(Of String) From {"INSERT INTO DDT (IDDT, LDDTNOMIOE) VALUES ('DBT4', 'LINEA 1" & vbCrLf & "LINEA 2')"})
        Assert.Equal({"IDDT;LDDTNOMIOE" & Environment.NewLine & "DBT4;""LINEA 1" & vbCrLf & "LINEA 2"""},
                     db.ExecuteAndConvertToCsv("SELECT IDDT, LDDTNOMIOE FROM DDT WHERE IDDT = 'DBT4'"))
    End Sub

End Class
