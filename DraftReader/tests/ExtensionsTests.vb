''' <summary>
''' The conversions are written for the Argentine culture (comma decimals) the program runs in, so
''' each test runs under es-AR.
''' </summary>
Public Class ExtensionsTests
    Implements IDisposable

    Private ReadOnly previous As CultureInfo = CultureInfo.CurrentCulture

    Public Sub New()
        CultureInfo.CurrentCulture = New CultureInfo("es-AR")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CultureInfo.CurrentCulture = previous
    End Sub

    <Fact>
    Public Sub ToIso_GivesTheSqlDateText()
        Assert.Equal("2020-03-05 14:07:09", New Date(2020, 3, 5, 14, 7, 9).ToIso())
    End Sub

    <Fact>
    Public Sub StringToDate_ReadsDayFirstAndBlankAs1900()
        Assert.Equal(New Date(2020, 3, 5), "5/3/2020".StringToDate())
        Assert.Equal(New Date(1900, 1, 1), " ".StringToDate())
        Assert.Equal(New Date(2020, 12, 31), "20201231".StringToDate("yyyyMMdd"))
        Assert.Throws(Of FormatException)(Function() "31/12/2020".StringToDate("yyyyMMdd"))
    End Sub

    <Fact>
    Public Sub DateToString_FormatsAndKeepsNothing()
        Assert.Equal("05/03/2020", New Date(2020, 3, 5).DateToString("dd/MM/yyyy"))
        Assert.Null(CType(Nothing, Date?).DateToString("dd/MM/yyyy"))
    End Sub

    <Fact>
    Public Sub StringToNumDatabase_GivesDotDecimalsOrZero()
        Assert.Equal("1234.50", "1234,5".StringToNumDatabase())
        Assert.Equal("0.000", "abc".StringToNumDatabase(3))
    End Sub

    <Fact>
    Public Sub StringToNum_KeepsTheDecimalsUnderADotCulture()
        CultureInfo.CurrentCulture = New CultureInfo("en-US")
        Assert.Equal(1.5D, "1.5".StringToNum())
    End Sub

    <Fact>
    Public Sub FormatStringSRVToNumber_TurnsServerNumbersIntoDisplayText()
        Assert.Equal("1.234,50", "1234.5".FormatStringSRVToNumber())
        Assert.Equal("0,50", ".5".FormatStringSRVToNumber())
        Assert.Equal("0,00", CType(Nothing, String).FormatStringSRVToNumber())
    End Sub

    <Fact>
    Public Sub FormaToNum_RoundsAndTakesNothingAsZero()
        Assert.Equal(3.14D, CType(3.14159D, Decimal?).FormaToNum())
        Assert.Equal(0D, CType(Nothing, Decimal?).FormaToNum())
    End Sub

    <Fact>
    Public Sub ConvertNulleableDecimal_GivesNothingForNonNumbers()
        Assert.Equal(12.5D, "12,5".ConvertNulleableDecimal())
        Assert.Null("abc".ConvertNulleableDecimal())
        Assert.Null(CType(Nothing, String).ConvertNulleableDecimal())
    End Sub

    <Fact>
    Public Sub MapToList_FillsPropertiesByColumnNameAndSkipsNulls()
        Dim table As New DataTable()
        table.Columns.Add("CBUR", GetType(String))
        table.Columns.Add("LBUR", GetType(String))
        table.Columns.Add("DBUREFF", GetType(Date))
        table.Columns.Add("EXTRA", GetType(Integer))
        table.Rows.Add("001", "BUENOS AIRES", New Date(2000, 1, 1), 1)
        table.Rows.Add("002", DBNull.Value, New Date(2001, 1, 1), 2)

        Dim burs As List(Of BUR) = table.CreateDataReader().MapToList(Of BUR)()

        Assert.Equal(2, burs.Count)
        Assert.Equal("BUENOS AIRES", burs(0).LBUR)
        Assert.Equal(New Date(2001, 1, 1), burs(1).DBUREFF)
        Assert.Null(burs(1).LBUR)
    End Sub

    <Fact>
    Public Sub MapToList_OfStringReadsTheFirstColumnWithNullsAsEmpty()
        Dim table As New DataTable()
        table.Columns.Add("CBUR", GetType(String))
        table.Columns.Add("LBUR", GetType(String))
        table.Rows.Add("001", "X")
        table.Rows.Add(DBNull.Value, "Y")

        Assert.Equal({"001", ""}, table.CreateDataReader().MapToList(Of String)())
    End Sub

End Class
