''' <summary>
''' Wraps the Reflex operations: transferring a declaration, checking a transformation or transfer,
''' reading a declaration, generating a file and downloading it. The JSON calls build a request
''' model and send it to the model's RemoteAddress with a 300000 ms timeout. DownloadFile is the
''' exception: it posts form fields through DraftReader.WebRequest. The calls share no state.
''' </summary>
Public Class ReflexService

    Private Const endPoint As String = "https://api.portal.example/WelbeToCoreEncrypt/Reflex/"
    Private Const downloadFileAddress As String = "http://api.portal.example/Reflex/Site/Operaciones/Descarga.asp"

    ''' <summary>
    ''' Sends only the declaration and client number. The overload below also fills CUITDespachante
    ''' and CUITDestino.
    ''' </summary>
    Public Sub Transferir(declaration As String, client As Integer)

        Dim model As New ReflexTransferirDeclaracion With {
            .Declaracion = declaration,
            .Cliente = client
        }

        ' The response is discarded, so only an exception from WSpostJson reaches the caller.
        WSpostJson(Of ReflexTransferirDeclaracion, jsonGenericResponse)(ReflexTransferirDeclaracion.RemoteAddress, model, 300000)

    End Sub

    Public Sub Transferir(declaration As String, client As Integer, cuitDespachante As String, cuitDestino As String)

        Dim model As New ReflexTransferirDeclaracion With {
            .Declaracion = declaration,
            .Cliente = client,
            .CUITDespachante = cuitDespachante,
            .CUITDestino = cuitDestino
        }

        WSpostJson(Of ReflexTransferirDeclaracion, jsonGenericResponse)(ReflexTransferirDeclaracion.RemoteAddress, model, 300000)

    End Sub

    Public Sub VerificaTransformacion(destinacionOr As String, destinacionFin As String)

        Dim model As New ReflexConsultaPermiteTransformacion With {
            .DestinationOrigen = destinacionOr,
            .DestinationDestino = destinacionFin
        }

        ' The jsonGenericResponse is not returned, so this check reaches the caller only through
        ' an exception from WSget. A normal return carries no answer.
        WSget(Of ReflexConsultaPermiteTransformacion, jsonGenericResponse)(ReflexConsultaPermiteTransformacion.RemoteAddress, model, 300000)

    End Sub

    Public Sub ConsultaTransferencia(iddtext As String, cuitDestino As String)

        Dim model As New ReflexConsultarTransferencia With {
            .Iddtext = iddtext,
            .CUITDestino = cuitDestino
        }

        ' As in VerificaTransformacion, the response is dropped and only an exception reaches the
        ' caller.
        WSget(Of ReflexConsultarTransferencia, jsonGenericResponse)(ReflexConsultarTransferencia.RemoteAddress, model, 300000)

    End Sub

    Public Function ConsultarDeclaraciones(declaration As String) As jsonReflexDeclaracion

        Dim model As New ReflexConsultarDeclaracion With {.Iddtext = declaration}

        Return WSget(Of ReflexConsultarDeclaracion, jsonReflexDeclaracion)(ReflexConsultarDeclaracion.RemoteAddress, model, 300000)

    End Function

    ''' <summary>
    ''' Here client is a String, while Transferir takes it as an Integer. Each argument fills one
    ''' field of ReflexGenerarArchivo, and the server's jsonReflexGenerar is returned.
    ''' </summary>
    Public Function GenerateFile(cuit As String, aduanaOr As String, declaration As String, client As String, aduanaDest As String, destination As String, autoCancelable As Boolean) As jsonReflexGenerar

        Dim model As New ReflexGenerarArchivo With {
            .CUITUsuario = cuit,
            .AduanaOrigen = aduanaOr,
            .DeclaracionOriginal = declaration,
            .Cliente = client,
            .AduanaDestino = aduanaDest,
            .DestinacionDestino = destination,
            .AutoCancelable = autoCancelable
        }

        Return WSpostJson(Of ReflexGenerarArchivo, jsonReflexGenerar)(ReflexGenerarArchivo.RemoteAddress, model, 300000)

    End Function

    ''' <summary>
    ''' Uses DraftReader.WebRequest with form fields keyed by ReflexDescargarArchivo, rather than
    ''' the JSON helpers. The file is written to nameFile in the folder pathDestiny.
    ''' </summary>
    Public Function DownloadFile(pathFile As String, nameFile As String, pathDestiny As String) As Boolean

        Dim model As Dictionary(Of String, String) = New Dictionary(Of String, String)() From {
            {ReflexDescargarArchivo.key1, pathFile},
            {ReflexDescargarArchivo.key2, nameFile}
        }

        ' IO.Path.Combine joins folder and name, so pathDestiny "C:\out" and nameFile "a.txt" give
        ' "C:\out\a.txt". The helper's Boolean is returned unchanged.
        Return DraftReader.WebRequest.WSpostDownloadFile(ReflexDescargarArchivo.RemoteAddress, model, IO.Path.Combine(pathDestiny, nameFile), False)

    End Function

End Class
