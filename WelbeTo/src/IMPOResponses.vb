''' <summary>
''' Small property bags for IMPO operations, each keyed by CUITDespachante; IMPODetener adds an
''' Importadores string and IMPORegistrar adds KitID, Cliente and CUITImportador.
''' </summary>
Public Class IMPOConsultarConOperaciones
    Public Property CUITDespachante As String
End Class
Public Class IMPOConsultarTodos
    Public Property CUITDespachante As String
End Class
Public Class IMPODetener
    Public Property CUITDespachante As String
    Public Property Importadores As String
End Class
Public Class IMPORegistrar
    Public Property CUITDespachante As String
    Public Property KitID As String
    Public Property Cliente As String
    Public Property CUITImportador As String
End Class
