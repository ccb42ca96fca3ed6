''' <summary>
''' The plain values and labels the changes pasted from a spreadsheet (UpdateFromWorksheet) share.
''' </summary>
Friend NotInheritable Class A_C

    Public Const Punto As String = "."
    Public Const Coma As String = ","
    Public Const TraeNada As String = ""
    Public Const ZeroString As String = "0"
    Public Const Zeros As String = "0"
    ''' <summary>The unit of measure counted in kilograms (CARTUNTDCL, CARTUNTEST).</summary>
    Public Const REG As String = "01"
    ''' <summary>The headings (Rubro) of the stamps service whose items pay stamps.</summary>
    Public Const RP_Estamp_01 As String = "01"
    Public Const RP_Estamp_02 As String = "02"

    ''' <summary>The label of a kind of line: the kind of self-assessment in use, or the unit
    ''' of measure whose quantity the rotation limits.</summary>
    Public Shared Function Label(type As TypeLabel) As String
        Select Case type
            Case TypeLabel.UPDATE_BLANKET
                Return "Autoliquidación"
            Case Else
                Return type.ToString().Substring(type.ToString().Length - 4)
        End Select
    End Function

End Class

''' <summary>The labels A_C.Label gives.</summary>
Friend Enum TypeLabel
    UPDATE_BLANKET
    ROTACION_UMED_0201
    ROTACION_UMED_0301
    ROTACION_UMED_0401
    ROTACION_UMED_0801
    ROTACION_UMED_0901
    ROTACION_UMED_1001
End Enum

''' <summary>The kinds of line a checksum is taken of; the first value seeds it.</summary>
Friend Enum ROTacion_Blanket
    AutoLiquidation
End Enum
