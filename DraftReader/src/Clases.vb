' Defines plain record classes, each a set of public read/write properties over private backing
' fields, with no other methods or logic. No class refers to another, so callers fill and read
' them independently, in any order, and no call sequence is required. Every setter stores its
' value exactly as given, so Nothing, empty strings, negative amounts and out-of-order dates all
' pass through unchanged. Nullable members (Decimal?, Date?, Byte?) can report an unset value as
' Nothing, while plain Date and Integer members fall back to DateTime.MinValue and 0 when never
' assigned. None of the classes override Equals or GetHashCode, so two instances holding identical
' values are still different objects to collections and comparisons.
Imports Newtonsoft.Json
#Region "LISTA CLASES"
#Region "CLASES LITERE"

''' <summary>
''' Each property is a pass-through to its field, so the object never computes or checks any
''' relationship between MLIT, MLITBOC and MLITSAL; changing one leaves the others as they were, and
''' any arithmetic linking them has to happen in the caller.
''' </summary>
Public Class LIT
#Region "LITERE"
    ''' <summary>
    ''' ILIQ has the same name and String type as in LQA, but nothing in either class links them, so
    ''' pairing an LIT with its LQA records is left entirely to the caller.
    ''' </summary>
    Private _ILIQ As String
    Public Property ILIQ() As String
        Get
            Return _ILIQ
        End Get
        Set(ByVal value As String)
            _ILIQ = value
        End Set
    End Property

    Private _CLITTAX As String
    Public Property CLITTAX() As String
        Get
            Return _CLITTAX
        End Get
        Set(ByVal value As String)
            _CLITTAX = value
        End Set
    End Property

    Private _CLITTYP As String
    Public Property CLITTYP() As String
        Get
            Return _CLITTYP
        End Get
        Set(ByVal value As String)
            _CLITTYP = value
        End Set
    End Property

    ''' <summary>
    ''' The amounts are Decimal? rather than Decimal, so an unset amount reads as Nothing instead of
    ''' 0. VB's lifted operators propagate that: with MLIT = 10 and MLITBOC unset, MLIT + MLITBOC
    ''' gives Nothing, not 10, so callers summing these must handle Nothing first.
    ''' </summary>
    Private _MLIT As Decimal?
    Public Property MLIT() As Decimal?
        Get
            Return _MLIT
        End Get
        Set(ByVal value As Decimal?)
            _MLIT = value
        End Set
    End Property

    Private _MLITBOC As Decimal?
    Public Property MLITBOC() As Decimal?
        Get
            Return _MLITBOC
        End Get
        Set(ByVal value As Decimal?)
            _MLITBOC = value
        End Set
    End Property

    Private _MLITSAL As Decimal?
    Public Property MLITSAL() As Decimal?
        Get
            Return _MLITSAL
        End Get
        Set(ByVal value As Decimal?)
            _MLITSAL = value
        End Set
    End Property

    Private _CLITMOT As String
    Public Property CLITMOT() As String
        Get
            Return _CLITMOT
        End Get
        Set(ByVal value As String)
            _CLITMOT = value
        End Set
    End Property

    ''' <summary>
    ''' DLITVEN is Date?, so a missing date stays Nothing; reading DLITVEN.Value while it is Nothing
    ''' throws InvalidOperationException, whereas HasValue or GetValueOrDefault avoid that.
    ''' </summary>
    Private _DLITVEN As Date?
    Public Property DLITVEN() As Date?
        Get
            Return _DLITVEN
        End Get
        Set(ByVal value As Date?)
            _DLITVEN = value
        End Set
    End Property

    ''' <summary>
    ''' The trailing underscore is part of the identifier, so the property is CLIT_ and its field
    ''' _CLIT_; under Json.NET's default settings the JSON key is also CLIT_, and renaming the
    ''' property would change that key.
    ''' </summary>
    Private _CLIT_ As String
    Public Property CLIT_() As String
        Get
            Return _CLIT_
        End Get
        Set(ByVal value As String)
            _CLIT_ = value
        End Set
    End Property




#End Region
End Class
#End Region
#Region "CLASES LQA"

''' <summary>
''' No amount here is derived from another: after MLQABAS or QLQACOEFIC is changed, MLQA and MLQABOC
''' still hold whatever was last set on them until the caller assigns them too.
''' </summary>
Public Class LQA
#Region "LQA"

    Private _ILIQ As String
    Public Property ILIQ() As String
        Get
            Return _ILIQ
        End Get
        Set(ByVal value As String)
            _ILIQ = value
        End Set
    End Property

    ''' <summary>
    ''' NART also appears, with the same String type, in SBT and SRG; nothing here requires it to
    ''' match a record in either.
    ''' </summary>
    Private _NART As String
    Public Property NART() As String
        Get
            Return _NART
        End Get
        Set(ByVal value As String)
            _NART = value
        End Set
    End Property

    Private _CLQATAX As String
    Public Property CLQATAX() As String
        Get
            Return _CLQATAX
        End Get
        Set(ByVal value As String)
            _CLQATAX = value
        End Set
    End Property

    Private _CLQATYP As String
    Public Property CLQATYP() As String
        Get
            Return _CLQATYP
        End Get
        Set(ByVal value As String)
            _CLQATYP = value
        End Set
    End Property

    Private _CLQAMOTGAR As String
    Public Property CLQAMOTGAR() As String
        Get
            Return _CLQAMOTGAR
        End Get
        Set(ByVal value As String)
            _CLQAMOTGAR = value
        End Set
    End Property

    Private _MLQA As Decimal?
    Public Property MLQA() As Decimal?
        Get
            Return _MLQA
        End Get
        Set(ByVal value As Decimal?)
            _MLQA = value
        End Set
    End Property

    Private _MLQABAS As Decimal?
    Public Property MLQABAS() As Decimal?
        Get
            Return _MLQABAS
        End Get
        Set(ByVal value As Decimal?)
            _MLQABAS = value
        End Set
    End Property

    ''' <summary>
    ''' Decimal keeps up to 28 or 29 significant digits without binary rounding, so a coefficient
    ''' such as 0.1 is held exactly, and multiplying it by a Decimal base gives no floating-point
    ''' drift.
    ''' </summary>
    Private _QLQACOEFIC As Decimal?
    Public Property QLQACOEFIC() As Decimal?
        Get
            Return _QLQACOEFIC
        End Get
        Set(ByVal value As Decimal?)
            _QLQACOEFIC = value
        End Set
    End Property

    Private _MLQABOC As Decimal?
    Public Property MLQABOC() As Decimal?
        Get
            Return _MLQABOC
        End Get
        Set(ByVal value As Decimal?)
            _MLQABOC = value
        End Set
    End Property

    Private _CLQA_ As String
    Public Property CLQA_() As String
        Get
            Return _CLQA_
        End Get
        Set(ByVal value As String)
            _CLQA_ = value
        End Set
    End Property
