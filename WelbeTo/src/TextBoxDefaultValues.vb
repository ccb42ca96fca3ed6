''' <summary>
''' What the load-notice boxes hold before the user writes in them.
''' </summary>
Public Class TextBoxDefaultValues
    Public Const Hora As String = "09:00"
End Class
