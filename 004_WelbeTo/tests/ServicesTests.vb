Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports WelbeTo

''' <summary>
''' Starts the backend stand-in (stubs/Backend) on a free port of 127.0.0.1, keeping one unread
''' notification for this workstation, and points the service addresses at it (WELBETO_SERVICE_HOST).
''' </summary>
Public Class BackendFixture
    Implements IDisposable

    Public Shared ReadOnly NoticeId As Guid = Guid.NewGuid()
    Public ReadOnly Host As String
    Private ReadOnly dataFile As String = Path.GetTempFileName()
    Private ReadOnly backend As Process

    Public Sub New()
        File.WriteAllText(dataFile, "{""Notificaciones"": [{""ID"": """ & NoticeId.ToString() & """, ""IdentPuesto"": null, ""NroCliente"": 0, " &
                          """Mensaje"": ""{\\rtf1 Aviso de prueba}"", ""Leido"": ""N"", ""FechaPublicacion"": ""2025-01-01T00:00:00""}]}")
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim root = Path.Combine(Path.GetDirectoryName(GetType(BackendFixture).Assembly.Location), "..", "..", "..", "..", "..")
        backend = Process.Start(New ProcessStartInfo("dotnet", String.Format("""{0}"" --port {1} --data ""{2}"" --installed ""{3}""",
            Path.Combine(root, "stubs", "Backend", "bin", "Debug", "net10.0", "Backend.dll"), port, dataFile, GetType(Main).Assembly.Location)) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        backend.BeginOutputReadLine()
        backend.BeginErrorReadLine()
        For i = 1 To 100
            Try
                Using New TcpClient("127.0.0.1", port)
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Host = "http://127.0.0.1:" & port
        Environment.SetEnvironmentVariable("WELBETO_SERVICE_HOST", Host)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("WELBETO_SERVICE_HOST", Nothing)
        backend.Kill()
        File.Delete(dataFile)
    End Sub
End Class

''' <summary>
''' The calls to the backend, through the program's own services, against the stand-in.
''' </summary>
Public Class ServicesTests
    Implements IClassFixture(Of BackendFixture)

    Private ReadOnly backend As BackendFixture

    Public Sub New(fixture As BackendFixture)
        backend = fixture
    End Sub

    ''' <summary>
    ''' Shows a new main window (its Load sets the timers), hands it to check and closes it, closing
    ''' each message box shown meanwhile (in the box's modal loop); returns their texts.
    ''' </summary>
    Private Shared Function WithMain(check As Action(Of Main)) As List(Of String)
        Dim shown As New List(Of String)
        Using closer As New Timer With {.Interval = 50}
            AddHandler closer.Tick, Sub()
                                        For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToArray()
                                            shown.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                                            box.Close()
                                        Next
                                    End Sub
            closer.Start()
            Using main As New Main()
                main.Show()
                check(main)
                main.Close()
            End Using
        End Using
        Return shown
    End Function

    ''' <summary>Runs a method that obj keeps to itself.</summary>
    Private Shared Sub Run(obj As Object, name As String, ParamArray args() As Object)
        obj.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(obj, args)
    End Sub

    <Fact>
    Public Sub LicenceRefusalLeavesMenuDisabledAndIsShown()
        Dim shown = WithMain(Sub(main)
                                 Run(main, "VerificarVersion")

                                 Assert.False(main.btnFiles.Enabled)
                                 Assert.False(main.btnConsultas.Enabled)
                             End Sub)

        Assert.Equal({"Licencia rechazada: el servidor de prueba no otorga licencias."}, shown)
    End Sub

    <Fact>
    Public Sub TimerShowsKeptNotificationAndClosingMarksItRead()
        Assert.Empty(WithMain(Sub(main)
                                  Run(main.TimerNotifications, "OnTick", EventArgs.Empty)
                                  Dim form = CType(GetType(Main).GetField("NotificationForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main), Notifications)
                                  Application.DoEvents()

                                  Assert.True(form.Visible)
                                  Assert.Equal("Aviso de prueba", form.rtbMessage.Text.Trim())
                                  Assert.Equal(BackendFixture.NoticeId, NotificationsService.GetNotifications().ID)

                                  form.btnExit.PerformClick()
                                  Assert.False(form.Visible)
                                  Assert.Null(NotificationsService.GetNotifications())
                              End Sub))
    End Sub

    <Fact>
    Public Sub RequestTheServerCannotReadSurfacesAsItsError()
        Dim ex = Assert.Throws(Of WelbeToException)(Function() WebRequestEncryped.WSget(Of jsonNotificacionesConsultar)(NotificationsConsultar.RemoteAddress))
        Assert.Equal("El servidor no pudo leer la solicitud.", ex.Message)
    End Sub

    <Fact>
    Public Sub NoServerSurfacesAsConnectionProblem()
        Environment.SetEnvironmentVariable("WELBETO_SERVICE_HOST", "http://127.0.0.1:1")
        Try
            Dim ex = Assert.Throws(Of ApplicationException)(Function() NotificationsService.GetNotifications())
            Assert.Equal(Constants.Exceptions.ConnectionProblem, ex.Message)
        Finally
            Environment.SetEnvironmentVariable("WELBETO_SERVICE_HOST", backend.Host)
        End Try
    End Sub

End Class
