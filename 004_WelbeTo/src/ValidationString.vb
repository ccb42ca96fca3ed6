''' <summary>
''' Messages of the services' failures.
''' </summary>
Public Class ValidationString
    Public Const WelbeToServiceNotAvailable As String = "El servicio no está disponible. Intente nuevamente más tarde."
End Class
