' Runs the main form's startup license check, its ANUPIF file processing and its DDT print flow.
' VerificarVersion runs the auto-updater and asks the registration service whether this build is
' authorized. It then chooses the connection strings and builds the shared ValidationManager and
' oDatabase, which the file, validation and print routines all depend on. File processing sends
' each archive through the manager, classifies the response, appends a daily text log and shows
' the results. Timers re-check the license, poll notifications and start a background print thread
' when the kit's print control appears, with flags set back on the UI thread through Invoke.
Imports System.IO
Imports System.Threading
Imports AutoUpdaterDotNET
Imports KitWindowManager
Imports KitWindowManager.Models


Partial Public Class Main

    Inherits System.Windows.Forms.Form


#Region "CARGA DE DATOS AL INICIAR LA APLICACIÓN"

    ''' <summary>
    ''' Set True by TimerPrintDDT before it starts the print thread, and set back to False through
    ''' Invoke on each exit of ActionForPrint, so that only one print flow runs at a time.
    ''' </summary>
    Private boolImprimiendoDDT As Boolean

    ''' <summary>
    ''' Grace period in days, used only in the fallback branch of VerificarVersion, where it is
    ''' compared with the days since the last successful connection.
    ''' </summary>
    Private intDiasExpiracion As Integer

    ''' <summary>
    ''' Both flags are copied from every non-Nothing authorization response, before the result is
    ''' examined.
    ''' </summary>
    Private IsReflex As Boolean
    Private IsPreMaria As Boolean
    ''' <summary>
    ''' A single instance that is reused by the notification timer; while it is visible, no new
    ''' fetch is made.
    ''' </summary>
    Private NotificationForm As New Notifications


    ''' <summary>
    ''' Created lazily after the first successful authorization, using the connection string chosen
    ''' at that time; ActionForPrint needs it to be set.
    ''' </summary>
    Private oDatabase As DraftReader.Database

    Private Sub VerificarVersion()
        Try
            ' Synchronous mode makes Start block until the update check finishes, so the
            ' authorization request below always follows any update decision.
            AutoUpdater.Synchronous = True  'Espera la respuesta de que la actualizacion este lista, es bloqueante.
            AutoUpdater.Start(Settings.PathUpdate)

            Dim oClient As New RegisterService


            ' A Nothing response returns at once, leaving the globals, the labels and the enabled
            ' options as they were.
            Dim actualizacion As jsonActivacionResponse = oClient.IsAuthorizedApp(My.Application.Info.Title, My.Application.Info.Version.ToString(), Settings.VoidString)

            If actualizacion Is Nothing Then
                Return
            End If

            AppGlobals.IsPremium = actualizacion.IsPremium
            IsReflex = actualizacion.Reflex
            IsPreMaria = actualizacion.PreMaria

            lblVerNumber.Text = String.Format(Settings.Version_Format, My.Application.Info.Version.ToString(), If(AppGlobals.IsPremium, Settings.Version_Premium, Settings.Version_Standard))

            ' Three outcomes: True authorizes, False refuses, and any other result is accepted
            ' only within the grace period since the last successful connection.
            Select Case actualizacion.Result
                Case Settings.Enums.True
                    ' The executable name and the registry mode choose the token pair: PreMaria
                    ' uses TokenA/TokenAA, reflex mode uses TokenC/TokenAC and also switches
                    ' KitExeName, and otherwise TokenB/TokenAB is used. InStr returns 0 when the
                    ' name is absent.
                    If InStr(AppGlobals.ExeName, Settings.Exe_PreMaria) > 0 Then
                        AppGlobals.ConectionString = actualizacion.TokenA
                        Vb6Database.ConectionString = actualizacion.TokenAA

                    Else
                        If RegistryConfig.IsOperationReflex() Then
                            AppGlobals.KitExeName = Settings.Exe_Reflex
                            AppGlobals.ConectionString = actualizacion.TokenC
                            Vb6Database.ConectionString = actualizacion.TokenAC

                        Else

                            AppGlobals.ConectionString = actualizacion.TokenB
                            Vb6Database.ConectionString = actualizacion.TokenAB

                        End If

                    End If

                    AppGlobals.NumberCuit = actualizacion.NroCliente

                    ' This must be built after the connection strings are assigned, because
                    ' AppConfig copies their current values.
                    Dim parameters As New ExecutionParameters With
                    {
                        .KitExeName = AppGlobals.KitExeName,
                        .ActionToExecuteWithExistsArticlesValidationWindow = AddressOf KitOperations.ExistsArticlesValidationWindow
                    }
                    parameters.AppConfig = New KitWindowManager.Config.AppConfig() With
                        {
                            .ConnectionStringNet = AppGlobals.ConectionString,
                            .ConnectionStringVB6 = Vb6Database.ConectionString
                        }

                    ' The manager is replaced on every successful check, so later processing and
                    ' printing use the newest one.
                    KitOperations.ValidationManager = New KitWindowManager.ValidationManager(parameters, WelbeTo.Logging.LogUtils.LoggerKitWindowManager())
                    ' A False result throws WelbeToException, which the handler below catches to
                    ' disable the options and show the message.
                    Dim canProcess = ValidateRegistryUsers()
                    If Not canProcess Then
                        Throw New WelbeToException("Archivos inválidos. Comuniquese con el administrador del sistema.")
                    End If

                    InfoService.RegistrarInformacion()
                    ShowOptionsApp(True)


                    ' LastConection is refreshed only on success, so it anchors the day count in
                    ' the fallback branch.
                    My.Settings.LastConection = actualizacion.ServerDate
                    My.Settings.Save()
                    ' Created only once; later successful checks keep the first instance, even if
                    ' the connection string has changed.
                    If oDatabase Is Nothing Then
                        oDatabase = New DraftReader.Database(AppGlobals.ConectionString, WelbeTo.Logging.LogUtils.Logger(GetType(Main)))
                    End If


                Case Settings.Enums.False
                    ShowOptionsApp(False)
                    ScreenUtils.ShowMessageError(actualizacion.errorMessage)

                Case Else
                    ' Example: the last connection was 3 days before the server date and the grace
                    ' period is 10, so dias = 3 < 10. The options stay enabled and the second
                    ' message shows 7.
                    Dim dias As Long = DateDiff(DateInterval.Day, My.Settings.LastConection, actualizacion.ServerDate)
                    If dias < intDiasExpiracion Then
                        ShowOptionsApp(True)

                        ScreenUtils.ShowMessageError(actualizacion.errorMessage)
                        ScreenUtils.ShowMessageError(String.Format("Pasaron {0} días desde el ultimo inicio", intDiasExpiracion - dias))
                    Else
                        ShowOptionsApp(False)
                        ScreenUtils.ShowMessageError(actualizacion.errorMessage)
                    End If
            End Select
        Catch appEx As WelbeToException
            ' Application errors disable the options. Any other exception only shows the critical
            ' error and leaves the options as they were.
            ShowOptionsApp(False)
            ScreenUtils.ShowMessageError(appEx.Message)
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub


    Private Function ValidateRegistryUsers() As Boolean
        Try
            ' On a 64-bit OS the 32-bit system folder (SystemX86) is used instead of System.
            Dim dosPath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.System)
            If System.Environment.Is64BitOperatingSystem Then
                dosPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.SystemX86)
            End If

            Dim pathArancel = String.Format("{0}\{1}", dosPath, Settings.Arancel_File)
            Dim pathCliente = String.Format("{0}\{1}", dosPath, Settings.CLIENTE_FILE)

            ' CreateFile decides whether the embedded files must be written. If so, writing is
            ' refused while the kit is running, and the function returns False. Any exception,
            ' such as an I/O error in the system folder, also returns False.
            If AppGlobals.CreateFile(pathArancel, FilesApp.Arancel) Then
                If KitOperations.ValidationManager.IsRunningKIT() Then
                    Return False
                Else
                    Call File.WriteAllBytes(pathArancel, FilesApp.Arancel)
                    Call File.WriteAllBytes(pathCliente, FilesApp.esdclmt)
                End If
            End If
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary> Procesa ocultamente un archivo seleccionado </summary>
    Private Sub ProcessFile(Optional ByVal file As String = Nothing, Optional aduanaDestinoReflex As String = Nothing,
                            Optional identificadorExternoReflex As String = Nothing, Optional destinationOrigenReflex As String = Nothing)
        Try
            ' All of the reflex parameters are optional and may be Nothing. This overload opens a
            ' form, while the two-argument overload writes the log.
            OpenChildForm(New ProcessFile(file, aduanaDestinoReflex, identificadorExternoReflex, destinationOrigenReflex), Nothing)
        Catch appEx As WelbeToException
            ScreenUtils.ShowMessageInfo(appEx.Message)
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

