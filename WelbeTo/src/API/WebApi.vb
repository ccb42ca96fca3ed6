' Runs a self-hosted Web API server inside the process. Start resolves the port, builds the
' configuration with one route and an extra JSON media type, then opens the server. The server
' lives in a shared field, so Dispose on any instance closes and releases that one process-wide
' server.
Imports System.Web.Http
Imports System.Web.Http.SelfHost
Imports System.Net.Http

Namespace API
Public Class WebApi
    Implements IDisposable

    Private Shared _server As HttpSelfHostServer

    Private Shared baseAddress As String = My.Resources.url
    Private Shared defaultPort As String = My.Resources.defaultPort

    ''' <summary>
    ''' Inicia el servidor http auto hospedado en el puerto que figure en la variable puerto_webapi
    ''' o en el puerto por defecto.
    ''' </summary>
    Public Shared Sub Start()
        ' Passing Nothing as the default lets a missing setting be detected, so the default port
        ' is saved for later runs.
        Dim port = Util.Config(Util.BaseDatos.PreMaria, My.Resources.puerto_webapi, Nothing)
        If port Is Nothing Then
            Util.ConfigEscribir(Util.BaseDatos.PreMaria, My.Resources.puerto_webapi, defaultPort)
            port = defaultPort
        End If
        ' The baseAddress resource is used as a composite format string, with the port as its
        ' first argument.
        Dim configuration = New HttpSelfHostConfiguration(String.Format(baseAddress, port))

        RegisterRoutes(configuration)
        ConfigureFormatters(configuration)

        _server = New HttpSelfHostServer(configuration)
        ' Wait blocks until the listener opens, so Start throws here if opening fails.
        _server.OpenAsync().Wait()
    End Sub

    Private Shared Sub RegisterRoutes(configuration As HttpSelfHostConfiguration)
        configuration.Routes.MapHttpRoute(My.Resources.default_name, My.Resources.default_template, New With {.id = RouteParameter.Optional})
    End Sub

    Private Shared Sub ConfigureFormatters(configuration As HttpSelfHostConfiguration)
        configuration.Formatters.JsonFormatter.SupportedMediaTypes.Add(New Headers.MediaTypeHeaderValue(My.Resources.json_content_type))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If _server Is Nothing Then Return
        Try
            _server.CloseAsync().Wait()
        Finally
            _server.Dispose()
            _server = Nothing
        End Try
    End Sub

End Class
End Namespace
