''' <summary>
''' What the main window lets its screens show. The documents tab of UpdateCsv is shown only when
''' MostrarDocumentos is set.
''' </summary>
Public Class FormPrincipalBase

    Public Shared Property MostrarDocumentos As Boolean

End Class
