''' <summary>
''' Gross income tax (Ingresos Brutos) status of a declaration (IDDT). The jurisdictions go in DIB.
''' </summary>
Public Class CIB

    Public Property IDDT As String
    Public Property CCIBEXENTO As String
    Public Property CCIBINSCON As String
    Public Property CCIBNUMINS As String

End Class
