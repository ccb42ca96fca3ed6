''' <summary>
''' Result defaults to Limon.Result.SUCCESS and the three Boolean flags default to False, so a new
''' instance reads as successful unless changed. applications stays Nothing until it is assigned,
''' and each ComexApplication carries one Code string.
''' </summary>
Public Class jsonActivacionResponse
    Public Property Result As String = Limon.Result.SUCCESS
    Public Property IsPremium As Boolean = False
    Public Property PreMaria As Boolean = False
    Public Property Reflex As Boolean = False
    Public Property TokenA As String
    Public Property TokenB As String
    Public Property TokenC As String
    Public Property TokenAA As String
    Public Property TokenAB As String
    Public Property TokenAC As String
    Public Property errorMessage As String
    Public Property ServerDate As Date
    Public Property NroCliente As Integer
    Public Property applications As List(Of ComexApplication)
End Class

Public Class ComexApplication
    Public Property Code As String
End Class
