''' <summary>
''' Texts and queries of the result screens.
''' </summary>
Public Class lng
    Public Const ShowErrors_Formato_Error As String = "Errores de {0}"
    Public Const ShowErrors_Formato_Error_TargetFWD As String = "Errores de {0} (declaración recibida)"
    Public Const ShowErrors_ItemsInv As String = ", "
    Public Const sqlARTByFWD As String = "SELECT * FROM ART WHERE IDDT = '{0}'"
End Class
