''' <summary>
''' Messages of the services' failures.
''' </summary>
Public Class ValidationString
    Public Const WelbeToServiceNotAvailable As String = "El servicio no está disponible. Intente nuevamente más tarde."
    Public Const WelbeToNoCuitSeleccionado As String = "No está configurada la carpeta de los PDF (variable WelbeToPathImport)."
    Public Const WelbeToNoQRSeleccionado As String = "No está configurada la carpeta de los PDF con QR (variable WelbeToPathQR)."
End Class