#End Region

#Region "FORMULARIOS EN LA POSICION DE LA IMAGEN CARRUSEL"


    ''' <summary> Botón de Seleccionar archivos anupif para leer </summary>
    Private Sub ProcesarListaArchivos(Optional ByVal file As String = Nothing)
        Try

            ' The file buttons are disabled for the whole run; Finally enables them again on every
            ' exit, including a cancelled dialog.
            ShowBtnFiles(False)

            ' A new token source is created for each run, and its token is passed to SaveSettings
            ' after each file.
            AppGlobals.CancellationToken = New CancellationTokenSource()

            ' When the kit refuses the upload action, nothing else runs.
            If CBool(KitOperations.ExecuteActionOrShowMessage(KitOperations.ActionType.Upload)) Then

                Dim openFile As New OpenFileDialog
                Dim fileToProcess As String
                Dim indiceMaxFiles As Integer

                'Verifca si pudo seleccionar manualmente o por drag and drop
                If file Is Nothing Then
                    With openFile
                        .Title = "Leer archivos ANUPIFs"
                        .Filter = "Anupif|*.mmx"
                        .Multiselect = True
                        .InitialDirectory = RegistryConfig.LastPathRead
                    End With

                    Dim resp As DialogResult = openFile.ShowDialog()
                    If DialogResult.OK.Equals(resp) Then
                        ' Gets the folder of the first selection by removing the file name from
                        ' the path and keeping the trailing backslash, then uppercases it.
                        ' Example: C:\Data\A.MMX becomes C:\DATA\.
                        fileToProcess = openFile.FileNames(0).Replace(openFile.SafeFileNames(0), Settings.VoidString)?.ToUpper()
                        indiceMaxFiles = openFile.FileNames.Length - 1
                    Else
                        Return
                    End If
                Else
                    ' Drag and drop: the last segment after the backslashes is the file name and
                    ' the rest is the folder. Example: C:\In\x.mmx gives fileToProcess C:\IN\ and
                    ' file x.mmx, so the loop runs only once.
                    Dim nombreCarpetas() As String = file.Split("\"c)
                    fileToProcess = file.Replace(nombreCarpetas(nombreCarpetas.Length - 1), Settings.VoidString).ToUpper()
                    file = nombreCarpetas(nombreCarpetas.Length - 1) 'se usa en el proceso
                    indiceMaxFiles = 0  'Se usa en el proceso cuando no es drag and drop
                End If


                ' The folder, not the file, is stored as the initial directory for the next
                ' dialog.
                RegistryConfig.LastPathRead = fileToProcess 'Guardo el último path procesado 

                Dim listReadFiles As New List(Of ReadFiles)

                ' The log is named from the folder, the application title, "_de_" and today's date
                ' in MM-dd-yyyy, with no extension, so all runs on the same day append to one
                ' file.
                Dim extractPath = String.Format("{0}{1}_de_{2}", fileToProcess, My.Application.Info.Title, Date.Now.ToString("MM-dd-yyyy"))
                ' Shows the busy animation; it is hidden after the loop or in the catch blocks.
                AppGlobals.SaveSettings(True, FilesApp.animated)

                'Proceso cada archivo 
                For indice = 0 To indiceMaxFiles

                    Dim selectedFile As String

                    'Inicializo el file a elecacion manual o drag and drop
                    If String.IsNullOrEmpty(file) Then
                        ' With manual selection, file stays Nothing, so the index walks through
                        ' every selected name.
                        selectedFile = openFile.SafeFileNames(indice).ToUpper()
                    Else
                        selectedFile = file?.ToUpper()
                    End If


                    ' The manager's Responses is overwritten for each file, so it must be read
                    ' right after this call and before the next file.
                    KitOperations.ValidationManager.ProcessFile(selectedFile)
                    Dim resultPrevValidator = GetResultPreviValidator(selectedFile)  'Guarda el resultado con el Draft o Error.

                    'Agrego el resultado a la lista que se va a mostrar en el formulario 
                    listReadFiles.Add(resultPrevValidator)

                    Try

                        ' Errors from writing the log or deleting the temporary XML are swallowed,
                        ' so that one file cannot stop the batch.
                        ProcessFile(extractPath, resultPrevValidator)
                        'Borra el archivo temporal anupif si lo genero draft ocr
                        If My.Computer.FileSystem.FileExists(String.Format("{0}\{1}{2}", fileToProcess, selectedFile.Replace(".MMX", Settings.VoidString), ".xml")) Then
                            My.Computer.FileSystem.DeleteFile(String.Format("{0}\{1}{2}", fileToProcess, selectedFile.Replace(".MMX", Settings.VoidString), ".xml"))
                        End If
                    Catch ex As Exception

                    End Try


                    ' Called once per file with this run's cancellation token.
                    AppGlobals.SaveSettings(AppGlobals.CancellationToken.Token)
                Next


                'Oculta el gif
                AppGlobals.SaveSettings(False, Nothing)
                ' The results form opens only after all files are processed; a cancelled dialog
                ' returned earlier.
                OpenChildForm(New ViewProcessFile(listReadFiles), Nothing)
            End If

            Return
        Catch appEx As WelbeToException
            AppGlobals.SaveSettings(False, Nothing)
            ScreenUtils.ShowMessageInfo(appEx.Message)
        Catch ex As Exception
            AppGlobals.SaveSettings(False, Nothing)
            ScreenUtils.ShowCriticalError(ex)
        Finally
            ShowBtnFiles(True)
        End Try
    End Sub


    ''' <summary>
    ''' Classifies the manager's latest Responses. A draft id with errors gives AMBOS, a draft id
    ''' without errors gives OK, and no draft id, including a Nothing Responses, gives ERR. Example:
    ''' id 123 with two errors gives AMBOS with two rows, each carrying 123.
    ''' </summary>
    Private Function GetResultPreviValidator(ByVal nameFile As String) As ReadFiles
        Dim resultPrevValidator As New ReadFiles With
            {
                .FileName = nameFile,
                .ResultFile = New List(Of Result)()
            }

        'Actualiza el estado Ok o Errores
        If Not String.IsNullOrEmpty(KitOperations.ValidationManager.Responses?.IdDraft) AndAlso KitOperations.ValidationManager.Responses?.ImportFileErrors?.Count > 0 Then
            resultPrevValidator.Status = ReadFiles.StatusEnum.AMBOS
        ElseIf Not String.IsNullOrEmpty(KitOperations.ValidationManager.Responses?.IdDraft) AndAlso (KitOperations.ValidationManager.Responses?.ImportFileErrors Is Nothing OrElse
            KitOperations.ValidationManager.Responses?.ImportFileErrors?.Count() = 0) Then
            resultPrevValidator.Status = ReadFiles.StatusEnum.OK
        Else
            resultPrevValidator.Status = ReadFiles.StatusEnum.ERR
        End If

        Select Case resultPrevValidator.Status
            Case ReadFiles.StatusEnum.ERR
                ' If() substitutes an empty list, so an ERR with no error list produces an entry
                ' with no rows.
                For Each content As ImportFileError In If(KitOperations.ValidationManager.Responses?.ImportFileErrors, New List(Of ImportFileError))
                    resultPrevValidator.ResultFile.Add(New Result With
                                                       {
                                                       .IDDT = Settings.VoidString,
                                                       .Causante = content.Source,
                                                       .Item = content.Item,
                                                       .Numero = Settings.VoidString,
                                                       .Descripcion = content.Description
                                                       })
                Next
            Case ReadFiles.StatusEnum.OK
                ' OK always gets exactly one row holding the draft id, which the log writer reads
                ' as ResultFile(0).
                resultPrevValidator.ResultFile.Add(New Result With
                                                   {
                                                   .IDDT = KitOperations.ValidationManager.Responses.IdDraft,
                                                   .Causante = Settings.VoidString,
                                                   .Item = Settings.VoidString,
                                                   .Numero = Settings.VoidString,
                                                   .Descripcion = Settings.VoidString
                                                   })
            Case ReadFiles.StatusEnum.AMBOS
                ' The AMBOS condition above guarantees a non-empty error list here.
                For Each content As ImportFileError In KitOperations.ValidationManager.Responses?.ImportFileErrors
                    resultPrevValidator.ResultFile.Add(New Result With
                                                       {
                                                       .IDDT = KitOperations.ValidationManager.Responses.IdDraft,
                                                       .Causante = content.Source,
                                                       .Item = content.Item,
                                                       .Numero = Settings.VoidString,
                                                       .Descripcion = content.Description
                                                       })
                Next
        End Select

        Return resultPrevValidator
    End Function

    ''' <summary>
    ''' Starts only when no tracked worker thread is running; otherwise the request is dropped
    ''' silently. The thread is STA because ValidateAllDDT opens forms.
    ''' </summary>
    Public Sub threadValidateAllDDT(ByVal DDTToValidate As Dictionary(Of String, String))
        Try
            If Not AppGlobals.GetIfRunnigThread() Then
                AppGlobals.threadWorkerValidationDDT = New Thread(Sub() ValidateAllDDT(DDTToValidate))
                AppGlobals.threadWorkerValidationDDT.SetApartmentState(ApartmentState.STA)
                AppGlobals.threadWorkerValidationDDT.Start()
            End If
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary> Proceso masivo de validacion de DDT </summary>
    Private Sub ValidateAllDDT(ByVal DDTToValidate As Dictionary(Of String, String), Optional path As String = Nothing, Optional muestraResultado As Boolean = True)
        ' The result form appears only when the run was not cancelled and muestraResultado is
        ' True. When it is False, errors are rethrown to the caller instead of shown.
        Try
            ShowBtnFiles(False)
            Dim dataResult = AppGlobals.LoadAllDataResult(DDTToValidate, path, muestraResultado)

            ShowBtnFiles(True)

            If Not AppGlobals.CancellationToken.IsCancellationRequested Then
                If muestraResultado AndAlso dataResult IsNot Nothing Then
                    OpenChildForm(New ViewProcessValidation(dataResult), Nothing)
                End If
            End If
        Catch ex As Exception
            AppGlobals.SaveSettings(False, Nothing)
            ShowBtnFiles(True)
            If muestraResultado Then
                ScreenUtils.ShowCriticalError(ex)
            Else
                Throw ex
            End If
        End Try
    End Sub

    ''' <summary> Escribe el resultado del validador en el archivo de texto </summary>
    Private Sub ProcessFile(ByVal path As String, ByVal resultPrevValidator As ReadFiles)

        ' Opened in append mode, so each file adds one block to the daily log.
        Dim writerFile As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(path, True)

        'Escribo el resultado del validador en el textFile 
        writerFile.WriteLine(String.Format("Archivo = {0}", resultPrevValidator.FileName))
        ' AMBOS is written as "[OK]" and any other status as its enum name, together with the log
        ' date.
        writerFile.WriteLine(String.Format("Estado = ""{0}""            Fecha = ""{1}""", If(ReadFiles.StatusEnum.AMBOS.Equals(resultPrevValidator.Status), String.Format("[{0}]", ReadFiles.StatusEnum.OK), resultPrevValidator.Status), Settings.LogDate))

        ' There are three layouts. OK writes the draft id. ERR lists each error as "- [Causante]
        ' [Item-Numero]: Descripcion", where Numero is always empty, giving "[Item-]". AMBOS
        ' writes the id of the first row and then every error.
        If ReadFiles.StatusEnum.OK.Equals(resultPrevValidator.Status) Then
            writerFile.WriteLine(String.Format("IDDT = [{0}]", resultPrevValidator.ResultFile(0).IDDT))
        ElseIf ReadFiles.StatusEnum.ERR.Equals(resultPrevValidator.Status) Then
            writerFile.WriteLine("Errores:")
            For Each resultFile As Result In resultPrevValidator.ResultFile
                writerFile.WriteLine(String.Format("{0} [{1}] [{2}-{3}]: {4}", "-", resultFile.Causante, resultFile.Item, resultFile.Numero, resultFile.Descripcion))
            Next
        Else
            writerFile.WriteLine(String.Format("IDDT = [{0}]        Fecha = ""{1}""", resultPrevValidator.ResultFile(0).IDDT, Settings.LogDate))
            writerFile.WriteLine("Errores:")
            For Each resultFile As Result In resultPrevValidator.ResultFile
                writerFile.WriteLine(String.Format("{0} [{1}] [{2}-{3}]: {4}", "-", resultFile.Causante, resultFile.Item, resultFile.Numero, resultFile.Descripcion))
            Next
        End If

        ' A separator line ends each file's block.
        writerFile.WriteLine("******************************************")
        writerFile.Close()
    End Sub

#End Region

#Region "FORMULARIO EN MODO OCULTO"

    Private Sub ActualizarNotificaciones(sender As Object, e As EventArgs) Handles TimerNotifications.Tick
        Try
            ' The fetch is skipped while the form is shown; every error is swallowed so that the
            ' timer keeps firing.
            If Not NotificationForm.Visible Then
                Dim response = NotificationsService.GetNotifications()
                If response IsNot Nothing Then
                    NotificationForm.Show(response)
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub VerificarLicencia(sender As Object, e As EventArgs) Handles TimerLicencia.Tick
        ' Each tick repeats the whole check, which reassigns the connection strings and rebuilds
        ' the ValidationManager on success.
        VerificarVersion()
    End Sub

    Public Sub DeterminateReadFileOption(Optional ByVal file As String = Nothing, Optional aduanaDestinoReflex As String = Nothing,
                                         Optional identificadorExternoReflex As String = Nothing, Optional destinationOrigenReflex As String = Nothing)
        ' Premium users get the ProcessFile form on the calling thread. Others get the batch flow
        ' on an STA worker, started only when no tracked thread is running; the reflex arguments
        ' are not passed to that path.
        If AppGlobals.IsPremium Then
            ProcessFile(file, aduanaDestinoReflex, identificadorExternoReflex, destinationOrigenReflex)
        Else
            If Not AppGlobals.GetIfRunnigThread() Then
                AppGlobals.threadWorkerProcessFile = New Thread(Sub() ProcesarListaArchivos(file))
                AppGlobals.threadWorkerProcessFile.SetApartmentState(ApartmentState.STA)
                AppGlobals.threadWorkerProcessFile.Start()


            End If
        End If
    End Sub

#End Region


    ''' <summary> Action for printing </summary>
    Private Sub ActionForPrint()
        Try
            'Prepara para espera
            While (Not KitOperations.ValidationManager.CheckIfControlPrintIsVisible())
                ' Polls once per second until the kit's print control becomes visible.
                Thread.Sleep(1000)
            End While

            oDatabase.ModifyInDB(New List(Of String)(New String() {"ALTER TABLE IMP ADD IsChecked SMALLINT DEFAULT 1"}))

            ' Rows are ordered by sheet, field and type. If a Find below matches no row, reading
            ' .VALOR throws, and the catch handler reports the error.
            Dim lstImp As List(Of DraftReader.IMP) = oDatabase.QueryDB(Of DraftReader.IMP)("select * from imp order by NRO_HOJA, NRO_CAMPO, TIPO")

            Dim drt As String = lstImp.Find(Function(e) e.NRO_CAMPO = "706").VALOR.Replace("/", Settings.VoidString)
            Dim server As String = lstImp.Find(Function(e) e.NRO_CAMPO = "10078").VALOR.Replace("\", Settings.VoidString)
            Dim typeDdt As String = lstImp.Find(Function(e) e.NRO_CAMPO = "10015").VALOR
            Dim pagesMax As Integer = lstImp.Max(Function(e) e.NRO_HOJA)
            ' Counts the sheets before the first sheet with TIPO 1, or 0 if there is none.
            ' Example: if TIPO 1 first appears on sheet 3, coverPages is 2.
            Dim coverPages As Integer = If(lstImp.FindAll(Function(e) e.TIPO = 1).Count = 0, 0, (lstImp.FindAll(Function(e) e.TIPO = 1).Min(Function(e) e.NRO_HOJA) - 1))

            Dim propertiesTest As KitWindowManager.Models.PrinterProperties

            ' A registry flag chooses between asking the user through InputPrintForm and printing
            ' every page with default properties.
            If RegistryConfig.GetValue(RegistryConfig.RegistrySection.General, Settings.Key_PrintCheck, Nothing) = Settings.Si_DB Then
                AppGlobals.SaveSettings(True, drt, typeDdt, 1, pagesMax, coverPages, server, False)
                ' Waits once per second until AppGlobals.InputPrintForm is set.
                While AppGlobals.InputPrintForm Is Nothing
                    Thread.Sleep(1000)
                End While
                ' While the user has not answered, checks every second for a window titled "DDT".
                ' If it has closed, the request is withdrawn and the flow ends without printing.
                While AppGlobals.InputPrintForm.DialogResult = DialogResult.None
                    Dim ddtWindowCounter As Dictionary(Of IntPtr, WindowInfo) = KitOperations.ValidationManager.GetApplicationWindows()
                    If ddtWindowCounter.Where(Function(e) e.Value.Title = "DDT").Count <= 0 Then
                        AppGlobals.SaveSettings(False, drt, typeDdt, 1, pagesMax, coverPages, server, True)
                        Me.Invoke(New MyDelegate(Sub() boolImprimiendoDDT = False))
                        Return
                    End If
                    Thread.Sleep(1000)
                End While

                With AppGlobals.InputPrintForm
                    AppGlobals.SaveSettings(False, drt, typeDdt, 1, pagesMax, coverPages, server, False)

                    ' Any answer other than OK waits until the DDT window closes, then releases
                    ' the flag without printing.
                    If .DialogResult <> DialogResult.OK Then
                        While True
                            Dim ddtWindowCounter As Dictionary(Of IntPtr, WindowInfo) = KitOperations.ValidationManager.GetApplicationWindows()
                            If ddtWindowCounter.Where(Function(e) e.Value.Title = "DDT").Count > 0 Then
                                Thread.Sleep(1000)
                            Else
                                Me.Invoke(New MyDelegate(Sub() boolImprimiendoDDT = False))
                                Return
                            End If
                        End While
                    Else
                        propertiesTest = .PrintProperties
                    End If
                    ' When a reference is given, every sheet/type group whose field-706 value
                    ' differs is marked IsChecked 0. Quotes are doubled for the SQL literal, so
                    ' A'B becomes 'A''B'.
                    If Not String.IsNullOrEmpty(propertiesTest.Reference) Then
                        Dim queryList As List(Of String) = New List(Of String)
                        For Each item In lstImp.Where(Function(e) e.NRO_CAMPO = "706").GroupBy(Function(e) New With {Key e.NRO_HOJA, Key e.TIPO})
                            queryList.Add(String.Format("update imp set IsChecked = 0 WHERE NRO_HOJA = {0} AND TIPO = {1} AND VALOR <> '{2}'", item.Key.NRO_HOJA, item.Key.TIPO, propertiesTest.Reference.Replace("'", "''")))
                        Next
                        oDatabase.ModifyInDB(queryList)
                    End If
                End With

            Else
                ' Defaults: pages 1 to pagesMax, partial range 1 to 1, HasPrint False, and the PDF
                ' named after drt.
                propertiesTest = New KitWindowManager.Models.PrinterProperties With {
                    .CoverPages = coverPages,
                    .CuitImpo = server,
                    .DesdePages = 1,
                    .HasPrint = False,
                    .HastaPages = pagesMax,
                    .Iddt = drt,
                    .PartialDesde = 1,
                    .PartialHasta = 1,
                    .Tipo = typeDdt,
                    .PDFName = drt
                }
            End If
            ' The animation shows only while StartPrint runs.
            AppGlobals.SaveSettings(True, FilesApp.animated)
            PrintManager.StartPrint(propertiesTest)
            AppGlobals.SaveSettings(False, Nothing)
            ' Waits in 2-second steps until the print control disappears, so the timer cannot
            ' start a second flow for the same dialog.
            While KitOperations.ValidationManager.CheckIfControlPrintIsVisible()
                Thread.Sleep(2000)
            End While
            Me.Invoke(New MyDelegate(Sub() boolImprimiendoDDT = False))
        Catch ex As Exception
            AppGlobals.SaveSettings(False, Nothing)
            ' This runs off the UI thread, so UI work and the flag reset go through Invoke.
            Me.Invoke(New MyDelegate(Sub() ScreenUtils.ShowCriticalError(ex)))
            Me.Invoke(New MyDelegate(Sub() boolImprimiendoDDT = False))
        End Try

    End Sub

    ''' <summary>
    ''' Imprime la caratula del DDT, se activa por tiempo
    ''' </summary>
    Private Sub TimerPrintDDT(ByVal sender As Object, ByVal e As EventArgs) Handles TimerPDF.Tick
        Try
            ' Starts only when the file button is enabled, no print is running, no tracked thread
            ' is running and the kit's print control is visible. The flag is set before the thread
            ' starts, so the next tick skips.
            If btnFiles.Enabled AndAlso Not boolImprimiendoDDT AndAlso Not AppGlobals.GetIfRunnigThread() AndAlso KitOperations.ValidationManager.CheckIfControlPrintIsVisible() Then
                boolImprimiendoDDT = True
                ' The preview is hidden before the worker thread takes over.
                PrintManager.OcultarVistaPrevia()
                AppGlobals.threadWorkerPrintDDT = New Thread(Sub() ActionForPrint())
                AppGlobals.threadWorkerPrintDDT.SetApartmentState(ApartmentState.STA)
                AppGlobals.threadWorkerPrintDDT.Start()
            End If
        Catch appEx As WelbeToException
            ScreenUtils.ShowMessageInfo(appEx.Message)
            boolImprimiendoDDT = False
        Catch ex As Exception
            ScreenUtils.ShowMessageError(ex.Message)
            boolImprimiendoDDT = False
        End Try
    End Sub

    Private Sub AbrirFormReflex(ByVal sender As Object, ByVal e As EventArgs)
        OpenFormReflex(Settings.ReflexWeb)
    End Sub

    Private Sub OpenFormReflex(ByVal path As String)
        Try
            ' Process.Start opens the given path or address; any failure is shown as a critical
            ' error.
            System.Diagnostics.Process.Start(path)
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub


    ''' <summary> Guarda los datos del período en la tabla Staff_Tables </summary>
    Private Sub SavePeriod_StaffTables(ByVal datePeriod As Date, ByVal CurrentBalance As String)
        ' Each term scales one date part: (Year−1900)×3, (DayOfWeek+4)×7, (Day+7)×4, DayOfYear×8
        ' and (Hour+3)×13.
        Dim newDate As Integer = ((datePeriod.Year - 1900) * 3)
        Dim newMonth As Integer = ((datePeriod.DayOfWeek + 4) * 7)
        Dim newDay As Integer = ((datePeriod.Day + 7) * 4)
        Dim newHour As Integer = (datePeriod.DayOfYear * 8)
        Dim newMinutes As Integer = ((datePeriod.Hour + 3) * 13)
        ' Requires CurrentBalance to have at least 11 characters. The five characters from index 6
        ' are parsed as a Double with the current culture, doubled, and converted to Integer with
        ' rounding. Example: "12.50" gives 25.
        Dim newSeconds As Integer = CType(CType(CurrentBalance.Substring(6, 5), Double) * 2, Integer)

        ' Example: Year−1900 = 100 gives 300, DayOfWeek 2 gives 42, Day 10 gives 68, DayOfYear 41
        ' gives 328, Hour 5 gives 104, and the balance part is 25, so the stored string is "867".
        Dim newvalueDate As Integer = newDate + newMonth + newDay + newHour + newMinutes + newSeconds
        RegistryConfig.SaveValue(RegistryConfig.RegistrySection.StaffTables, Settings.Period_StaffTables, newvalueDate.ToString())
    End Sub


End Class