#End Region
End Class
#End Region
#Region "CLASES LST"
''' <summary>
''' All three members start as Nothing, not empty strings, so a check for a blank CODLISTA has to
''' cover both cases; String.IsNullOrEmpty does.
''' </summary>
Public Class LST
#Region "Lista"
    Private _CODLISTA As String
    Public Property CODLISTA() As String
        Get
            Return _CODLISTA
        End Get
        Set(ByVal value As String)
            _CODLISTA = value
        End Set
    End Property

    Private _INDNALGAT As String
    Public Property INDNALGAT() As String
        Get
            Return _INDNALGAT
        End Get
        Set(ByVal value As String)
            _INDNALGAT = value
        End Set
    End Property

    Private _DESCLISTA As String
    Public Property DESCLISTA() As String
        Get
            Return _DESCLISTA
        End Get
        Set(ByVal value As String)
            _DESCLISTA = value
        End Set
    End Property
#End Region
End Class
#End Region
#Region "CLASES MGA"
''' <summary>
''' DMGAEFF and DMGAFIN are non-nullable Date, so an instance whose dates were never set reports
''' DateTime.MinValue (1 January of year 1) for both. The setters do not require DMGAEFF to be on or
''' before DMGAFIN.
''' </summary>
Public Class MGA
#Region "LIEF"
    Private _CMGA As String
    Public Property CMGA() As String
        Get
            Return _CMGA
        End Get
        Set(ByVal value As String)
            _CMGA = value
        End Set
    End Property

    Private _LMGAAB As String
    Public Property LMGAAB() As String
        Get
            Return _LMGAAB
        End Get
        Set(ByVal value As String)
            _LMGAAB = value
        End Set
    End Property

    ''' <summary>
    ''' Under Json.NET, a JSON null cannot be assigned to a non-nullable Date and raises a
    ''' JsonSerializationException, unlike the Date? member in LIT, which simply takes Nothing.
    ''' </summary>
    Private _DMGAEFF As Date
    Public Property DMGAEFF() As Date
        Get
            Return _DMGAEFF
        End Get
        Set(ByVal value As Date)
            _DMGAEFF = value
        End Set
    End Property

    Private _DMGAFIN As Date
    Public Property DMGAFIN() As Date
        Get
            Return _DMGAFIN
        End Get
        Set(ByVal value As Date)
            _DMGAFIN = value
        End Set
    End Property
#End Region
End Class
#End Region
#Region "Clase MOT"
''' <summary>
''' The strings are stored untrimmed and as given; comparing CMOTMOT with VB's = operator is
''' case-sensitive unless Option Compare Text is in effect, so "ab" and "AB" count as different
''' codes.
''' </summary>
Public Class MOT
#Region "Lista MOT"
    Private _CMOTMOT As String
    Public Property CMOTMOT() As String
        Get
            Return _CMOTMOT
        End Get
        Set(ByVal value As String)
            _CMOTMOT = value
        End Set
    End Property

    Private _LMOT As String
    Public Property LMOT() As String
        Get
            Return _LMOT
        End Get
        Set(ByVal value As String)
            _LMOT = value
        End Set
    End Property

    Private _CMOTIMPEXP As String
    Public Property CMOTIMPEXP() As String
        Get
            Return _CMOTIMPEXP
        End Get
        Set(ByVal value As String)
            _CMOTIMPEXP = value
        End Set
    End Property
