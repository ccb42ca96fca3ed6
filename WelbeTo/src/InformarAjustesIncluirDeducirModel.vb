''' <summary>
''' Carries Provisorio and TipoAjuste strings with a list of Ajustes, each an Item and Valor string
''' pair.
''' </summary>
Public Class InformarAjustesIncluirDeducirModel
    Public Property Provisorio As String
    Public Property TipoAjuste As String
    Public Property ListaAjustes As List(Of Ajustes)

End Class

Public Class Ajustes
    Public Property Item As String
    Public Property Valor As String
End Class
