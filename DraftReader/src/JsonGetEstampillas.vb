''' <summary>
''' Response of the PosicionesEstampillas request; PosicionesService throws errorMessage when Result
''' equals "ERR", otherwise caches it shared.
''' </summary>
Public Class JsonGetEstampillas
    Public Class Positions
        Public Property Posicion As String
        Public Property Digito As String
        Public Property Rubro As String
    End Class
    Public Property Result As String
    Public Property errorMessage As String
    Public Property Posiciones As New List(Of Positions)
End Class
