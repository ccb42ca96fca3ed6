''' <summary>
''' Adds a list of Provisorio entries to the result and error message inherited from GenericModel.
''' </summary>
Public Class NumeroProvisorioModel
    Inherits GenericModel

    Public Property ListaProvisorios As List(Of Provisorio)
End Class

Public Class Provisorio
    Public Property Provisorio As String
End Class
