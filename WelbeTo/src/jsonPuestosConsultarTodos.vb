''' <summary>
''' Holds one record of version strings, an equipment name and dates as auto-implemented properties
''' with no logic of its own. The four modification dates are nullable and stay Nothing when unset,
''' while FechaHoraUltimaActualizacion is a plain DateTime that defaults to DateTime.MinValue.
''' </summary>
Public Class jsonPuestosConsultarTodos
    Public Property IdentPuesto As String
    Public Property NroClienteSIF As Decimal
    Public Property VersionOS As String
    Public Property VersionWelbeTo As String
    Public Property VersionArancel As String
    Public Property VersionSolvelix As String
    Public Property VersionKSPObj As String
    Public Property VersionSifTrjM As String
    Public Property NombreEquipo As String

    Public Property FechaUltimaModificacionArancel As Nullable(Of DateTime)
    Public Property FechaUltimaModificacionSifTrjM As Nullable(Of DateTime)
    Public Property FechaUltimaModificacionSolvelix As Nullable(Of DateTime)
    Public Property FechaUltimaModificacionKSPObj As Nullable(Of DateTime)

    Public Property FechaHoraUltimaActualizacion As DateTime
End Class
