''' <summary>
''' Each public property is meant to line up with a query column of the same name, so MapToList can
''' fill it by reflection.
''' </summary>
Public Class ART

        ''' <summary>
        ''' Visual Basic names are case-insensitive, so _Nart in the accessors below is this field.
        ''' The same holds for every other backing field.
        ''' </summary>
        Private _NART As String
        ''' <summary>
        ''' Every field starts as Nothing and no code in this class assigns a default, so a new ART
        ''' reports Nothing for every property until MapToList or a caller sets it.
        ''' </summary>
        Private _NARTEXT As String
        Private _CARTTYP As String
        Private _NARTPRDFIN As String
        Private _NARTAPU As String
        ''' <summary>
        ''' A query needs only the columns it wants loaded: properties with no matching column in
        ''' the row are skipped, so a narrow SELECT gives a partly filled ART and raises no error.
        ''' </summary>
        Private _IESPNCE As String
        Private _IESPNALGAT As String
        Private _LISTA As String
        Private _IDDT As String
        Private _IDDTAPU As String
        Private _IARTESPAPU As String
        Private _CARTCRTTPF As String
        Private _LARTTXT As String
        Private _IDVD As String
        Private _ICPL As String
        Private _IBNF As String
        Private _ISRG As String
        ''' <summary>
        ''' This is the only date member. It stays Nothing when the column is null, because
        ''' MapToList skips DBNull values.
        ''' </summary>
        Private _DARTIMPONI As Nullable(Of Date)
        ''' <summary>
        ''' A null string column leaves its property Nothing here, while the List(Of String) path of
        ''' MapToList turns a null into an empty string, so code that handles both results has to
        ''' test for Nothing as well as "".
        ''' </summary>
        Private _CARTCIRVIS As String
        Private _CARTETA As String
        Private _CARTSTUDEV As String
        Private _CARTSBITEM As String
        Private _CARTUSO As String
        ''' <summary>
        ''' The quantity and amount fields are nullable, so a missing or null column leaves Nothing
        ''' rather than zero.
        ''' </summary>
        Private _QARTKGRNET As Nullable(Of Decimal)
        ''' <summary>
        ''' Field order plays no part in loading, because MapToList looks each property up in the
        ''' row by name, so moving or regrouping these declarations changes nothing at run time.
        ''' </summary>
        Private _CARTPAYORI As String
        Private _CARTPAYPRC As String
        Private _CARTUNTDCL As String
        Private _QARTUNTDCL As Nullable(Of Decimal)
        Private _CARTUNTEST As String
        Private _QARTUNTEST As Nullable(Of Decimal)
        Private _CARTUNDE As String
        Private _QARTDE As Nullable(Of Decimal)
        Private _MARTVALDE As Nullable(Of Decimal)
        Private _QARTUNTAPU As Nullable(Of Decimal)
        Private _QARTUNTDSP As Nullable(Of Decimal)
        Private _MARTMONDSP As Nullable(Of Decimal)
        ''' <summary>
        ''' A Decimal? keeps whatever scale the reader returned; the digits shown later come from
        ''' the Digits argument of the formatting helpers, not from this class.
        ''' </summary>
        Private _MARTFOB As Nullable(Of Decimal)
        Private _MARTFOBDOL As Nullable(Of Decimal)
        Private _MARTCANDOL As Nullable(Of Decimal)
        Private _MARTASS As Nullable(Of Decimal)
        Private _MARTFLE As Nullable(Of Decimal)
        Private _MARTAJUDED As Nullable(Of Decimal)
        Private _MARTAJUINC As Nullable(Of Decimal)
        Private _MARTBASIMP As Nullable(Of Decimal)
        Private _MARTBASDIV As Nullable(Of Decimal)
        Private _MARTUNITAR As Nullable(Of Decimal)
        Private _MARTPREOFI As Nullable(Of Decimal)
        Private _CARTUNTOFI As String
        Private _MARTCOEFIC As Nullable(Of Decimal)
        Private _CARTPRO As String
        Private _MARTINSTMP As Nullable(Of Decimal)
        Private _MARTINSCON As Nullable(Of Decimal)
        Private _IEXT As String
        Private _CARTLMAN As String
        Private _CARTNORMA As String
        Private _CARTVERIF As String
        Private _CARTREGLA As String
        Private _CARTPAGREG As String
        Private _CARTCALDST As String
        Private _QARTVALST As Nullable(Of Decimal)
        Private _CARTCODEAN As String
        Private _NARTCUPO As String
        Private _CARTCUPO As String
        Private _CARTOCUPO As String
        Private _NARTOCUPO As String
        Private _CARTCATAL As String
        ''' <summary>
        ''' Each private field is reached only through its property, because GetProperties in
        ''' MapToList and Json.NET's default settings work on public members, so a field with no
        ''' matching property would be neither loaded nor cloned.
        ''' </summary>
        Private _CARTCRC As String