#End Region
End Class
#End Region
#Region "CLASES NEB"
''' <summary>
''' NEB keeps no index, so finding an entry by TNEBNATEMB means scanning a collection of NEB
''' instances.
''' </summary>
Public Class NEB
#Region "Naturaleza Economica"
    Private _TNEBNATEMB As String
    Public Property TNEBNATEMB() As String
        Get
            Return _TNEBNATEMB
        End Get
        Set(ByVal value As String)
            _TNEBNATEMB = value
        End Set
    End Property

    Private _LNEBNATEMB As String
    Public Property LNEBNATEMB() As String
        Get
            Return _LNEBNATEMB
        End Get
        Set(ByVal value As String)
            _LNEBNATEMB = value
        End Set
    End Property

#End Region
End Class
#End Region
#Region "CLASES PAY"
''' <summary>
''' Same shape as NEB and POR: two strings with no length or format check, so any text, including
''' Nothing, is accepted for CPAY.
''' </summary>
Public Class PAY

#Region "CLASES PAY"
    Private _CPAY As String
    Public Property CPAY() As String
        Get
            Return _CPAY
        End Get
        Set(ByVal value As String)
            _CPAY = value
        End Set
    End Property

    Private _LPAYABR As String
    Public Property LPAYABR() As String
        Get
            Return _LPAYABR
        End Get
        Set(ByVal value As String)
            _LPAYABR = value
        End Set
    End Property


#End Region
End Class

