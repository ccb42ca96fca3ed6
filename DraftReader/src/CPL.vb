''' <summary>
''' Complementary information of a declaration or an item. ICPL holds the IDDT of the declaration,
''' NART the item ("0000" for the header); CCPL is a ZCP code and MCPL its value, kept as text.
''' </summary>
Public Class CPL

    Public Property ICPL As String
    Public Property NART As String
    Public Property ICPLDIF As String
    Public Property CCPL As String
    Public Property MCPL As String

End Class
