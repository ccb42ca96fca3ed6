''' <summary>
''' Plain data record with no behaviour that mixes String properties with nullable Integer, Date and
''' Decimal ones, so an unset value stays Nothing and can be told apart from a real 0 or an actual
''' date, which GEN's plain Date properties cannot do.
''' </summary>
Public Class LIQ
    Public Property CLIQEXE As String
    Public Property CLIQBUR As String
    Public Property CLIQTYPDEC As String
    Public Property NLIQSEQ As Integer?
    Public Property CLIQLTECLE As String
    Public Property ILIQ As String
    Public Property ILIQEXT As String
    Public Property CLIQIMPEXP As String
    Public Property CLIQDSP As String
    Public Property CLIQTIPREF As String
    Public Property CLIQDOCREF As String
    Public Property CLIQMOTLIQ As String
    Public Property CLIQNUMEXP As String
    Public Property CLIQIMP As String
    Public Property CLIQAUT As String
    Public Property DLIQEMI As Date?
    Public Property DLIQVTO As Date?
    Public Property DLIQMIM As Date?
    Public Property CLIQETA As String
    Public Property DLIQETA As Date?
    Public Property CLIQTRAPEN As String
    Public Property CLIQMON As String
    Public Property DLIQFAL As Date?
    Public Property MLIQ As Decimal?
    Public Property MLIQGAR As Decimal?
End Class
