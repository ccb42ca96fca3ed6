' Hosts the main borderless window: a side menu of icon buttons, where the active button is
' highlighted and marked by a thin bar, and a desktop panel that embeds one child form at a time.
' On load it hides the submenu panels, records an init action, starts the licence and notification
' timers and hooks the update check. It then moves activation values out of a machine registry
' key, shows the version, arms the PDF and backup timers from stored settings, and finally calls
' ExitForm. Methods that touch controls marshal themselves onto the UI thread through Invoke, so
' background work can call them. Global handlers log every unhandled exception; WelbeToException
' and KitWindowManagerServiceException are shown as plain messages and anything else as a critical
' error.
Imports Microsoft.Win32
Imports System.Threading
Imports System.ComponentModel

Imports Newtonsoft
Imports Newtonsoft.Json.Linq
Imports System.Web.Http
Imports AutoUpdaterDotNET
Imports System.Web.Http.SelfHost

Imports log4net

Imports FontAwesome.Sharp

Imports WelbeTo.API
Imports WelbeTo.Logging

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Drag Form"
    Private drag As Boolean = False
#End Region
#Region "Struct"
    Private borderSize As Integer = 7
    ''' <summary>
    ''' Interval in hours for TimerLicencia, converted in SetTimers: 24 hours gives 86,400,000 ms.
    ''' </summary>
    Private registryLicense As Integer = 24
    ''' <summary>
    ''' Interval in minutes for TimerNotifications, converted in SetTimers: 30 minutes gives
    ''' 1,800,000 ms.
    ''' </summary>
    Private syncNotificationsToServer As Integer = 30
    Private minimiceToTray As Boolean = False
    ''' <summary>
    ''' Main_Load starts WebApi only when this is True, and it starts out False.
    ''' </summary>
    Private webInterfaceStarted As Boolean = False
    Private applicationIsRunning As Boolean = True
#End Region
#Region "Margin Left"
    Private currentButtonActive As IconButton
    ''' <summary>
    ''' Marker bar created in the constructor and placed inside PanelMenu; ActivateButton moves it
    ''' beside the highlighted button and Reset hides it.
    ''' </summary>
    Private leftBorderBtnActive As Panel
#End Region
#Region "Child Form"
    ''' <summary>
    ''' The only child form embedded in PanelDesktop; OpenChildForm closes it before putting a new
    ''' one in its place.
    ''' </summary>
    Private activeChildForm As Form
#End Region
#Region "Controls"
    Private notifications As New Notifications
#End Region
#Region "DB"
    Private objDraftDB As DraftReader.Database
#End Region