#End Region
#Region "CLASE POR"
''' <summary>
''' A new POR has both CPOR and LPOR as Nothing until assigned.
''' </summary>
Public Class POR
#Region "CLASE POR"
    Private _CPOR As String
    Public Property CPOR() As String
        Get
            Return _CPOR
        End Get
        Set(ByVal value As String)
            _CPOR = value
        End Set
    End Property

    Private _LPOR As String
    Public Property LPOR() As String
        Get
            Return _LPOR
        End Get
        Set(ByVal value As String)
            _LPOR = value
        End Set
    End Property

#End Region
End Class
#End Region
#Region "CLASES PRM"
''' <summary>
''' Both members are strings, so a numeric or Boolean setting held in CPRMVAL has to be parsed by
''' the caller, and a value that is not in the expected form makes that parse fail, not this class.
''' </summary>
Public Class PRM


#Region "CLASES PRM"
    Private _CPRMVAL As String
    Public Property CPRMVAL() As String
        Get
            Return _CPRMVAL
        End Get
        Set(ByVal value As String)
            _CPRMVAL = value
        End Set
    End Property

    Private _CPRMPARAM As String
    Public Property CPRMPARAM() As String
        Get
            Return _CPRMPARAM
        End Get
        Set(ByVal value As String)
            _CPRMPARAM = value
        End Set
    End Property
#End Region

End Class
#End Region
#Region "CLASES PRV"
''' <summary>
''' DateTime is the same type as VB's Date used in MGA, so DPRVEFF and DPRVFIN behave exactly like
''' DMGAEFF and DMGAFIN: they default to DateTime.MinValue, and nothing checks their order.
''' </summary>
Public Class PRV
#Region "CLASE PRV"
    Private _CPRV As String
    Public Property CPRV() As String
        Get
            Return _CPRV
        End Get
        Set(ByVal value As String)
            _CPRV = value
        End Set
    End Property

    Private _LPRV As String
    Public Property LPRV() As String
        Get
            Return _LPRV
        End Get
        Set(ByVal value As String)
            _LPRV = value
        End Set
    End Property

    Private _CPRVIND As String
    Public Property CPRVIND() As String
        Get
            Return _CPRVIND
        End Get
        Set(ByVal value As String)
            _CPRVIND = value
        End Set
    End Property

    Private _DPRVEFF As DateTime
    Public Property DPRVEFF() As DateTime
        Get
            Return _DPRVEFF
        End Get
        Set(ByVal value As DateTime)
            _DPRVEFF = value
        End Set
    End Property

    Private _DPRVFIN As DateTime
    Public Property DPRVFIN() As DateTime
        Get
            Return _DPRVFIN
        End Get
        Set(ByVal value As DateTime)
            _DPRVFIN = value
        End Set
    End Property

#End Region
End Class
#End Region
#Region "CLASES PTR"


''' <summary>
''' Apart from APTR, all members are strings defaulting to Nothing.
''' </summary>
Public Class PTR
#Region "CLASES PTR"


    Private _CTPT As String
    Public Property CTPT() As String
        Get
            Return _CTPT
        End Get
        Set(ByVal value As String)
            _CTPT = value
        End Set
    End Property

    ''' <summary>
    ''' APTR is a non-nullable Integer, so an unassigned APTR reads 0 and cannot be told apart from
    ''' an explicit 0; it spans -2,147,483,648 to 2,147,483,647, and a larger Long passed through a
    ''' checked conversion throws OverflowException.
    ''' </summary>
    Private _APTR As Integer
    Public Property APTR() As Integer
        Get
            Return _APTR
        End Get
        Set(ByVal value As Integer)
            _APTR = value
        End Set
    End Property


    Private _CPTRNAT As String
    Public Property CPTRNAT() As String
        Get
            Return _CPTRNAT
        End Get
        Set(ByVal value As String)
            _CPTRNAT = value
        End Set
    End Property

    Private _LPTRNAT As String
    Public Property LPTRNAT() As String
        Get
            Return _LPTRNAT
        End Get
        Set(ByVal value As String)
            _LPTRNAT = value
        End Set
    End Property


#End Region
End Class
#End Region
#Region "CLASE SBT"
''' <summary>
''' The widest record here, mixing string codes with Decimal? amounts and quantities; like LQA and
''' SRG it carries NART. Every member is independent: MSBTFOB and MSBTFOBDOL are both stored, and
''' setting one does not update the other.
''' </summary>
Public Class SBT
#Region "SBT"
    Private _IDDT As String
    Public Property IDDT() As String
        Get
            Return _IDDT
        End Get
        Set(ByVal value As String)
            _IDDT = value
        End Set
    End Property

    Private _NART As String
    Public Property NART() As String
        Get
            Return _NART
        End Get
        Set(ByVal value As String)
            _NART = value
        End Set
    End Property

    Private _ISBT As String
    Public Property ISBT() As String
        Get
            Return _ISBT
        End Get
        Set(ByVal value As String)
            _ISBT = value
        End Set
    End Property

    Private _MSBTFOB As Decimal?
    Public Property MSBTFOB() As Decimal?
        Get
            Return _MSBTFOB
        End Get
        Set(ByVal value As Decimal?)
            _MSBTFOB = value
        End Set
    End Property

    ''' <summary>
    ''' Quantities are Decimal? rather than Integer, so a fractional quantity such as 2.5 is kept
    ''' intact, and Nothing marks one that was never set.
    ''' </summary>
    Private _QSBTUNTDCL As Decimal?
    Public Property QSBTUNTDCL() As Decimal?
        Get
            Return _QSBTUNTDCL
        End Get
        Set(ByVal value As Decimal?)
            _QSBTUNTDCL = value
        End Set
    End Property

    Private _MSBTUNITAR As Decimal?
    Public Property MSBTUNITAR() As Decimal?
        Get
            Return _MSBTUNITAR
        End Get
        Set(ByVal value As Decimal?)
            _MSBTUNITAR = value
        End Set
    End Property

    Private _LSBTMARCA As String
    Public Property LSBTMARCA() As String
        Get
            Return _LSBTMARCA
        End Get
        Set(ByVal value As String)
            _LSBTMARCA = value
        End Set
    End Property

    Private _QSBTDE As Decimal?
    Public Property QSBTDE() As Decimal?
        Get
            Return _QSBTDE
        End Get
        Set(ByVal value As Decimal?)
            _QSBTDE = value
        End Set
    End Property

    Private _CSBTSVL As String
    Public Property CSBTSVL() As String
        Get
            Return _CSBTSVL
        End Get
        Set(ByVal value As String)
            _CSBTSVL = value
        End Set
    End Property

    Private _IEXT As String
    Public Property IEXT() As String
        Get
            Return _IEXT
        End Get
        Set(ByVal value As String)
            _IEXT = value
        End Set
    End Property

    Private _QSBTUNTDSP As Decimal?
    Public Property QSBTUNTDSP() As Decimal?
        Get
            Return _QSBTUNTDSP
        End Get
        Set(ByVal value As Decimal?)
            _QSBTUNTDSP = value
        End Set
    End Property

    Private _ISBTREF As String
    Public Property ISBTREF() As String
        Get
            Return _ISBTREF
        End Get
        Set(ByVal value As String)
            _ISBTREF = value
        End Set
    End Property

    Private _MSBTFOBDOL As Decimal?
    Public Property MSBTFOBDOL() As Decimal?
        Get
            Return _MSBTFOBDOL
        End Get
        Set(ByVal value As Decimal?)
            _MSBTFOBDOL = value
        End Set
    End Property

    ''' <summary>
    ''' QSBTUNTEST and QSBTVALST follow the same nullable rule: reading .Value before either is
    ''' assigned throws InvalidOperationException.
    ''' </summary>
    Private _QSBTUNTEST As Decimal?
    Public Property QSBTUNTEST() As Decimal?
        Get
            Return _QSBTUNTEST
        End Get
        Set(ByVal value As Decimal?)
            _QSBTUNTEST = value
        End Set
    End Property

    Private _QSBTVALST As Decimal?
    Public Property QSBTVALST() As Decimal?
        Get
            Return _QSBTVALST
        End Get
        Set(ByVal value As Decimal?)
            _QSBTVALST = value
        End Set
    End Property

    ''' <summary>
    ''' Held as a String, so a code with leading zeros such as 0012 keeps them; converting it to a
    ''' numeric type would turn it into 12.
    ''' </summary>
    Private _CSBTCODEAN As String
    Public Property CSBTCODEAN() As String
        Get
            Return _CSBTCODEAN
        End Get
        Set(ByVal value As String)
            _CSBTCODEAN = value
        End Set
    End Property
