''' <summary>
''' Carries a Provisorio string and a list of Cancelacion rows, each describing one item to cancel
''' with all of its values held as strings.
''' </summary>
Public Class InformarCancelacionesModel
    Public Property Provisorio As String
    Public Property ListaCancelaciones As List(Of Cancelacion)
End Class

Public Class Cancelacion
    ''' <summary>
    ''' The empty parentheses after each name are optional in Visual Basic, so these are ordinary
    ''' auto-implemented properties.
    ''' </summary>
    Public Property ItemDeclaracion() As String
    Public Property Declaracion() As String
    Public Property Item() As String
    Public Property SubItem() As String
    Public Property PosicionArancelaria() As String
    Public Property Cantidad() As String
    Public Property CertProcProd() As String
    Public Property NroOrden() As String
    Public Property FacturaPonderacion() As String

End Class