#Region "Designer"
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TimerLicencia As System.Windows.Forms.Timer
    Friend WithEvents TimerPDF As System.Windows.Forms.Timer
    Friend WithEvents TimerBackup As System.Windows.Forms.Timer
    Friend WithEvents PanelMenu As System.Windows.Forms.Panel
    Friend WithEvents PanelLogo As System.Windows.Forms.Panel
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents btnValidate As FontAwesome.Sharp.IconButton
    Friend WithEvents btnFiles As FontAwesome.Sharp.IconButton
    Friend WithEvents PanelTitle As System.Windows.Forms.Panel
    Friend WithEvents IconCurrentForm As FontAwesome.Sharp.IconPictureBox
    Friend WithEvents PanelDesktop As System.Windows.Forms.Panel
    Friend WithEvents btnMinimize As System.Windows.Forms.Button
    Friend WithEvents btnMaximize As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnAVC As FontAwesome.Sharp.IconButton
    Friend WithEvents btnOpciones As FontAwesome.Sharp.IconButton
    Friend WithEvents lblFormTitle As System.Windows.Forms.Label
    Friend WithEvents PanelLateralDown As System.Windows.Forms.Panel
    Friend WithEvents btnActivation As FontAwesome.Sharp.IconButton
    Friend WithEvents btnDetener As FontAwesome.Sharp.IconButton
    Friend WithEvents btnSalir As FontAwesome.Sharp.IconButton
    Friend WithEvents lblVerNumber As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblBy As System.Windows.Forms.Label
    Friend WithEvents imgLogoMenu As System.Windows.Forms.PictureBox
    Friend WithEvents imgLogoPrincipal As System.Windows.Forms.PictureBox
    Friend WithEvents btnBUL As FontAwesome.Sharp.IconButton
    Friend WithEvents btnToken As FontAwesome.Sharp.IconButton
    Friend WithEvents btnHelp As FontAwesome.Sharp.IconButton
    Friend WithEvents btnValueSheet As FontAwesome.Sharp.IconButton
    Friend WithEvents btnCod As FontAwesome.Sharp.IconButton
    Friend WithEvents PanelActualizaciones As System.Windows.Forms.Panel
    Friend WithEvents btnActualizaciones As FontAwesome.Sharp.IconButton
    Friend WithEvents btnPlanilla As FontAwesome.Sharp.IconButton
    Friend WithEvents btnParticular As FontAwesome.Sharp.IconButton
    Friend WithEvents btnConsultas As FontAwesome.Sharp.IconButton
    Friend WithEvents PanelConsultas As System.Windows.Forms.Panel
    Friend WithEvents btnDeposito As FontAwesome.Sharp.IconButton
    Friend WithEvents btnMasivo As FontAwesome.Sharp.IconButton
    Friend WithEvents btnInfo As FontAwesome.Sharp.IconButton
    Friend WithEvents btnReportes As FontAwesome.Sharp.IconButton
    Friend WithEvents btnMensajes As FontAwesome.Sharp.IconButton
    Friend WithEvents btnGarantias As FontAwesome.Sharp.IconButton
    Friend WithEvents PanelGenerarProvisorio As System.Windows.Forms.Panel
    Friend WithEvents btnClone As FontAwesome.Sharp.IconButton
    Friend WithEvents btnTransfer As FontAwesome.Sharp.IconButton
    Friend WithEvents btnSharedResources As FontAwesome.Sharp.IconButton
    Friend WithEvents btnBackup As FontAwesome.Sharp.IconButton
    Friend WithEvents btnReflex As FontAwesome.Sharp.IconButton
    Friend WithEvents btnGenerateProvisorio As FontAwesome.Sharp.IconButton
    Friend WithEvents btnRatifyAuthoship As FontAwesome.Sharp.IconButton
    Friend WithEvents btnImpo As FontAwesome.Sharp.IconButton
    Friend WithEvents btnMinimizeToTray As System.Windows.Forms.Button
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents btnSubCuenta As FontAwesome.Sharp.IconButton
    Friend WithEvents btnCruce As FontAwesome.Sharp.IconButton
    Friend WithEvents btnConsultaSimi As FontAwesome.Sharp.IconButton
    Friend WithEvents btnPresentarLNA As FontAwesome.Sharp.IconButton
    Friend WithEvents btnSIGEmbalaje As FontAwesome.Sharp.IconButton
    Friend WithEvents TimerNotifications As System.Windows.Forms.Timer
    Friend WithEvents GZip As AxGZIPKITLib.AxGZipKit
    Friend WithEvents btnProfile As FontAwesome.Sharp.IconButton
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Builds the designer controls first, so PanelMenu exists before the marker bar is added to
    ''' it, then sets up the borderless window and the global exception hooks.
    ''' </summary>
    Public Sub New()
        ' Esta llamada es exigida por el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        leftBorderBtnActive = New Panel()
        ' 7 pixels wide and 45 high; ActivateButton only changes its Y, so it always sits against
        ' the left edge of PanelMenu.
        leftBorderBtnActive.Size = New Size(7, 45)

        Me.PanelMenu.Controls.Add(leftBorderBtnActive)

        'Form
        Me.Text = String.Empty
        ' With an empty Text and no control box, Windows draws no caption, and the custom title
        ' panel takes its place.
        Me.ControlBox = False
        Me.DoubleBuffered = True
        ' Keeps a maximized borderless window inside the working area, so it does not cover the
        ' taskbar.
        Me.MaximizedBounds = Screen.PrimaryScreen.WorkingArea

        'Add handler to handle UI thread exceptions
        AddHandler Application.ThreadException, AddressOf UIThreadExceptionHandler
        'Add handler to handle any other thread's exceptions
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf UnhandledExceptionHandler
    End Sub
#End Region