#End Region
End Class
#End Region
#Region "CLASE SchemaColumns"
''' <summary>
''' The property names match the columns of the standard INFORMATION_SCHEMA.COLUMNS view, with each
''' value stored as set.
''' </summary>
Public Class SchemaColumns
#Region "Columnas"
    Private _COLUMN_NAME As String
    Public Property COLUMN_NAME() As String
        Get
            Return _COLUMN_NAME
        End Get
        Set(ByVal value As String)
            _COLUMN_NAME = value
        End Set
    End Property

    Private _TABLE_NAME As String
    Public Property TABLE_NAME() As String
        Get
            Return _TABLE_NAME
        End Get
        Set(ByVal value As String)
            _TABLE_NAME = value
        End Set
    End Property

    Private _DATA_TYPE As String
    Public Property DATA_TYPE() As String
        Get
            Return _DATA_TYPE
        End Get
        Set(ByVal value As String)
            _DATA_TYPE = value
        End Set
    End Property

    ''' <summary>
    ''' IS_NULLABLE is a String, not a Boolean, so callers compare its text instead of testing a
    ''' flag.
    ''' </summary>
    Private _IS_NULLABLE As String
    Public Property IS_NULLABLE() As String
        Get
            Return _IS_NULLABLE
        End Get
        Set(ByVal value As String)
            _IS_NULLABLE = value
        End Set
    End Property

    ''' <summary>
    ''' Byte? limits NUMERIC_PRECISION to 0 through 255 and lets it hold Nothing; converting 300 to
    ''' it with CByte throws OverflowException.
    ''' </summary>
    Private _NUMERIC_PRECISION As Byte?
    Public Property NUMERIC_PRECISION() As Byte?
        Get
            Return _NUMERIC_PRECISION
        End Get
        Set(ByVal value As Byte?)
            _NUMERIC_PRECISION = value
        End Set
    End Property

    ''' <summary>
    ''' NUMERIC_SCALE is a plain Integer, so when never assigned it reads 0 and a real scale of 0
    ''' looks the same.
    ''' </summary>
    Private _NUMERIC_SCALE As Integer
    Public Property NUMERIC_SCALE() As Integer
        Get
            Return _NUMERIC_SCALE
        End Get
        Set(ByVal value As Integer)
            _NUMERIC_SCALE = value
        End Set
    End Property

    ''' <summary>
    ''' Assigning Nothing to an Integer in VB stores 0 instead of failing, so
    ''' CHARACTER_MAXIMUM_LENGTH cannot record a missing length.
    ''' </summary>
    Private _CHARACTER_MAXIMUM_LENGTH As Integer
    Public Property CHARACTER_MAXIMUM_LENGTH() As Integer
        Get
            Return _CHARACTER_MAXIMUM_LENGTH
        End Get
        Set(ByVal value As Integer)
            _CHARACTER_MAXIMUM_LENGTH = value
        End Set
    End Property
