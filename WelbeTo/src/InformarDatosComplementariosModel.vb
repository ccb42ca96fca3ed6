''' <summary>
''' Groups a Provisorio string with a list of DatoComplementario entries, each an Item, Codigo and
''' Valor string.
''' </summary>
Public Class InformarDatosComplementariosModel
    Public Property Provisorio As String
    Public Property ListaDatosComplementarios As List(Of DatoComplementario)
End Class

Public Class DatoComplementario
    Public Property Item As String
    Public Property Codigo As String
    Public Property Valor As String
End Class
