''' <summary>
''' Attribute that stores the column name it is given in NombreColumna.
''' </summary>
Public Class ColumnNameAttributes
    Inherits Attribute

    Public Property NombreColumna As String

    Public Sub New(ByVal columnname As String)
        NombreColumna = columnname
    End Sub

End Class
