''' <summary>
''' Plain record mixing strings, a Date and three Integer counts; unset Integers read as zero, and
''' nothing here ties NITEM to NITEMVAL or NITEMINVAL.
''' </summary>
Public Class UserDDTs

    Public Property IDDT As String
    Public Property ISTA As String
    Public Property IEXT As String
    Public Property LDDTNOMIOE As String
    Public Property LDDTNOMFOD As String
    Public Property CDDTSTUSGG As String
    Public Property CDDTSTUBUL As String
    Public Property ITEMS As String
    Public Property DDDTOFICIA As Date
    Public Property NITEMINVAL As Integer
    Public Property NITEMVAL As Integer
    Public Property NITEM As Integer

End Class
