''' <summary>
''' Repeats every property of jsonRecursosConsultarTodos and adds ObjetoSerializado, a String
''' payload; the two types share no base class, so a change to one does not carry over to the other.
''' </summary>
Public Class jsonRecursosDescarga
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
    Public Property ObjetoSerializado As String
End Class
