' Base class that preloads reference data and column metadata for reading draft files, and leaves
' nomenclature validation and internal-number generation to subclasses. ChargeData first reads the
' operation date from the database, then uses it to load each reference table's currently valid
' rows into lists or code-to-description dictionaries. ChargeTables reads INFORMATION_SCHEMA for a
' fixed set of tables into Tables, recording each column's type, size, nullability and owning
' group. Both depend on db, which only the constructor taking a connection string creates.
Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports DraftReader.Model
Imports Newtonsoft.Json
Imports System.Text.RegularExpressions

Partial Public MustInherit Class SIMFileReader
    Public Const C_PROCESSFILE As String = ".done"
    Public Const C_EXTENSION As String = ".TXT"

    ''' <summary>
    ''' Matches one digit, a dot, three digits, a comma and one digit, as in "1.234,5"; the pattern
    ''' is unanchored, so it also matches inside longer text, and typing it as Object makes calls on
    ''' it late-bound.
    ''' </summary>
    Private Shared ReadOnly NumberPattern As Object = New Regex("[0-9]{1}[.][0-9]{3}[,][0-9]{1}")

    ''' <summary>
    ''' Set by ChargeData from the database and used there as the cutoff for every date-filtered
    ''' reference query.
    ''' </summary>
    Private _OperationDate As Date
    ''' <summary>
    ''' Lists keep whole rows, while the dictionaries below keep only a code-to-description pair per
    ''' valid row.
    ''' </summary>
    Private _lstSTA As New List(Of STA)
    Private _dicBUR As New Dictionary(Of String, String)
    Private _dicDEV As New Dictionary(Of String, String)
    Private _lstPTR As New List(Of PTR)
    Private _dicPAY As New Dictionary(Of String, String)
    Private _dicPRV As New Dictionary(Of String, String)
    Private _lstMOT As New List(Of MOT)
    Private _dicINC As New Dictionary(Of String, String)
    ''' <summary>
    ''' Protected, unlike the other reference holders, so subclasses can read and replace these
    ''' destination objects.
    ''' </summary>
    Private _GenDestination As New GEN
    Private _GeaDestination As New GEA
    Private _lstZCP As New List(Of ZCP)
    Private _dicNEB As New Dictionary(Of String, String)
    Private _dicJRD As New Dictionary(Of String, String)
    Private _dicDOC As New Dictionary(Of String, String)
    Private _dicUMM As New Dictionary(Of String, String)
    Private _dicVEN As New Dictionary(Of String, String)
    Private _dicEST As New Dictionary(Of String, String)

    Private Property OperationDate As Date
        Get
            Return _OperationDate
        End Get
        Set(value As Date)
            _OperationDate = value
        End Set
    End Property
    Private Property lstSTA As List(Of STA)
        Get
            Return _lstSTA
        End Get
        Set(value As List(Of STA))
            _lstSTA = value
        End Set
    End Property
    Private Property dicBUR As Dictionary(Of String, String)
        Get
            Return _dicBUR
        End Get
        Set(value As Dictionary(Of String, String))
            _dicBUR = value
        End Set
    End Property
    Private Property dicDEV As Dictionary(Of String, String)
        Get
            Return _dicDEV
        End Get
        Set(value As Dictionary(Of String, String))
            _dicDEV = value
        End Set
    End Property
    Private Property lstPTR As List(Of PTR)
        Get
            Return _lstPTR
        End Get
        Set(value As List(Of PTR))
            _lstPTR = value
        End Set
    End Property
    Private Property dicPAY As Dictionary(Of String, String)
        Get
            Return _dicPAY
        End Get
        Set(value As Dictionary(Of String, String))
            _dicPAY = value
        End Set
    End Property
    Private Property dicPRV As Dictionary(Of String, String)
        Get
            Return _dicPRV
        End Get
        Set(value As Dictionary(Of String, String))
            _dicPRV = value
        End Set
    End Property
    Private Property lstMOT As List(Of MOT)
        Get
            Return _lstMOT
        End Get
        Set(value As List(Of MOT))
            _lstMOT = value
        End Set
    End Property
    Private Property dicINC As Dictionary(Of String, String)
        Get
            Return _dicINC
        End Get
        Set(value As Dictionary(Of String, String))
            _dicINC = value
        End Set
    End Property
    Protected Property GenDestination As GEN
        Get
            Return _GenDestination
        End Get
        Set(value As GEN)
            _GenDestination = value
        End Set
    End Property
    Protected Property GeaDestination As GEA
        Get
            Return _GeaDestination
        End Get
        Set(value As GEA)
            _GeaDestination = value
        End Set
    End Property
    Private Property lstZCP As List(Of ZCP)
        Get
            Return _lstZCP
        End Get
        Set(value As List(Of ZCP))
            _lstZCP = value
        End Set
    End Property
    Private Property dicNEB As Dictionary(Of String, String)
        Get
            Return _dicNEB
        End Get
        Set(value As Dictionary(Of String, String))
            _dicNEB = value
        End Set
    End Property
    Private Property dicJRD As Dictionary(Of String, String)
        Get
            Return _dicJRD
        End Get
        Set(value As Dictionary(Of String, String))
            _dicJRD = value
        End Set
    End Property
    Private Property dicDOC As Dictionary(Of String, String)
        Get
            Return _dicDOC
        End Get
        Set(value As Dictionary(Of String, String))
            _dicDOC = value
        End Set
    End Property
    Private Property dicUMM As Dictionary(Of String, String)
        Get
            Return _dicUMM
        End Get
        Set(value As Dictionary(Of String, String))
            _dicUMM = value
        End Set
    End Property
    Private Property dicVEN As Dictionary(Of String, String)
        Get
            Return _dicVEN
        End Get
        Set(value As Dictionary(Of String, String))
            _dicVEN = value
        End Set
    End Property
    Private Property dicEST As Dictionary(Of String, String)
        Get
            Return _dicEST
        End Get
        Set(value As Dictionary(Of String, String))
            _dicEST = value
        End Set
    End Property

    Private Property ExceptionColumns As String() = {"CDDTTRANSP", "CDDTMDETRN", "CDDTMRQNUM", "NDDTIMMTRN", "CDDTPAYTRN", "DDDTVENEMB", "NARTAPU", "IDDTAPU", "CARTTYP", "IDSO", "ISTA"}
    Private fieldsART As String()
    Private fieldsDDT As String()
    ''' <summary>
    ''' Required column names for the ART and DDT groups; IEXT appears in both.
    ''' </summary>
    Private fieldsNecesaryART As String() = {"NART", "NARTEXT", "CARTUNTEST", "QARTUNTEST", "CARTUNDE", "QARTDE", "CARTPAGREG", "IEXT", "LISTA"}
    Private fieldsNecesaryDDT As String() = {"CDDTBUR", "CDDTIVA", "IEXT"}
    Private _IDDT As String
    Property IDDT As String
        Get
            Return _IDDT
        End Get
        Set(value As String)
            _IDDT = value
        End Set
    End Property

    ''' <summary>
    ''' Collects reading errors; both constructors start it empty.
    ''' </summary>
    Private _ListOfErrors As List(Of LectureErrors)
    Property ListOfErrors As List(Of LectureErrors)
        Get
            Return _ListOfErrors
        End Get
        Set(value As List(Of LectureErrors))
            _ListOfErrors = value
        End Set
    End Property
    ''' <summary>
    ''' Filled by ChargeTables with one entry per column of the inspected tables.
    ''' </summary>
    Private Property Tables As List(Of TablesForIniFile)
    Private _IniFile As List(Of [DraftReader].Model.IniFile)
    Property IniFile As List(Of DraftReader.Model.IniFile)
        Get
            Return _IniFile
        End Get
        Set(value As List(Of [DraftReader].Model.IniFile))
            _IniFile = value
        End Set
    End Property
    ''' <summary>
    ''' Both constructors default this to True.
    ''' </summary>
    Private _AddErrorIsRequiredInGenGea As Boolean
    Property AddErrorIsRequiredInGenGea As Boolean
        Get
            Return _AddErrorIsRequiredInGenGea
        End Get
        Set(value As Boolean)
            _AddErrorIsRequiredInGenGea = value
        End Set
    End Property
    Protected MustOverride Sub ValidateNomenclature(CodDestinacion As FieldIniStructure, reflexDestinationOrigen As String, article As DraftReader.Model.IniFile, position As FieldIniStructure)

    ''' <summary>
    ''' Stays Nothing with the parameterless constructor, so ChargeData and ChargeTables can only
    ''' run after the connection-string constructor or after a subclass assigns it.
    ''' </summary>
    Protected db As Database
    Protected Logger As ILogger
    Public MustOverride Function GetNextNroInt() As Integer

    ''' <summary>
    ''' Initializes only the collections and the flag; db and Logger are left unset.
    ''' </summary>
    Sub New()
        ListOfErrors = New List(Of LectureErrors)
        Tables = New List(Of TablesForIniFile)
        IniFile = New List(Of DraftReader.Model.IniFile)
        AddErrorIsRequiredInGenGea = True

    End Sub
    ''' <summary>
    ''' Creates the database wrapper with the same logger it keeps, then initializes the same state
    ''' as the parameterless constructor.
    ''' </summary>
    Sub New(ConnectionString As String, logger As ILogger)
        db = New Database(ConnectionString, logger)
        Me.Logger = logger
        ListOfErrors = New List(Of LectureErrors)
        Tables = New List(Of TablesForIniFile)
        IniFile = New List(Of DraftReader.Model.IniFile)
        AddErrorIsRequiredInGenGea = True

    End Sub
    ''' <summary>
    ''' Each filtered query keeps rows whose start date is on or before OperationDate and whose end
    ''' date is strictly after it, a half-open window, so a row ending exactly on the operation date
    ''' is dropped while one starting on it is kept. Dates are concatenated into the SQL as ISO
    ''' strings.
    ''' </summary>
    Private Sub ChargeData()

        ' Must come first, because every date-filtered query below embeds this value.
        OperationDate = db.GetOperationDate()
        lstSTA = db.QueryDB(Of STA)("Select * from STA where DSTAEFF<= '" & OperationDate.ToIso & "' AND DSTAFIN > '" & OperationDate.ToIso & "'")

        ' ToDictionary throws ArgumentException if two rows valid on the same date share a code,
        ' so each code's validity windows must not overlap.
        dicBUR = db.QueryDB(Of BUR)("Select * from BUR where DBUREFF<= '" & OperationDate.ToIso & "' AND DBURFIN > '" & OperationDate.ToIso & "'").ToDictionary(Function(r) r.CBUR, Function(r) r.LBUR)
        dicDEV = db.QueryDB(Of DEV)("Select * from DEV where DDEVEFF<= '" & OperationDate.ToIso & "' AND DDEVFIN > '" & OperationDate.ToIso & "'").ToDictionary(Function(r) r.CDEV, Function(r) r.LDEV)
        ' PTR is loaded in full with no date filter.
        lstPTR = db.QueryDB(Of PTR)("select * from PTR")
        dicPAY = db.QueryDB(Of PAY)("Select * from PAY where DPAYEFF<= '" & OperationDate.ToIso & "' AND DPAYFIN > '" & OperationDate.ToIso & "'").ToDictionary(Function(r) r.CPAY, Function(r) r.LPAYABR)
        dicPRV = db.QueryDB(Of PRV)("Select * from PRV where DPRVEFF<= '" & OperationDate.ToIso & "' AND DPRVFIN > '" & OperationDate.ToIso & "'").ToDictionary(Function(r) r.CPRV, Function(r) r.LPRV)
        lstMOT = db.QueryDB(Of MOT)("SELECT * FROM MOT where DMOTEFF<= '" & OperationDate.ToIso & "' AND DMOTFIN > '" & OperationDate.ToIso & "'")
        dicINC = db.QueryDB(Of INC)("Select * from INC where DINCEFF<= '" & OperationDate.ToIso & "' AND DINCFIN > '" & OperationDate.ToIso & "'").ToDictionary(Function(r) r.CINC, Function(r) r.LINC)

        ' ZCP and DOC take their start date from an INI column rather than an EFF column.
        lstZCP = db.QueryDB(Of ZCP)("Select * from ZCP where DZCPINI<= '" & OperationDate.ToIso & "' AND DZCPFIN > '" & OperationDate.ToIso & "'")

        ' Keyed by TNEBNATEMB, not a C-prefixed code like the other dictionaries.
        dicNEB = db.QueryDB(Of NEB)("Select * from NEB where DNEBEFF<= '" & OperationDate.ToIso & "' AND DNEBFIN > '" & OperationDate.ToIso & "'").ToDictionary(Function(r) r.TNEBNATEMB, Function(r) r.LNEBNATEMB)
        dicJRD = db.QueryDB(Of JRD)("Select * from JRD where DJRDEFF<= '" & OperationDate.ToIso & "' AND DJRDFIN > '" & OperationDate.ToIso & "'").ToDictionary(Function(r) r.CJRD, Function(r) r.LJRDDESC)
        dicDOC = db.QueryDB(Of DOC)("Select * from DOC where DDOCINI<= '" & OperationDate.ToIso & "' AND DDOCFIN > '" & OperationDate.ToIso & "'").ToDictionary(Function(r) r.CDOC, Function(r) r.LDOCDESC)
        dicUMM = db.QueryDB(Of UMM)("Select * from UMM where DUMMEFF<= '" & OperationDate.ToIso & "' AND DUMMFIN > '" & OperationDate.ToIso & "'").ToDictionary(Function(r) r.CUMMUNTMSR, Function(r) r.LUMMUNTMSR)
        dicVEN = db.QueryDB(Of VEN)("Select * from VEN where DVENEFF<= '" & OperationDate.ToIso & "' AND DVENFIN > '" & OperationDate.ToIso & "'").ToDictionary(Function(r) r.CVEN, Function(r) r.LVEN)
        ' EST has no validity filter and loads only its code and description columns; duplicate
        ' codes would still make ToDictionary throw.
        dicEST = db.QueryDB(Of EST)("Select CESTCOD, LDESCRI FROM EST").ToDictionary(Function(r) r.CESTCOD, Function(r) r.LDESCRI)

    End Sub
    ''' <summary>
    ''' Converts each schema row into a TablesForIniFile entry, in table-name order; columns within
    ''' a table keep whatever order the server returns.
    ''' </summary>
    Private Sub ChargeTables()
        Dim DataTables As List(Of SchemaColumns) = db.QueryDB(Of SchemaColumns)("SELECT COLUMN_NAME, TABLE_NAME, IS_NULLABLE, DATA_TYPE, NUMERIC_PRECISION, NUMERIC_SCALE, CHARACTER_MAXIMUM_LENGTH FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME IN ('DDT','CPL','DVD','CIB','DIB','DCM','CCM','BUL','TRC','ART','SRG','DSN','RTL','DCN','SBT') Order By TABLE_NAME")
        Dim NewTFI As TablesForIniFile
        For Each data As SchemaColumns In DataTables
            NewTFI = New TablesForIniFile
            NewTFI.TableName = data.TABLE_NAME
            NewTFI.Column = data.COLUMN_NAME
            NewTFI.Type = TraducType(data.DATA_TYPE)
            ' Strings take their maximum character length, and every other type takes numeric
            ' precision, or 0 when it is null. For example, numeric(12,3) gives Digits 12 and
            ' Decimals 3, and a datetime column with no precision gives 0.
            NewTFI.Digits = If(NewTFI.Type.Equals(TypeCode.String), data.CHARACTER_MAXIMUM_LENGTH, If(data.NUMERIC_PRECISION, 0))
            NewTFI.Decimals = data.NUMERIC_SCALE
            ' True unless IS_NULLABLE is exactly "NO", so "YES" or a null value both count as
            ' nullable.
            NewTFI.IsNulleable = "NO".Equals(data.IS_NULLABLE) = False
            NewTFI.AssignedTo = GetAsigned(data.TABLE_NAME)
            Tables.Add(NewTFI)
        Next

    End Sub
    ''' <summary>
    ''' Exact, case-sensitive match on the SQL type name; any name not listed, such as datetime,
    ''' char or nvarchar, returns DateTime.
    ''' </summary>
    Private Function TraducType(val As String) As TypeCode
        Select Case val
            Case "varchar"
                Return TypeCode.String
            Case "ntext"
                Return TypeCode.String
            Case "numeric"
                Return TypeCode.Decimal
            Case "int"
                Return TypeCode.Int32
            Case Else
                Return TypeCode.DateTime
        End Select
    End Function
    ''' <summary>
    ''' Groups a table name as "DDT", "ART", "DDT - ART" or "PRO". Every table queried in
    ''' ChargeTables is in one of the three lists, so that path never yields "PRO".
    ''' </summary>
    Private Function GetAsigned(val As String) As String
        Dim VDDT() As String = {"CIB", "DIB", "DCM", "BUL", "TRC", "DDT"}
        Dim VART() As String = {"DSN", "RTL", "SRG", "DCN", "SBT", "ART"}
        ' Select Case True runs the first case whose expression is True; the lists do not overlap,
        ' so the order does not change the result.
        Select Case True
            Case {"CPL", "DVD", "CCM"}.Contains(val)
                Return "DDT - ART"
            Case VDDT.Contains(val)
                Return "DDT"
            Case VART.Contains(val)
                Return "ART"
        End Select
        Return "PRO"

    End Function
End Class
