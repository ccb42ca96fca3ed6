''' <summary>
''' Holds one record with a Guid RecursoID and no behavior; both FechaHoraAlta and FechaHoraBaja are
''' non-nullable, so an unset value reads as Date.MinValue rather than Nothing.
''' </summary>
Public Class jsonRecursosConsultarTodos

    Public Property RecursoID As Guid
    Public Property IdentPuestoOrigen As String
    Public Property IdentPuestoDestino As String
    Public Property TipoDeRecurso As String
    Public Property FechaHoraAlta As Date
    Public Property Estado As String
    Public Property RecursoIDExt As String
    Public Property InfoComplementaria As String
    Public Property CuitImportador As String
    Public Property NombreImportador As String
    Public Property FechaHoraBaja As Date
    Public Property IdentPuestoBaja As String

End Class
