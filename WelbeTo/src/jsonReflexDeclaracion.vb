''' <summary>
''' Every property is a String except AutoCancelable, so the dates and CantidadUtilizada are kept as
''' text and any parsing into numbers or dates has to happen wherever this object is read.
''' </summary>
Public Class jsonReflexDeclaracion
    Public Property Result As String
    Public Property Message As String
    Public Property Iddt As String
    Public Property Aduana As String
    Public Property CuitDespOri As String
    Public Property CuitDespDst As String
    Public Property FechaGeneracion As String
    Public Property FechaOficializacion As String
    Public Property CuitImpoExpo As String
    Public Property CantidadUtilizada As String
    Public Property Transferida As String
    Public Property Observaciones As String
    Public Property AutoCancelable As Boolean
End Class
