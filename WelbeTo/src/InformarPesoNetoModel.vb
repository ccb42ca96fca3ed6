''' <summary>
''' Pairs a Provisorio string with PesoNeto entries, each an Item and Peso, both stored as strings.
''' </summary>
Public Class InformarPesoNetoModel
    Public Property Provisorio As String
    Public Property ListaPesosNetos As List(Of PesoNeto)
End Class

Public Class PesoNeto
    Public Property Item As String
    Public Property Peso As String
End Class
