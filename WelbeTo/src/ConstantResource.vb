''' <summary>
''' Fixed values of the SENASA packaging links screen (SIGEmbalaje): the separator of the
''' declarations sent in one request and the states of a link.
''' </summary>
Friend NotInheritable Class ConstantResource

    Friend Const Semicolumn As String = ";"
    Friend Const StatesHelpText As String = "Estados de una vinculación:"

    ''' <summary>The states (Estado) of a link, as the service gives them.</summary>
    Friend NotInheritable Class SenasaState
        Friend Const Pending As String = "PENDIENTE"
        Friend Const Approved As String = "APROBADA"
        Friend Const RecIniciada As String = "REC INICIADA"
    End Class

End Class
