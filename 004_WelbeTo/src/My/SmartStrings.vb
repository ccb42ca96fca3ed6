Namespace My

    ''' <summary>
    ''' SQL and key texts the services read under My.SmartStrings.
    ''' </summary>
    Friend Module SmartStrings

        ''' <summary>
        ''' The customs offices in effect on the date {0} (ISO form), by code.
        ''' </summary>
        Public Const SelectAduanas As String = "SELECT CBUR, LBUR, DBUREFF, DBURFIN FROM BUR WHERE DBUREFF <= '{0}' AND DBURFIN > '{0}' ORDER BY CBUR"

    End Module

End Namespace