#Region "Propiedades"

    ''' <summary>
    ''' Renaming a property breaks its mapping silently: HasColumn returns False, and the value
    ''' stays Nothing with no error.
    ''' </summary>
    Public Property NART() As String
        Get
            ' The getter returns the stored value with no trimming, defaulting or conversion, so
            ' any cleanup of the text, such as FiltraCharsSuf, is left to the caller.
            Return _Nart
        End Get
        Set(ByVal Value As String)
            ' MapToList builds a fresh ART for every row and skips null columns, so this setter
            ' never gets Nothing from the mapper, and no value carries over from an earlier row.
            _Nart = Value
        End Set
    End Property

    ''' <summary>
    ''' String properties accept only string column values, because SetValue applies no conversion;
    ''' a numeric column under one of these names throws.
    ''' </summary>
    Public Property NARTEXT() As String
        Get
            ' FiltraCharsSuf on a string property that is still Nothing throws
            ' NullReferenceException, because its Replace calls String.Replace on the value, so
            ' check for Nothing before filtering.
            Return _Nartext
        End Get
        Set(ByVal Value As String)
            _Nartext = Value
        End Set
    End Property

    Public Property CARTTYP() As String
        Get
            Return _Carttyp
        End Get
        Set(ByVal Value As String)
            ' StringToDate on a string property returns 1 January 1900 when the value is Nothing
            ' or blank, so afterwards an unloaded value cannot be told apart from a stored date of
            ' 1 January 1900.
            _Carttyp = Value
        End Set
    End Property

    Public Property NARTPRDFIN() As String
        Get
            Return _Nartprdfin
        End Get
        Set(ByVal Value As String)
            ' The String overload of DateToString returns Nothing for a blank value; other text is
            ' parsed with CDate under the current culture and then formatted with the invariant
            ' culture.
            _Nartprdfin = Value
        End Set
    End Property

    Public Property NARTAPU() As String
        Get
            Return _Nartapu
        End Get
        Set(ByVal Value As String)
            _Nartapu = Value
        End Set
    End Property

    Public Property IESPNCE() As String
        Get
            Return _Iespnce
        End Get
        Set(ByVal Value As String)
            _Iespnce = Value
        End Set
    End Property

    Public Property IESPNALGAT() As String
        Get
            Return _Iespnalgat
        End Get
        Set(ByVal Value As String)
            _Iespnalgat = Value
        End Set
    End Property

    Public Property LISTA() As String
        Get
            Return _Lista
        End Get
        Set(ByVal Value As String)
            _Lista = Value
        End Set
    End Property

    Public Property IDDT() As String
        Get
            Return _Iddt
        End Get
        Set(ByVal Value As String)
            _Iddt = Value
        End Set
    End Property

    Public Property IDDTAPU() As String
        Get
            Return _Iddtapu
        End Get
        Set(ByVal Value As String)
            _Iddtapu = Value
        End Set
    End Property

    Public Property IARTESPAPU() As String
        Get
            Return _Iartespapu
        End Get
        Set(ByVal Value As String)
            _Iartespapu = Value
        End Set
    End Property

    Public Property CARTCRTTPF() As String
        Get
            Return _Cartcrttpf
        End Get
        Set(ByVal Value As String)
            _Cartcrttpf = Value
        End Set
    End Property

    Public Property LARTTXT() As String
        Get
            Return _Larttxt
        End Get
        Set(ByVal Value As String)
            _Larttxt = Value
        End Set
    End Property

    Public Property IDVD() As String
        Get
            Return _Idvd
        End Get
        Set(ByVal Value As String)
            _Idvd = Value
        End Set
    End Property

    Public Property ICPL() As String
        Get
            Return _Icpl
        End Get
        Set(ByVal Value As String)
            _Icpl = Value
        End Set
    End Property

    Public Property IBNF() As String
        Get
            Return _Ibnf
        End Get
        Set(ByVal Value As String)
            _Ibnf = Value
        End Set
    End Property

    Public Property ISRG() As String
        Get
            Return _Isrg
        End Get
        Set(ByVal Value As String)
            _Isrg = Value
        End Set
    End Property

    ''' <summary>
    ''' DateToString on this Date? returns Nothing when no date was loaded.
    ''' </summary>
    Public Property DARTIMPONI() As Nullable(Of Date)
        Get
            ' Reflection's SetValue accepts a boxed Date for a Nullable(Of Date) property, so a
            ' date column loads directly, while a column that comes back as text throws instead of
            ' being parsed.
            Return _Dartimponi
        End Get
        Set(ByVal Value As Nullable(Of Date))
            ' ToIso and the Date overload of DateToString take a plain Date, so read
            ' DARTIMPONI.Value only after HasValue is True; on Nothing, Value throws
            ' InvalidOperationException.
            _Dartimponi = Value
        End Set
    End Property

    Public Property CARTCIRVIS() As String
        Get
            Return _Cartcirvis
        End Get
        Set(ByVal Value As String)
            _Cartcirvis = Value
        End Set
    End Property

    Public Property CARTETA() As String
        Get
            Return _Carteta
        End Get
        Set(ByVal Value As String)
            _Carteta = Value
        End Set
    End Property

    Public Property CARTSTUDEV() As String
        Get
            Return _Cartstudev
        End Get
        Set(ByVal Value As String)
            _Cartstudev = Value
        End Set
    End Property

    Public Property CARTSBITEM() As String
        Get
            Return _Cartsbitem
        End Get
        Set(ByVal Value As String)
            _Cartsbitem = Value
        End Set
    End Property

    Public Property CARTUSO() As String
        Get
            Return _Cartuso
        End Get
        Set(ByVal Value As String)
            _Cartuso = Value
        End Set
    End Property

    ''' <summary>
    ''' Decimal properties need a Decimal column value; an Int32 or Double value makes SetValue
    ''' throw ArgumentException.
    ''' </summary>
    Public Property QARTKGRNET() As Nullable(Of Decimal)
        Get
            ' FormaToNumDatabase reads Value, so check HasValue before passing this property. With
            ' 1.5 and Digits = 3 under a dot-decimal culture, StringToNum gives "1.500", that text
            ' becomes the Decimal 1.500, and the result is the string "1.500".
            Return _Qartkgrnet
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            _Qartkgrnet = Value
        End Set
    End Property

    Public Property CARTPAYORI() As String
        Get
            Return _Cartpayori
        End Get
        Set(ByVal Value As String)
            _Cartpayori = Value
        End Set
    End Property

    Public Property CARTPAYPRC() As String
        Get
            Return _Cartpayprc
        End Get
        Set(ByVal Value As String)
            _Cartpayprc = Value
        End Set
    End Property

    Public Property CARTUNTDCL() As String
        Get
            Return _Cartuntdcl
        End Get
        Set(ByVal Value As String)
            _Cartuntdcl = Value
        End Set
    End Property

    Public Property QARTUNTDCL() As Nullable(Of Decimal)
        Get
            Return _Qartuntdcl
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            _Qartuntdcl = Value
        End Set
    End Property

    Public Property CARTUNTEST() As String
        Get
            Return _Cartuntest
        End Get
        Set(ByVal Value As String)
            _Cartuntest = Value
        End Set
    End Property

    Public Property QARTUNTEST() As Nullable(Of Decimal)
        Get
            Return _Qartuntest
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            _Qartuntest = Value
        End Set
    End Property

    Public Property CARTUNDE() As String
        Get
            Return _Cartunde
        End Get
        Set(ByVal Value As String)
            _Cartunde = Value
        End Set
    End Property

    Public Property QARTDE() As Nullable(Of Decimal)
        Get
            Return _Qartde
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            _Qartde = Value
        End Set
    End Property

    Public Property MARTVALDE() As Nullable(Of Decimal)
        Get
            Return _Martvalde
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            _Martvalde = Value
        End Set
    End Property

    Public Property QARTUNTAPU() As Nullable(Of Decimal)
        Get
            Return _Qartuntapu
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            _Qartuntapu = Value
        End Set
    End Property

    Public Property QARTUNTDSP() As Nullable(Of Decimal)
        Get
            Return _Qartuntdsp
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            _Qartuntdsp = Value
        End Set
    End Property

    Public Property MARTMONDSP() As Nullable(Of Decimal)
        Get
            Return _Martmondsp
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            _Martmondsp = Value
        End Set
    End Property

    ''' <summary>
    ''' FormaToNum on these Decimal? values prints zero at the chosen scale when they are Nothing,
    ''' so an empty value and a real zero look the same after formatting.
    ''' </summary>
    Public Property MARTFOB() As Nullable(Of Decimal)
        Get
            ' With 12.346 and Digits = 2, the "0.00" pattern gives "12.35", and converting that
            ' text back returns the Decimal 12.35; FormaToNum returns a new value and leaves the
            ' stored property unchanged.
            Return _Martfob
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            _Martfob = Value
        End Set
    End Property

    Public Property MARTFOBDOL() As Nullable(Of Decimal)
        Get
            Return _Martfobdol
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            _Martfobdol = Value
        End Set
    End Property

    ''' <summary>
    ''' A Decimal? argument selects the nullable overload of FormaToNum, which is the one that
    ''' tolerates Nothing; the plain Decimal overload applies only after the value has been
    ''' unwrapped.
    ''' </summary>
    Public Property MARTCANDOL() As Nullable(Of Decimal)
        Get
            Return _Martcandol
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            _Martcandol = Value
        End Set
    End Property

    Public Property MARTASS() As Nullable(Of Decimal)
        Get
            Return _Martass
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            _Martass = Value
        End Set
    End Property

    Public Property MARTFLE() As Nullable(Of Decimal)
        Get
            Return _Martfle
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            _Martfle = Value
        End Set
    End Property

    Public Property MARTAJUDED() As Nullable(Of Decimal)
        Get
            Return _Martajuded
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            _Martajuded = Value
        End Set
    End Property

    Public Property MARTAJUINC() As Nullable(Of Decimal)
        Get
            Return _Martajuinc
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            _Martajuinc = Value
        End Set
    End Property

    Public Property MARTBASIMP() As Nullable(Of Decimal)
        Get
            Return _Martbasimp
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            _Martbasimp = Value
        End Set
    End Property

    Public Property MARTBASDIV() As Nullable(Of Decimal)
        Get
            Return _Martbasdiv
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            _Martbasdiv = Value
        End Set
    End Property

    ''' <summary>
    ''' Visual Basic lifts arithmetic on Decimal?, so an expression that combines this property with
    ''' another, such as MARTCOEFIC, gives Nothing when either is Nothing rather than treating the
    ''' missing one as zero.
    ''' </summary>
    Public Property MARTUNITAR() As Nullable(Of Decimal)
        Get
            Return _Martunitar
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            _Martunitar = Value
        End Set
    End Property

    Public Property MARTPREOFI() As Nullable(Of Decimal)
        Get
            Return _Martpreofi
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            _Martpreofi = Value
        End Set
    End Property

    Public Property CARTUNTOFI() As String
        Get
            Return _Cartuntofi
        End Get
        Set(ByVal Value As String)
            _Cartuntofi = Value
        End Set
    End Property

    Public Property MARTCOEFIC() As Nullable(Of Decimal)
        Get
            Return _Martcoefic
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            _Martcoefic = Value
        End Set
    End Property

    Public Property CARTPRO() As String
        Get
            Return _Cartpro
        End Get
        Set(ByVal Value As String)
            _Cartpro = Value
        End Set
    End Property

    Public Property MARTINSTMP() As Nullable(Of Decimal)
        Get
            Return _Martinstmp
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            _Martinstmp = Value
        End Set
    End Property

    Public Property MARTINSCON() As Nullable(Of Decimal)
        Get
            Return _Martinscon
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            _Martinscon = Value
        End Set
    End Property

    Public Property IEXT() As String
        Get
            Return _Iext
        End Get
        Set(ByVal Value As String)
            _Iext = Value
        End Set
    End Property

    Public Property CARTLMAN() As String
        Get
            Return _Cartlman
        End Get
        Set(ByVal Value As String)
            _Cartlman = Value
        End Set
    End Property

    Public Property CARTNORMA() As String
        Get
            Return _Cartnorma
        End Get
        Set(ByVal Value As String)
            _Cartnorma = Value
        End Set
    End Property

    Public Property CARTVERIF() As String
        Get
            Return _Cartverif
        End Get
        Set(ByVal Value As String)
            _Cartverif = Value
        End Set
    End Property

    Public Property CARTREGLA() As String
        Get
            Return _Cartregla
        End Get
        Set(ByVal Value As String)
            _Cartregla = Value
        End Set
    End Property

    Public Property CARTPAGREG() As String
        Get
            Return _Cartpagreg
        End Get
        Set(ByVal Value As String)
            _Cartpagreg = Value
        End Set
    End Property

    Public Property CARTCALDST() As String
        Get
            Return _Cartcaldst
        End Get
        Set(ByVal Value As String)
            _Cartcaldst = Value
        End Set
    End Property

    ''' <summary>
    ''' This value has the same type and null handling as the other nullable decimals above.
    ''' </summary>
    Public Property QARTVALST() As Nullable(Of Decimal)
        Get
            ' ConvertNulleableDecimal returns a Decimal? that can be assigned here directly:
            ' Nothing or "abc" gives Nothing, and "2.5" gives 2.5 under a dot-decimal culture.
            Return _Qartvalst
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            _Qartvalst = Value
        End Set
    End Property

    Public Property CARTCODEAN() As String
        Get
            Return _Cartcodean
        End Get
        Set(ByVal Value As String)
            _Cartcodean = Value
        End Set
    End Property

    Public Property NARTCUPO() As String
        Get
            Return _Nartcupo
        End Get
        Set(ByVal Value As String)
            _Nartcupo = Value
        End Set
    End Property

    Public Property CARTCUPO() As String
        Get
            Return _Cartcupo
        End Get
        Set(ByVal Value As String)
            _Cartcupo = Value
        End Set
    End Property

    Public Property CARTOCUPO() As String
        Get
            Return _Cartocupo
        End Get
        Set(ByVal Value As String)
            _Cartocupo = Value
        End Set
    End Property

    ''' <summary>
    ''' ART overrides neither Equals nor GetHashCode, so two instances compare by reference, and two
    ''' objects loaded from identical rows, or a DeepClone copy and its source, are not equal.
    ''' </summary>
    Public Property NARTOCUPO() As String
        Get
            Return _Nartocupo
        End Get
        Set(ByVal Value As String)
            _Nartocupo = Value
        End Set
    End Property

    Public Property CARTCATAL() As String
        Get
            Return _Cartcatal
        End Get
        Set(ByVal Value As String)
            _Cartcatal = Value
        End Set
    End Property

    ''' <summary>
    ''' Every property has a public getter and setter, so DeepClone carries all of them across the
    ''' JSON round trip.
    ''' </summary>
    Public Property CARTCRC() As String
        Get
            ' A DeepClone copy is built from JSON text and filled through these setters, so
            ' changing a property on the copy leaves the source unchanged.
            Return _Cartcrc
        End Get
        Set(ByVal Value As String)
            ' Default Json.NET settings write a Nothing value as null and read null back as
            ' Nothing, so unloaded properties stay Nothing in the clone rather than turning into
            ' empty text or zero.
            _Cartcrc = Value
        End Set
    End Property

    ''' <summary>
    ''' The empty public constructor is what Activator.CreateInstance in MapToList and Json.NET in
    ''' DeepClone use to build new instances. Removing it, or adding only constructors with
    ''' parameters, breaks both.
    ''' </summary>
    Public Sub New()

    End Sub

#End Region

End Class
