''' <summary>
''' Tells the backend about this workstation and the functions used on it, and asks it for the
''' workstations of the same client.
''' </summary>
Public Class InfoService

    Private Const endPoint As String = "https://api.portal.example/WelbeToCoreEncrypt/Puestos/"

    Public Shared Sub RegistrarInformacion()

        Dim model As New jsonTerminalsInfo With {
            .IdentPuesto = GetKitID.GetKITID(),
            .NroClienteSIF = b.Client.NroCliente,
            .NombreEquipo = Environment.MachineName,
            .VersionOS = Environment.OSVersion.ToString(),
            .VersionWelbeTo = My.Application.Info.Version.ToString(),
            .FechaHoraUltimaActualizacion = Date.Now
        }

        WebRequestEncryped.WSpostJson(Of jsonTerminalsInfo, jsonGenericResponse)(endPoint & "Registrar", model, 300000)

    End Sub

    Public Shared Sub RegistrarUso(funcion As Uso_Functions, detalle As String)

        Dim model As New UsoRegistrar With {
            .Funcion = funcion.ToString(),
            .Detalle = detalle,
            .Cliente = b.Client.NroCliente,
            .IdentPuesto = GetKitID.GetKITID()
        }

        WebRequestEncryped.WSpostJson(Of UsoRegistrar, jsonGenericResponse)(endPoint & "RegistrarUso", model, 300000)

    End Sub

    Public Shared Function GetAllTerminals() As List(Of jsonTerminalsInfo)

        Dim model As New PuestosConsultarTodos With {
            .Cliente = b.Client.NroCliente
        }

        Return WebRequestEncryped.WSget(Of PuestosConsultarTodos, List(Of jsonTerminalsInfo))(endPoint & "ConsultarTodos", model, 300000)

    End Function

End Class
