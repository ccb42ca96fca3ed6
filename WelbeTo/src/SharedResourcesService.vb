''' <summary>
''' Manages resources shared between workstations on the remote service: listing those for this kit
''' ID, and registering, updating, downloading and deleting them by RecursoIDExt. Each method fills
''' a request model and sends it to that model's RemoteAddress with a 300000 ms timeout, then
''' returns the server's reply.
''' </summary>
Public Class SharedResourcesService

    Private Const endPoint As String = "https://api.portal.example/WelbeToCoreEncrypt/Resources/"

    Public Function ConsultarRecursos() As List(Of jsonRecursosConsultarTodos)

        ' The kit ID is sent as IdentPuestoDestino, together with the client number.
        Dim model As New RecursosConsultarTodos With {
            .Cliente = b.Client.NroCliente,
            .IdentPuestoDestino = GetKitID.GetKITID()
        }

        Return WSget(Of RecursosConsultarTodos, List(Of jsonRecursosConsultarTodos))(RecursosConsultarTodos.RemoteAddress, model, 300000)

    End Function

    Public Function UpdateInfoInResource(RecursoIDExt As String, InfoComplementaria As String) As jsonGenericResponse

        Dim model As New RecursosActualizarInformacionProvisorio With {
            .RecursoIDExt = RecursoIDExt,
            .InfoComplementaria = InfoComplementaria
        }

        Return WSpostJson(Of RecursosActualizarInformacionProvisorio, jsonGenericResponse)(RecursosActualizarInformacionProvisorio.RemoteAddress, model, 300000)

    End Function

    Public Function BorrarRecursos(RecursoIDExts As String) As jsonGenericResponse

        ' The deleting station is recorded through IdentPuestoBaja, and RecursoIDExts goes as one
        ' string.
        Dim model As New RecursosBorrar With {
            .IdentPuestoBaja = GetKitID.GetKITID(),
            .RecursoIDExt = RecursoIDExts
        }

        Return WSpostJson(Of RecursosBorrar, jsonGenericResponse)(RecursosBorrar.RemoteAddress, model, 300000)

    End Function

    Public Function DescargarRecurso(RecursoIDExt As String) As jsonRecursosDescarga

        Dim model As New RecursosDescargarProvisorio With {
            .RecursoIDExt = RecursoIDExt
        }

        Return WSget(Of RecursosDescargarProvisorio, jsonRecursosDescarga)(RecursosDescargarProvisorio.RemoteAddress, model, 300000)

    End Function

    Public Function RegisterProvisorioResource(RecursoIDExt As String, IdentPuestoOrigen As String, ObjetoSerializado As String, Optional InfoComplementaria As String = Nothing, Optional IdentPuestoDestino As String = Nothing, Optional CuitImportador As String = Nothing) As jsonGenericResponse

        ' Dots are stripped, so "20.123.456" becomes "20123456", and RecursoIDExt must not be
        ' Nothing because Replace would throw. The optional fields are sent as Nothing when
        ' omitted. IdentPuestoOrigen comes from the caller, not from GetKitID.
        Dim model = New RecursosRegistrarProvisorio With {
            .RecursoIDExt = RecursoIDExt.Replace(".", String.Empty),
            .IdentPuestoOrigen = IdentPuestoOrigen,
            .ObjetoSerializado = ObjetoSerializado,
            .InfoComplementaria = InfoComplementaria,
            .IdentPuestoDestino = IdentPuestoDestino,
            .CuitImportador = CuitImportador
        }

        Return WSpostJson(Of RecursosRegistrarProvisorio, jsonGenericResponse)(RecursosRegistrarProvisorio.RemoteAddress, model, 300000)

    End Function

End Class
