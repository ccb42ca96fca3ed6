''' <summary>
''' Plain record of string fields plus a DZCPINI/DZCPFIN Date pair; the class holds no logic, so no
''' ordering between the dates is enforced here.
''' </summary>
Public Class ZCP

    Public Property CZCP As String
    Public Property IZCPIG As String
    Public Property IZCPDIF As String
    Public Property LZCPDESC As String
    Public Property CZCPIND As String
    Public Property CZCPTYP As String
    Public Property CZCPESP As String
    Public Property DZCPINI As Date
    Public Property DZCPFIN As Date
    Public Property CZCPMASCAR As String

End Class
