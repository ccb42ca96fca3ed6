''' <summary>
''' A plain data holder: a class made only of auto-implemented public properties, with no
''' constructor, methods, validation or links between fields. Most properties are String, and the
''' rest are nullable Integer, Decimal or DateTime. A new instance therefore starts with every
''' property set to Nothing, strings included, which is not the same as an empty string or zero.
''' Callers may set any subset in any order, so code reading an instance must handle Nothing on
''' every property.
''' </summary>
Public Class DDT
    Public Property IDDTEXT As String
    Public Property IDDT As String
    Public Property ISTA As String
    Public Property ILIQ As String
    Public Property IDSO As String
    Public Property IDAL As String
    Public Property IRVI As String
    Public Property ITIT As String
    Public Property IDVD As String
    Public Property ICPL As String
    Public Property IBNF As String
    Public Property CDDTEXE As String
    Public Property CDDTBUR As String
    Public Property CDDTTYPDEC As String
    Public Property NDDTSEQ As String
    Public Property CDDTLTECLE As String
    Public Property CDDTPRD As String
    Public Property CDDTAGR As String
    Public Property CDDTSTUDEV As String
    Public Property CDDTSTUSGG As String
    Public Property CDDTSTUBUL As String
    Public Property CDDTETA As String
    Public Property CDDTIMPEXP As String
    Public Property CDDTCIRVIS As String
    Public Property CDDTRAMO As String
    Public Property CDDTPFXTIT As String
    Public Property CDDTCRPZN1 As String
    ''' <summary>
    ''' CDDTCRPZN2 is Integer? while CDDTCRPZN1 and CDDTCRPZN3 beside it are String, so only a whole
    ''' number fits here, and an unset value reads as Nothing rather than 0.
    ''' </summary>
    Public Property CDDTCRPZN2 As Integer?
    Public Property CDDTCRPZN3 As String
    Public Property CDDTISPAFF As String
    Public Property CDDTBURDST As String
    Public Property CDDTPAIDST As String
    Public Property IDDTRECTIF As String
    Public Property NDDTNUMCVT As String
    Public Property CDDTMOT As String
    Public Property LDDTNOMFOD As String
    Public Property NDDTIMMIOE As String
    Public Property LDDTNOMIOE As String
    Public Property CDDTDEVASS As String
    Public Property CDDTDEVFLE As String
    Public Property CDDTDEVFOB As String
    Public Property CDDTMOTREL As String
    ''' <summary>
    ''' Every property from here through MDDTIMPDEV is a nullable number, and QDDTPDSBRT is the only
    ''' Decimal among the Q-named ones, so it is the only one of them that keeps fractional digits.
    ''' </summary>
    Public Property QDDTREGSUS As Integer?
    Public Property QDDTPROVEN As Integer?
    Public Property QDDTPROEMB As Integer?
    Public Property QDDTDPL As Integer?
    Public Property QDDTPDSBRT As Decimal?
    Public Property QDDTBULTOS As Integer?
    ''' <summary>
    ''' Under Visual Basic's lifted operators, adding or multiplying any of these Decimal? values
    ''' yields Nothing when either operand is Nothing. For example, MDDTFOB + MDDTFLE is Nothing if
    ''' MDDTFLE was never set.
    ''' </summary>
    Public Property MDDTASS As Decimal?
    Public Property MDDTFLE As Decimal?
    Public Property MDDTFOB As Decimal?
    Public Property MDDTSEN As Decimal?
    Public Property MDDTBASIMP As Decimal?
    Public Property MDDTIMPDEV As Decimal?
    Public Property CDDTDSTREM As String
    Public Property CDDTTRANSP As String
    Public Property CDDTMDETRN As String
    Public Property CDDTMRQNUM As String
    Public Property CDDTPAYTRN As String
    Public Property NDDTIMMTRN As String
    Public Property CDDTBANINT As String
    Public Property CDDTINCOTE As String
    Public Property CDDTDEP As String
    Public Property CDDTCRUSER As String
    Public Property CDDTFACPAG As String
    Public Property CDDTPRECUM As String
    Public Property CDDTCUMPLI As String
    Public Property CDDTECO As String
    Public Property CDDTPAGORE As String
    Public Property CDDTEPL As String
    ''' <summary>
    ''' DDDTDJV through DDDTVENEMB are all DateTime?, with nothing recording a time zone or Kind.
    ''' Comparing one of them with an unset value gives Nothing, which an If statement treats as
    ''' False.
    ''' </summary>
    Public Property DDDTDJV As DateTime?
    Public Property DDDTOFICIA As DateTime?
    Public Property DDDTPRESEN As DateTime?
    Public Property DDDTBAE As DateTime?
    Public Property DDDTPAGREM As DateTime?
    Public Property DDDTARVTRN As DateTime?
    Public Property DDDTAVIEMB As DateTime?
    Public Property DDDTANULAT As DateTime?
    Public Property DDDTBLOQUE As DateTime?
    Public Property DDDTCANCEL As DateTime?
    Public Property DDDTRECTIF As DateTime?
    Public Property DDDTCUMPLI As DateTime?
    Public Property DDDTSALIDA As DateTime?
    Public Property DDDTEMBARQ As DateTime?
    Public Property DDDTULTDUP As DateTime?
    Public Property DDDTVENEMB As DateTime?
    Public Property CDDTIVA As String
    Public Property CDDTFRAC As String
    Public Property IEXT As String
    Public Property LDDTTXT As String
    Public Property CDDTCIRCAR As String
    Public Property CDDTFALSOB As String
    Public Property CDDTFRAAFE As String
    Public Property CDDTREGLA As String
    Public Property ROTDDT As String
    Public Property CDDTDWB As String
    ''' <summary>
    ''' DDDTDWB is the only DateTime? outside that earlier block, and every property after it is a
    ''' String.
    ''' </summary>
    Public Property DDDTDWB As DateTime?
    Public Property CDDTPAGDWB As String
    Public Property CDDTGEN As String
    Public Property CDDTKITID As String
    Public Property CDDTORG As String
    Public Property CDDTTIN As String
    Public Property CDDTETAAUX As String

End Class
