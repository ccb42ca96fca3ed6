''' <summary>
''' Plain data record with no behaviour or validation: every property is an auto-implemented String
''' except the two Date properties DGENEFF and DGENFIN, so any value in the String properties is
''' stored exactly as given, without parsing or checking.
''' </summary>
Public Class GEN
    Public Property ISTA As String
    Public Property CDDTPRD As String
    Public Property CDDTAGR As String
    Public Property NDDTIMMIOE As String
    Public Property LDDTNOMIOE As String
    Public Property LDDTNOMFOD As String
    Public Property IDSO As String
    Public Property DDDTARVTRN As String
    Public Property IDAL As String
    Public Property CDDTPRFTIT As String
    Public Property CDDTCRPZN1 As String
    Public Property CDDTCRPZN2 As String
    Public Property CDDTCRPZN3 As String
    Public Property CDDTMRQNUM As String
    Public Property CDDTTRANSP As String
    Public Property CDDTMDETRN As String
    Public Property NDDTIMMTRN As String
    Public Property CDDTPAYTRN As String
    Public Property DDDTVENEMB As String
    Public Property CDDTBURDST As String
    Public Property CDDTPAIDST As String
    Public Property CDDTDEP As String
    Public Property NDDTNUMCVT As String
    Public Property CDDTMOT As String
    Public Property DDDTDJV As String
    Public Property CDDTINCOTE As String
    Public Property MDDTFOB As String
    Public Property CDDTDEVFOB As String
    Public Property MDDTASS As String
    Public Property CDDTDEVASS As String
    Public Property MDDTFLE As String
    Public Property CDDTDEVFLE As String
    Public Property CDDTFACPAG As String
    ''' <summary>
    ''' Unlike the nullable dates in LIQ, these are plain Date values, so an unset one reads as the
    ''' default Date (Date.MinValue) rather than Nothing, and callers cannot tell "not set" apart
    ''' from that value.
    ''' </summary>
    Public Property DGENEFF As Date
    Public Property DGENFIN As Date
    Public Property QDDTREGSUS As String
    Public Property ICPL As String
    Public Property ITRC As String
    Public Property IBUL As String

End Class
