Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports DraftReader
Imports WelbeTo

' The service address and the culture are the process's: tests that set them must not run side by side.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the screen tests share: the backend stand-in (stubs/Backend) started once on a free port of
''' this machine with a data file of its own and the program pointed at it, the SIM database of the
''' SQL Server stand-in (SIM_CONNECTION) as the program has it after a licence, and a watcher that
''' answers the dialogs a screen opens while a test drives it.
''' </summary>
Friend Module StandIns

    Friend ReadOnly Connection As String = If(Environment.GetEnvironmentVariable("SIM_CONNECTION"),
        "Data Source=127.0.0.1,1433;Initial Catalog=KitSQL;User ID=sa;Password=KitSQL.1;")

    Private ReadOnly backend As New Lazy(Of String)(Function() StartBackend())
    Private port As Integer

    ''' <summary>
    ''' Starts the stand-in (built first) with data as its data file, answers from nothing else, and
    ''' sets the culture and SIM connection the screens read.
    ''' </summary>
    Friend Sub Prepare(data As String)
        File.WriteAllText(backend.Value, data)
        Environment.SetEnvironmentVariable("WELBETO_SERVICE_HOST", $"http://127.0.0.1:{port}")
        CultureInfo.CurrentCulture = New CultureInfo("es-AR")
        AppGlobals.ConectionString = Connection
    End Sub

    Private Function StartBackend(<Runtime.CompilerServices.CallerFilePath> Optional here As String = "") As String
        Dim repo = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(here), "..", ".."))
        Dim out = Environment.GetEnvironmentVariable("WB_OUT")
        Dim dll = If(String.IsNullOrEmpty(out), Path.Combine(repo, "stubs", "Backend", "bin"), Path.Combine(out, "Backend", "bin")) & "/Debug/net10.0/Backend.dll"
        Process.Start(New ProcessStartInfo("dotnet", $"build ""{repo}/stubs/Backend/Backend.csproj"" -v q -nologo") With {.UseShellExecute = False}).WaitForExit()

        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim data = Path.Combine(Path.GetTempPath(), $"wb-backend-{port}.json")
        Dim server = Process.Start(New ProcessStartInfo("dotnet", $"""{dll}"" --port {port} --data ""{data}""") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() server.Kill()
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() If Not server.HasExited Then server.Kill()
        server.StandardOutput.ReadLine()
        Return data
    End Function

    ''' <summary>What the stand-in keeps, as the JSON text of its data file.</summary>
    Friend Function Kept() As String
        Return File.ReadAllText(backend.Value)
    End Function

    ''' <summary>Runs the SQL on the SIM database.</summary>
    Friend Sub Sim(ParamArray sql As String())
        Call New Database(Connection, Nothing).ModifyInDB(sql.ToList())
    End Sub

    ''' <summary>
    ''' Has the next file dialog open in an empty folder. Mono's file dialogs open in the folder last
    ''' used (kept in ~/.mono/mwf_config for every process of the user), mostly the temporary folder
    ''' with its thousands of files: listing it takes seconds and painting the list can fail in the X
    ''' server (BadAlloc), and a dialog answered meanwhile goes wrong.
    ''' </summary>
    Private Sub OpenDialogsEmpty()
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "wb-dialogs")).FullName
        GetType(Form).Assembly.GetType("System.Windows.Forms.MWFConfig").GetMethod("SetValue").Invoke(Nothing, {"FileDialog", "LastFolder", folder})
    End Sub

    ''' <summary>
    ''' Runs the action while a watcher answers each message box (Yes unless told) and hands any other
    ''' dialog to onDialog; returns the texts of the message boxes.
    ''' </summary>
    Friend Function Driving(action As Action, Optional onDialog As Action(Of Form) = Nothing, Optional answer As DialogResult = DialogResult.Yes) As List(Of String)
        Dim texts As New List(Of String)
        Dim box = GetType(MessageBox).GetNestedType("MessageBoxForm", BindingFlags.NonPublic)
        Dim seen As New HashSet(Of Form)
        OpenDialogsEmpty()
        Using watch As New Timer With {.Interval = 100}
            AddHandler watch.Tick, Sub()
                                       OpenDialogsEmpty()
                                       For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso seen.Add(x)).ToList()
                                           If box.IsInstanceOfType(f) Then
                                               texts.Add(CStr(box.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                               f.DialogResult = answer
                                           Else
                                               ' Out of this tick, so the boxes it opens are answered too.
                                               Dim later As New Timer With {.Interval = 1}
                                               AddHandler later.Tick, Sub()
                                                                          later.Dispose()
                                                                          onDialog(f)
                                                                          OpenDialogsEmpty()
                                                                      End Sub
                                               later.Start()
                                           End If
                                       Next
                                   End Sub
            watch.Start()
            action()
        End Using
        Return texts
    End Function

    ''' <summary>Pumps the window messages until the condition holds (ten seconds at most).</summary>
    Friend Sub WaitFor(condition As Func(Of Boolean))
        Dim limit = Now.AddSeconds(10)
        Do Until condition() OrElse Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Every control inside the control, at any depth.</summary>
    Friend Function AllControls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>Saves as the file given in the save dialog that opened.</summary>
    Friend Function SaveAs(file As String) As Action(Of Form)
        Return Sub(dialog)
                   AllControls(dialog).OfType(Of ComboBox)().First(Function(c) c.Text.EndsWith(".csv")).Text = file
                   CType(dialog.AcceptButton, Button).PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Runs the action with this process as the Kit: Main's ValidationManager is made with these
    ''' parameters and this process's name, and both are put back afterwards. With hookRunning the action
    ''' starts once the Kit's window hook runs its message loop.
    ''' </summary>
    Friend Sub PlayingKit(parameters As KitWindowManager.ExecutionParameters, action As Action, Optional hookRunning As Boolean = False)
        Dim kitName = AppGlobals.KitExeName, manager = KitOperations.ValidationManager, flags = BindingFlags.NonPublic Or BindingFlags.Instance
        AppGlobals.KitExeName = Process.GetCurrentProcess().ProcessName
        parameters.KitExeName = AppGlobals.KitExeName
        KitOperations.ValidationManager = New KitWindowManager.ValidationManager(parameters, Logging.LogUtils.LoggerKitWindowManager())
        Dim hook = GetType(KitWindowManager.ValidationManager).GetField("apps", flags).GetValue(KitOperations.ValidationManager)
        ' A form made while the hook makes its own measures text in GDI+ on two threads at once, which
        ' crashes Mono.
        If hookRunning Then WaitFor(Function() If(CType(hook.GetType().GetField("loopForm", flags).GetValue(hook), Form)?.IsHandleCreated, False))
        Try
            action()
        Finally
            ' The Kit's window hook ends as when the Kit closes: its second message loop hangs Mono's X11 driver.
            hook.GetType().GetField("KitExeName", flags).SetValue(hook, Nothing)
            CType(hook, IDisposable).Dispose()
            AppGlobals.KitExeName = kitName
            KitOperations.ValidationManager = manager
        End Try
    End Sub

End Module
