''' <summary>
''' Plain record with two auto-implemented string properties and no logic; each reads as Nothing
''' until assigned.
''' </summary>
Public Class DEV
    Property CDEV As String
    Property LDEV As String
End Class

''' <summary>
''' Holds three strings and one optional decimal, with no validation or conversion.
''' </summary>
Public Class DIB
    Property IDDT As String
    Property CDIBJURIS As String
    ''' <summary>
    ''' Nullable, so an unset value stays Nothing and can be told apart from an explicit zero.
    ''' </summary>
    Property QDIBCOEFIC As Nullable(Of Decimal)
    Property CDIBVEN As String
End Class

Public Class DOC
    Property CDOC As String
    Property LDOCDESC As String
    Property CDOCIND As String
    Property CDOCMOM As String
    Property CDOCINT As String
    ''' <summary>
    ''' Date is a value type, so an unassigned date reads as Date.MinValue rather than Nothing, and
    ''' a check for a missing date must compare against that value.
    ''' </summary>
    Property DDOCINI As Date
    Property DDOCFIN As Date
    Property CDOCGAR As String
End Class

''' <summary>
''' Five string properties, all defaulting to Nothing.
''' </summary>
Public Class DVD
    Property IDVD As String
    Property NART As String
    Property CDVDDOC As String
    Property CDVDPRSDOC As String
    Property LDVDREFDOC As String
End Class

Public Class EST
    Property CESTCOD As String
    Property LDESCRI As String
End Class

''' <summary>
''' Flat record in which every field except the two dates is text, so a caller must parse any field
''' it uses as a number.
''' </summary>
Public Class GEA
    Property ISTA As String
    Property NART As String
    Property CARTTYP As String
    Property IESPNCE As String
    Property IESPNALGAT As String
    Property IDDTAPU As String
    Property NARTAPU As String
    Property CARTUSO As String
    Property CARTPAYORI As String
    Property CARTPAYPRC As String
    Property QARTKGRNET As String
    Property CARTUNTDCL As String
    Property QARTUNTDCL As String
    Property MARTFOB As String
    Property MARTASS As String
    Property MARTFLE As String
    Property MARTAJUINC As String
    Property MARTAJUDED As String
    Property MARTCOEFIC As String
    Property CARTPREOFI As String
    Property MARTPREOFI As String
    Property MARTBASIMP As String
    Property MARTUNITAR As String
    Property ISRG As String
    Property MARTINSTMP As String
    Property MARTINSCON As String
    Property CARTCRTTPF As String
    ''' <summary>
    ''' Like the other Date fields, an unset value reads as Date.MinValue, not Nothing.
    ''' </summary>
    Property DGEAEFF As Date
    Property DGEAFIN As Date
    Property ICPL As String
    Property IAPU As String
    Property ISBT As String
    Property CLISTA As String
    Property CARTPAGREGS As String
    Property CARTCALDST As String
    Property CARTCODEAN As String
    Property CGEADESC As String
    Property CGEAQBLQ As String
    Property CGEAROTU As String
End Class
