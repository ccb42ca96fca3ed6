Imports System.Reflection
Imports WelbeTo

''' <summary>
''' The calls to the backend through the program's own services, against the stand-in (stubs/Backend),
''' which keeps two unread notifications for this workstation.
''' </summary>
<Collection("Screens")>
Public Class ServicesTests

    Private Shared ReadOnly NoticeId As Guid = Guid.NewGuid()

    Public Sub New()
        Prepare("{""Notificaciones"": [{""ID"": """ & NoticeId.ToString() & """, ""IdentPuesto"": null, ""NroCliente"": 0, " &
                """Mensaje"": ""{\\rtf1 Aviso de prueba}"", ""Leido"": ""N"", ""FechaPublicacion"": ""2025-01-01T00:00:00""}, {""ID"": """ & Guid.NewGuid().ToString() &
                """, ""IdentPuesto"": null, ""NroCliente"": 0, ""Mensaje"": ""{\\rtf1 Segundo aviso}"", ""Leido"": ""N"", ""FechaPublicacion"": ""2025-01-02T00:00:00""}]}")
    End Sub

    ''' <summary>Shows a new main window (its Load sets the timers), hands it to check and closes it; returns the texts of the message boxes.</summary>
    Private Shared Function WithMain(check As Action(Of Main)) As List(Of String)
        Return Driving(Sub()
                           Using main As New Main()
                               main.Show()
                               check(main)
                               main.Close()
                           End Using
                       End Sub)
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
        Assert.Contains("""Producto"":", Kept())
    End Sub

    <Fact>
    Public Sub TimerShowsEachNotificationWithItsTextAndClosingMarksItRead()
        Assert.Empty(WithMain(Sub(main)
                                  Run(main.TimerNotifications, "OnTick", EventArgs.Empty)
                                  Dim form = CType(GetType(Main).GetField("NotificationForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main), Notifications)
                                  WaitFor(Function() form.Visible)

                                  Assert.Equal("Aviso de prueba", form.rtbMessage.Text.Trim())
                                  Assert.Equal(NoticeId, NotificationsService.GetNotifications().ID)

                                  form.btnExit.PerformClick()
                                  Assert.False(form.Visible)

                                  ' The next tick shows the next one, with its own text.
                                  Run(main.TimerNotifications, "OnTick", EventArgs.Empty)
                                  WaitFor(Function() form.Visible)
                                  Assert.Equal("Segundo aviso", form.rtbMessage.Text.Trim())
                                  form.btnExit.PerformClick()
                                  Assert.Null(NotificationsService.GetNotifications())
                              End Sub))
    End Sub

    <Fact>
    Public Sub RequestTheServerCannotReadSurfacesAsItsError()
        Dim ex = Assert.Throws(Of WelbeToException)(Function() WebRequestEncryped.WSget(Of jsonNotificacionesConsultar)(NotificationsConsultar.RemoteAddress & "?data=unreadable"))
        Assert.Equal("El servidor no pudo leer la solicitud.", ex.Message)
    End Sub

    <Fact>
    Public Sub NoServerSurfacesAsConnectionProblem()
        Dim host = Environment.GetEnvironmentVariable("WELBETO_SERVICE_HOST")
        Environment.SetEnvironmentVariable("WELBETO_SERVICE_HOST", "http://127.0.0.1:1")
        Try
            Dim ex = Assert.Throws(Of ApplicationException)(Function() NotificationsService.GetNotifications())
            Assert.Equal(Constants.Exceptions.ConnectionProblem, ex.Message)
        Finally
            Environment.SetEnvironmentVariable("WELBETO_SERVICE_HOST", host)
        End Try
    End Sub

    ''' <summary>A send to AFIP that fails reaches the screen, which shows it instead of "sent".</summary>
    <Fact>
    Public Sub AFIPSendWithNoServerSurfacesAsConnectionProblem()
        Dim host = Environment.GetEnvironmentVariable("WELBETO_SERVICE_HOST")
        Environment.SetEnvironmentVariable("WELBETO_SERVICE_HOST", "http://127.0.0.1:1")
        Try
            For Each send As Action In {Sub() Call New LNAService().EnviarAFIPLNA("20123456786", "clave", "TOKEN1", "24001IC04000001A"),
                                        Sub() Call New RatifyAuthorshipService().EnviarAFIPRatificarAutoria("20123456786", "clave", "TOKEN1", "24001IC04000001A"),
                                        Sub() Call New CertificateOfDigitalOriginService().EnviarAFIPCOD("20123456786", "clave", "TOKEN1", "COD-1"),
                                        Sub() Call New ValueSheetService().EnviarAFIPHojaValor("20123456786", "clave", "TOKEN1", "24001IC04000001A"),
                                        Sub() Call New ValueSheetService().OficializarAFIPHojaValor("20123456786", "clave", "TOKEN1", "rol", "24001IC04000001A")}
                Assert.Equal(Constants.Exceptions.ConnectionProblem, Assert.Throws(Of ApplicationException)(send).Message)
            Next
        Finally
            Environment.SetEnvironmentVariable("WELBETO_SERVICE_HOST", host)
        End Try
    End Sub

End Class