#Region "Exception handlers"
    ''' <summary>
    ''' Catches exceptions thrown on the UI thread through Application.ThreadException, so the
    ''' application keeps running after the message is shown.
    ''' </summary>
    Private Sub UIThreadExceptionHandler(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        Dim logg = LogUtils.Logger(GetType(Main))

        logg.LogError(e.Exception, e.ToString())

        ' Exceptions of the application's own type and of the window manager's service type carry
        ' text meant for the user and get an info box; any other type gets the critical error
        ' dialog.
        If TypeOf e.Exception Is WelbeToException Then
            ScreenUtils.ShowMessageInfo(e.Exception.Message)
        ElseIf TypeOf e.Exception Is KitWindowManager.Models.KitWindowManagerServiceException Then
            ScreenUtils.ShowMessageInfo(e.Exception.Message)
        Else
            ScreenUtils.ShowCriticalError(e.Exception)
        End If
    End Sub

    ''' <summary>
    ''' Catches exceptions from any other thread; ExceptionObject is typed as Object, so it is cast
    ''' for logging and its Message is read late-bound.
    ''' </summary>
    Private Sub UnhandledExceptionHandler(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        Dim logg = LogUtils.Logger(GetType(Main))

        logg.LogError(CType(e.ExceptionObject, Exception), e.ToString)

        If TypeOf e.ExceptionObject Is WelbeToException Then
            ScreenUtils.ShowMessageInfo(e.ExceptionObject.Message)
        ElseIf TypeOf e.ExceptionObject Is KitWindowManager.Models.KitWindowManagerServiceException Then
            ScreenUtils.ShowMessageInfo(e.ExceptionObject.Message)
        Else
            ScreenUtils.ShowCriticalError(CType(e.ExceptionObject, Exception))
        End If
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' Marshals to the UI thread if needed, restores the previous button's look, styles the new
    ''' button, and moves the marker bar and the title icon to match it; a Nothing sender leaves the
    ''' current state unchanged.
    ''' </summary>
    Private Sub ActivateButton(sender As Object)
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(Sub() ActivateButton(sender)))
            Return
        End If

        If sender Is Nothing Then
            Return
        End If

        DisableButton()

        'Button
        currentButtonActive = DirectCast(sender, IconButton)
        currentButtonActive.BackColor = Color.FromArgb(19, 135, 229)

        currentButtonActive.ForeColor = Color.FromArgb(252, 202, 61)
        currentButtonActive.IconColor = Color.FromArgb(252, 202, 61)

        currentButtonActive.TextAlign = ContentAlignment.MiddleCenter

        ' Builds a new Font from the existing one, because a font's style cannot be changed in
        ' place; DisableButton later reverts it to Regular.
        currentButtonActive.Font = New Font(currentButtonActive.Font, FontStyle.Bold Or FontStyle.Underline)
        currentButtonActive.ImageAlign = ContentAlignment.MiddleRight
        currentButtonActive.TextImageRelation = TextImageRelation.TextBeforeImage

        'Left Border Button
        leftBorderBtnActive.BackColor = Color.FromArgb(16, 0, 217)

        ' The button may be nested in sub-panels, so its own Location is relative to its direct
        ' parent; GetRealLocation sums the offsets up to the form.
        Dim availableSpace As Point = GetRealLocation(currentButtonActive)
        leftBorderBtnActive.Location = New Point(0, availableSpace.Y)

        leftBorderBtnActive.Visible = True
        leftBorderBtnActive.BringToFront()

        'Current Child Form Icon
        IconCurrentForm.IconChar = currentButtonActive.IconChar
        IconCurrentForm.IconColor = Color.FromArgb(252, 202, 61)

        ' Pumps pending messages so the new highlight is painted before any long work that follows
        ' on the UI thread.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Walks up the parent chain recursively, adding each control's Location until a parent is the
    ''' Form. Example: a button at (0,120) inside a panel at (0,300), inside PanelMenu at (0,0)
    ''' placed directly on the form, returns (0,420).
    ''' </summary>
    Private Function GetRealLocation(ByVal e As Control) As Point
        If TypeOf e.Parent Is Form Then
            Return e.Location
        Else
            Dim f As Point = GetRealLocation(e.Parent)
            f.X = f.X + e.Location.X
            f.Y = f.Y + e.Location.Y

            Return f
        End If
    End Function

    ''' <summary>
    ''' Restores the default menu style (blue back, white text and icon, regular font, left
    ''' aligned); it does nothing when no button is active.
    ''' </summary>
    Private Sub DisableButton()
        If currentButtonActive IsNot Nothing Then
            currentButtonActive.BackColor = Color.FromArgb(22, 151, 255)

            currentButtonActive.ForeColor = Color.White
            currentButtonActive.IconColor = Color.White

            currentButtonActive.Font = New Font(currentButtonActive.Font, FontStyle.Regular)

            currentButtonActive.TextAlign = ContentAlignment.MiddleLeft
            currentButtonActive.ImageAlign = ContentAlignment.MiddleLeft
            currentButtonActive.TextImageRelation = TextImageRelation.ImageBeforeText
        End If
    End Sub

    ''' <summary>
    ''' Marshals to the UI thread, closes the previous child, and embeds the new form as a
    ''' borderless, fill-docked control of PanelDesktop, with the optional text appended to the
    ''' title.
    ''' </summary>
    Public Sub OpenChildForm(childForm As Form, Optional text As String = Nothing)
        Try
            If Me.InvokeRequired Then
                Me.Invoke(New MethodInvoker(Sub() OpenChildForm(childForm, text)))
            Else
                'Form Open
                If activeChildForm IsNot Nothing Then
                    activeChildForm.Close()
                End If

                activeChildForm = childForm

                ' A form must stop being top-level before it can be added to another control's
                ' Controls collection; WinForms throws otherwise.
                childForm.TopLevel = False
                childForm.FormBorderStyle = FormBorderStyle.None
                childForm.Dock = DockStyle.Fill

                Me.PanelDesktop.Controls.Add(childForm)
                ' Tag also holds the current child, so other code can find it through the panel.
                Me.PanelDesktop.Tag = childForm

                childForm.BringToFront()
                childForm.Show()

                'Label
                If text Is Nothing Then
                    Me.lblFormTitle.Text = childForm.Text
                Else
                    ' Example: a child whose Text is "Files", opened with text "2024", shows
                    ' "Files - 2024".
                    Me.lblFormTitle.Text = childForm.Text & " - " & text
                End If
            End If
        Catch ex As Exception
            ' Any failure only clears the button highlight, and by then the previous child may
            ' already be closed.
            DisableButton()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the header to its home state: no highlighted button, hidden marker bar, Home icon
    ''' and the default title label.
    ''' </summary>
    Private Sub Reset()
        DisableButton()

        leftBorderBtnActive.Visible = False

        'Current Child Form Icon
        IconCurrentForm.IconChar = IconChar.Home
        IconCurrentForm.IconColor = Color.FromArgb(255, 248, 102)

        Me.lblFormTitle.Text = Etiquetas.Etiqueta126
    End Sub

    ''' <summary>
    ''' Runs on load and on each TimerLicencia tick. It picks the registry path by OS bitness,
    ''' copies each value into the application's own settings as a string, deletes the value, and
    ''' finally removes the key.
    ''' </summary>
    Private Sub DeleteKeyActivationRegistry() Handles TimerLicencia.Tick
        Dim registryKey As String = Etiquetas.Etiqueta427
        'If PC is a 64bits system
        If Environment.Is64BitOperatingSystem Then
            registryKey = Etiquetas.Etiqueta429
        End If

        ' Move the values to the application keys and delete them
        If My.Computer.Registry.LocalMachine.OpenSubKey(registryKey) IsNot Nothing Then
            ' Opened writable so the values can be deleted; this needs write access to
            ' HKEY_LOCAL_MACHINE.
            Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(registryKey, True)
                For Each var In key.GetValueNames()
                    OpFunctions.SetKeyValue(OpFunctions.ActionType._Default, var, CStr(key.GetValue(var)))
                    key.DeleteValue(var)
                Next
            End Using

            ' DeleteSubKey throws if the key still has subkeys; only values are removed above.
            My.Computer.Registry.LocalMachine.DeleteSubKey(registryKey)
        End If
    End Sub

    ''' <summary>
    ''' The order matters: the timers and update hook are set before the registry migration and the
    ''' PDF checks, which read and write stored settings. Any exception shows a critical error and
    ''' closes the main form.
    ''' </summary>
    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'Panels
            PanelActualizaciones.Visible = False
            PanelGenerarProvisorio.Visible = False
            PanelConsultas.Visible = False

            'Action
            OpFunctions.InsertAction(OpFunctions.ActionType._Init, Etiquetas.Etiqueta518, Nothing)

            'Timers IntelliSIM
            SetTimers()

            'AutoUpdater.NET
            AddHandler AutoUpdater.CheckForUpdateEvent, AddressOf AutoUpdaterOnCheckForUpdateEvent

            'Method for reposition panels and screens while resize form
            RepositionControls()

            'Delete Key Activation Registry
            DeleteKeyActivationRegistry()

            'Version
            lblVerNumber.Visible = True
            lblVerNumber.Text = String.Format(Etiquetas.Etiqueta519, My.Application.Info.Version.ToString(), If(GlobalSettings.WelbeToStandalone = True, Etiquetas.Etiqueta520, Etiquetas.Etiqueta521))

            'PDF - List of Requirements
            PDFDocumentWeekDay()

            'PDF - Backup
            PDFDocumentWeekDayBackup()

            'Connect String
            If Not String.IsNullOrEmpty(ConfigurationClass.ConectionString) Then
                ConfigurationClass.MessageReq()
            End If

            If webInterfaceStarted Then
                WebApi.Start()
            End If

            ' Ends the load by calling ExitForm with no sender and empty arguments.
            Call ExitForm(Nothing, EventArgs.Empty)
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
            Close()
        End Try
    End Sub

    ''' <summary>
    ''' Callback for the AutoUpdater check. A Nothing args value means the check itself failed, and
    ''' the application exits.
    ''' </summary>
    Private Sub AutoUpdaterOnCheckForUpdateEvent(ByVal args As UpdateInfoEventArgs)
        Try
            If args Is Nothing Then
                ScreenUtils.ShowMessageError(Etiquetas.Etiqueta523)

                Application.Exit()
                End
            End If

            If args.IsUpdateAvailable Then
                Dim result As DialogResult

                ' A mandatory update only shows an info box (OK); an optional one asks a Yes/No
                ' question, and declining keeps the current version running.
                If args.Mandatory.Value Then
                    result = ScreenUtils.ShowMessageInfo(String.Format(Etiquetas.Etiqueta524, args.CurrentVersion, args.InstalledVersion))
                Else
                    result = ScreenUtils.ShowMessageQuestion(String.Format(Etiquetas.Etiqueta525, args.CurrentVersion, args.InstalledVersion))
                End If

                If result.Equals(DialogResult.Yes) OrElse result.Equals(DialogResult.OK) Then
                    'If the application is in AppData the update doesn't need to run as admin
                    If InStr(GlobalSettings.AppData(), Etiquetas.Etiqueta526, CompareMethod.Binary) > 0 Then
                        AutoUpdater.RunUpdateAsAdmin = False
                    End If

                    ' After the download starts, the application quits so the installer can
                    ' replace its files; End stops the process at once.
                    AutoUpdater.DownloadUpdate(args)
                    Application.Exit()
                    End
                End If
            End If
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)

            Application.Exit()
            End
        End Try
    End Sub

    ''' <summary>
    ''' Runs on load and on each TimerPDF tick. A missing setting is seeded with its default value;
    ''' the PDF is generated, and the timer re-armed, only while the stored value matches the active
    ''' one.
    ''' </summary>
    Private Sub PDFDocumentWeekDay() Handles TimerPDF.Tick
        Dim weekdays As String = OpFunctions.GetKeyValue(OpFunctions.ActionType._Default, Etiquetas.WeekDays, Nothing)

        'If key weekdays doesn't exist then create default value
        If weekdays Is Nothing Then
            OpFunctions.SetKeyValue(OpFunctions.ActionType._Default, Etiquetas.WeekDays, Etiquetas.Etiqueta2)
        Else
            'If key weekdays exists and is active
            If weekdays = Etiquetas.Etiqueta14 Then
                GlobalSettings.GeneratePDFDocument()

                'Timers for PDF
                TimerPDF.Enabled = True
                TimerPDF.Start()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same read-or-seed pattern for the backup setting, but it only arms TimerBackup, whose tick
    ''' runs SetTimers.
    ''' </summary>
    Private Sub PDFDocumentWeekDayBackup()
        Dim backup As String = OpFunctions.GetKeyValue(OpFunctions.ActionType._Default, Etiquetas.Backup, Nothing)

        'If key backup doesn't exist then create default value
        If backup Is Nothing Then
            OpFunctions.SetKeyValue(OpFunctions.ActionType._Default, Etiquetas.Backup, Etiquetas.Etiqueta2)
        Else
            'If key backup exists and is active
            If backup = Etiquetas.Etiqueta14 Then
                'Timers for PDF Backup
                TimerBackup.Enabled = True
                TimerBackup.Start()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Called with no argument, it enables the buttons; pass False to disable them while work is
    ''' running.
    ''' </summary>
    Private Sub EnableButtons(Optional enable As Boolean = True)
        SetButtonsEnabled(enable)
    End Sub

    ''' <summary>
    ''' Marshals to the UI thread and sets every menu button together. Example: enable True,
    ''' IsReflex False and Standalone True leaves btnReflex and btnTransfer disabled while btnImpo
    ''' is enabled.
    ''' </summary>
    Private Sub SetButtonsEnabled(enable As Boolean)
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(Sub() SetButtonsEnabled(enable)))
            Return
        End If

        btnFiles.Enabled = enable
        btnValidate.Enabled = enable
        btnInfo.Enabled = enable
        btnMasivo.Enabled = enable
        btnParticular.Enabled = enable
        btnPlanilla.Enabled = enable
        btnReportes.Enabled = enable
        btnOpciones.Enabled = enable
        btnDeposito.Enabled = enable
        ' These buttons also require the licence's Reflex option. The Standalone-gated ones below also require
        ' GlobalSettings.WelbeToStandalone, so passing True alone does not enable them.
        btnReflex.Enabled = enable And IsReflex
        btnTransfer.Enabled = enable And IsReflex
        btnMensajes.Enabled = enable
        btnGarantias.Enabled = enable
        btnBackup.Enabled = enable
        btnAVC.Enabled = enable
        btnBUL.Enabled = enable
        btnImpo.Enabled = enable And GlobalSettings.WelbeToStandalone
        btnClone.Enabled = enable And GlobalSettings.WelbeToStandalone
        btnSharedResources.Enabled = enable And GlobalSettings.WelbeToStandalone
        btnToken.Enabled = enable And GlobalSettings.WelbeToStandalone
        btnValueSheet.Enabled = enable And GlobalSettings.WelbeToStandalone
        btnCod.Enabled = enable And GlobalSettings.WelbeToStandalone
        btnRatifyAuthoship.Enabled = enable
        btnActualizaciones.Enabled = enable
        btnConsultas.Enabled = enable
        btnGenerateProvisorio.Enabled = enable
        btnSubCuenta.Enabled = enable And GlobalSettings.WelbeToStandalone
        btnCruce.Enabled = enable
        btnConsultaSimi.Enabled = enable
        btnPresentarLNA.Enabled = enable And GlobalSettings.WelbeToStandalone
        btnSIGEmbalaje.Enabled = enable And GlobalSettings.WelbeToStandalone
        btnProfile.Enabled = enable
        ' The stop button is the inverse: it is visible only while the other buttons are disabled.
        btnDetener.Visible = Not enable
    End Sub

    ''' <summary>
    ''' Runs on load and on each TimerBackup tick; assigning Interval again restarts both timers
    ''' from zero.
    ''' </summary>
    Private Sub SetTimers() Handles TimerBackup.Tick
        'Timers for License
        TimerLicencia.Interval = CInt(TimeSpan.FromHours(registryLicense).TotalMilliseconds)
        TimerLicencia.Enabled = True
        TimerLicencia.Start()

        'Timers for Notifications to server
        TimerNotifications.Interval = CInt(TimeSpan.FromMinutes(syncNotificationsToServer).TotalMilliseconds)
        TimerNotifications.Enabled = True
        TimerNotifications.Start()
    End Sub
#End Region
End Class
