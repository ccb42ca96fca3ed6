Namespace My.Resources

    ''' <summary>
    ''' Captions, queries and messages of the declarations clone screen (CloneDeclaration).
    ''' </summary>
    Public Class Common
        ''' <summary>No caption, limit or pattern of its own: the validators use their defaults.</summary>
        Public Const ValidationErrorMessage As String = ""
        ''' <summary>The offices open on the date {0} (ISO).</summary>
        Public Const SQLBURCloneDeclaration As String = "SELECT CBUR, LBUR, DBUREFF, DBURFIN FROM BUR WHERE DBUREFF <= '{0}' AND DBURFIN > '{0}' ORDER BY CBUR"
        ''' <summary>The declarations of the broker {0} at the office {1}.</summary>
        Public Const SQLDDTCloneDDT As String = "SELECT * FROM DDT WHERE CDDTAGR = '{0}' AND CDDTBUR = '{1}'"
        Public Const MessageConfirmClone As String = "Se crearán las copias de las declaraciones de la lista. ¿Desea continuar?"
        Public Const MessageCloneAlert As String = "Copias creadas:" & vbNewLine
        ''' <summary>One copy: {0} the source and copy number, {1} the new declaration, {2} the line end.</summary>
        Public Const MensajeClonar As String = "{0}: {1}{2}"
        Public Const MensajeClonarFin As String = vbNewLine
        ''' <summary>Where the new declaration's number is read: the header's IDDT.</summary>
        Public Const Table As String = "DDT"
        Public Const ColumnName As String = "IDDT"
    End Class

End Namespace
