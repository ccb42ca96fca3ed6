''' <summary>
''' Flat record for one workstation. It holds identifiers, a client number, the version strings of
''' several components, nullable last-modified dates for four of them, and a required last-update
''' timestamp.
''' </summary>
Public Class jsonTerminalsInfo
    Public Property IdentPuesto As String
    Public Property NroClienteSIF As Decimal
    Public Property VersionOS As String
    Public Property VersionWelbeTo As String
    Public Property VersionArancel As String
    Public Property VersionSolvelix As String
    Public Property VersionKSPObj As String
    Public Property VersionSifTrjM As String
    Public Property NombreEquipo As String
    Public Property FechaUltimaModificacionArancel As DateTime?
    Public Property FechaUltimaModificacionSifTrjM As DateTime?
    Public Property FechaUltimaModificacionSolvelix As DateTime?
    Public Property FechaUltimaModificacionKSPObj As DateTime?
    Public Property FechaHoraUltimaActualizacion As DateTime
End Class
