Public Class SIMFileReaderTests

    ' 8,4,7,1,3,0,1,2,0,0,0 weighted 31,29,19,17,13,11,9,7,5,3,2 sum 576; 576 Mod 23 = 1, so "B".
    <Theory>
    <InlineData("8471.30.12.000B", True)>
    <InlineData("8471.30.12.000C", False)>
    Public Sub CheckNomenclatureDigit_AcceptsOnlyTheComputedLetter(position As String, expected As Boolean)
        Assert.Equal(expected, SIMFileReader.CheckNomenclatureDigit(position))
    End Sub

End Class