#End Region
End Class
#End Region
#Region "CLASES SegunRegimGeneral"
''' <summary>
''' NART is shared by name with LQA and SBT, but nothing here checks that it refers to an existing
''' record in either.
''' </summary>
Public Class SRG
#Region "SEGRG"
    Private _ISRG As String
    Public Property ISRG() As String
        Get
            Return _ISRG
        End Get
        Set(ByVal value As String)
            _ISRG = value
        End Set
    End Property
    Private _NART As String
    Public Property NART() As String
        Get
            Return _NART
        End Get
        Set(ByVal value As String)
            _NART = value
        End Set
    End Property
    Private _CSRG As String
    Public Property CSRG() As String
        Get
            Return _CSRG
        End Get
        Set(ByVal value As String)
            _CSRG = value
        End Set
    End Property
#End Region
End Class
#End Region
#Region "CLASES STA"
''' <summary>
''' Every member is a String, including those that may act as indicators, so the class imposes no
''' allowed set of values; Nothing, an empty string and whitespace are each stored as given, and any
''' check against particular codes happens outside this class.
''' </summary>
Public Class STA
#Region "STA"
    Private _ISTA As String
    Public Property ISTA() As String
        Get
            Return _ISTA
        End Get
        Set(ByVal value As String)
            _ISTA = value
        End Set
    End Property

    Private _CSTAIMPEXP As String
    Public Property CSTAIMPEXP() As String
        Get
            Return _CSTAIMPEXP
        End Get
        Set(ByVal value As String)
            _CSTAIMPEXP = value
        End Set
    End Property

    Private _CSTACANDSO As String
    Public Property CSTACANDSO() As String
        Get
            Return _CSTACANDSO
        End Get
        Set(ByVal value As String)
            _CSTACANDSO = value
        End Set
    End Property

    Private _CSTACANDDT As String
    Public Property CSTACANDDT() As String
        Get
            Return _CSTACANDDT
        End Get
        Set(ByVal value As String)
            _CSTACANDDT = value
        End Set
    End Property

    Private _CSTASUSPEN As String
    Public Property CSTASUSPEN() As String
        Get
            Return _CSTASUSPEN
        End Get
        Set(ByVal value As String)
            _CSTASUSPEN = value
        End Set
    End Property

    Private _CSTASUSTRS As String
    Public Property CSTASUSTRS() As String
        Get
            Return _CSTASUSTRS
        End Get
        Set(ByVal value As String)
            _CSTASUSTRS = value
        End Set
    End Property

    Private _CSTADEPALM As String
    Public Property CSTADEPALM() As String
        Get
            Return _CSTADEPALM
        End Get
        Set(ByVal value As String)
            _CSTADEPALM = value
        End Set
    End Property

    Private _LSTA As String
    Public Property LSTA() As String
        Get
            Return _LSTA
        End Get
        Set(ByVal value As String)
            _LSTA = value
        End Set
    End Property

    Private _CSTAINGBT As String
    Public Property CSTAINGBT() As String
        Get
            Return _CSTAINGBT
        End Get
        Set(ByVal value As String)
            _CSTAINGBT = value
        End Set
    End Property

    Private _CSTAREGZF As String
    Public Property CSTAREGZF() As String
        Get
            Return _CSTAREGZF
        End Get
        Set(ByVal value As String)
            _CSTAREGZF = value
        End Set
    End Property

    Private _CSTATIPZF As String
    Public Property CSTATIPZF() As String
        Get
            Return _CSTATIPZF
        End Get
        Set(ByVal value As String)
            _CSTATIPZF = value
        End Set
    End Property

    ''' <summary>
    ''' With VB's = operator, a string that is Nothing compares equal to "", so an unset CSTASAL
    ''' passes a test for an empty code but fails a test such as CSTASAL = "X".
    ''' </summary>
    Private _CSTASAL As String
    Public Property CSTASAL() As String
        Get
            Return _CSTASAL
        End Get
        Set(ByVal value As String)
            _CSTASAL = value
        End Set
    End Property

    ''' <summary>
    ''' Like every member above, CSTADBK has no default other than Nothing, and nothing requires it
    ''' to be set before the object is used.
    ''' </summary>
    Private _CSTADBK As String
    Public Property CSTADBK() As String
        Get
            Return _CSTADBK
        End Get
        Set(ByVal value As String)
            _CSTADBK = value
        End Set
    End Property
#End Region
End Class
#End Region


#End Region
