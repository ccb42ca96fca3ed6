Namespace My

    ''' <summary>
    ''' SQL and key texts the services read under My.SmartStrings.
    ''' </summary>
    Friend Module SmartStrings

        ''' <summary>
        ''' The customs offices in effect on the date {0} (ISO form), by code.
        ''' </summary>
        Public Const SelectAduanas As String = "SELECT CBUR, LBUR, DBUREFF, DBURFIN FROM BUR WHERE DBUREFF <= '{0}' AND DBURFIN > '{0}' ORDER BY CBUR"

        ''' <summary>
        ''' The declaration {0} as UserDDTs (the columns of ValidateDDTStrings.Label308).
        ''' </summary>
        Public Const SelectDDTbyID As String = "SELECT IDDT, ISTA, IEXT, LDDTNOMIOE, LDDTNOMFOD, CDDTSTUSGG, CDDTSTUBUL, CDDTSTUDEV AS ITEMS, DDDTOFICIA, " &
            "(SELECT COUNT(*) FROM ART WHERE ART.IDDT = DDT.IDDT) AS NITEM, " &
            "(SELECT COUNT(*) FROM ART WHERE ART.IDDT = DDT.IDDT AND CARTETA = 'I' AND CARTSTUDEV = 'I') AS NITEMINVAL, " &
            "(SELECT COUNT(*) FROM ART WHERE ART.IDDT = DDT.IDDT) - (SELECT COUNT(*) FROM ART WHERE ART.IDDT = DDT.IDDT AND CARTETA = 'I' AND CARTSTUDEV = 'I') AS NITEMVAL " &
            "FROM DDT WHERE IDDT = '{0}'"

    End Module

End Namespace
