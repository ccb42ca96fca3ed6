' A form that checks declaration files and saves the valid ones to the database. The files come
' either from a path given to the constructor or from a file dialog. Files are processed one after
' another: the accept handler awaits one background task per file, and that task runs a fixed
' sequence of checks on the shared LeeArchivoInterfaz reader, reporting progress through SetBarr.
' Each file's outcome, either the saved IDDT or its sorted error list, is added to rdfile, which
' is then opened in ViewProcessFile. The shared CancellationTokenSource is tested between steps,
' so the cancel button stops the current file at its next check.
#Region "Imports"

Imports FontAwesome
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.IO
Imports System.Deployment
Imports WelbeTo.Services
Imports WelbeTo.Logging
Imports DraftReader
Imports WelbeTo.UserSettings
#End Region

Public Class ProcessFile
#Region "Declaracion de Variables"

    ''' <summary>
    ''' Variable que contiene el resultado de la lectura del archivo
    ''' </summary>
    Public rdfile As New List(Of ReadFiles)
    ''' <summary>
    ''' Clase de Lectura de Archivos
    ''' </summary>
    Private ReadFile As New LeeArchivoInterfaz
    ''' <summary>
    ''' Shared by the cancel button on the UI thread and ProcessFile on the worker thread. The
    ''' accept handler replaces it with a new one when the previous run was cancelled.
    ''' </summary>
    Private ct As New System.Threading.CancellationTokenSource
    Private ReadOnly lvwColumnSorter As ListViewColumnSorter
    Private _pDirectorio As String
    Private _pdestinationOrigenReflex As String
    Private _pAduanaDestinoReflex As String
    Private _pIdentificadorExternoReflex As String
    ''' <summary>
    ''' Filled by btnAceptar_Click before any file is processed, then passed to
    ''' VerificarDestinacion.
    ''' </summary>
    Private _destinationOrgDDT As String
    Private _destinationOrgBUR As String
    Private _databasereflex As Database

#End Region

#Region "Constructores & Destructores"

    ''' <summary>
    ''' Constructor del Formulario
    ''' </summary>
    Public Sub New(ByVal pfile As String, pAduanaDestinoReflex As String, pIdentificadorExternoReflex As String,
                   ByVal pdestinationOrigenReflex As String)
        InitializeComponent()

        ' Create an instance of a ListView column sorter and assign it 
        ' to the ListView control.
        lvwColumnSorter = New ListViewColumnSorter(lvFiles)

        ' Holds a full file path, not only a directory, because the Load handler splits off its
        ' last segment as the file name. A non-empty value also makes the form start processing on
        ' its own when shown.
        _pDirectorio = pfile
        _pdestinationOrigenReflex = pdestinationOrigenReflex
        _pAduanaDestinoReflex = pAduanaDestinoReflex
        _pIdentificadorExternoReflex = pIdentificadorExternoReflex

        ' Used only to look up the selected DDT row in btnAceptar_Click.
        _databasereflex = New Database(AppGlobals.ConectionString, LogUtils.Logger(GetType(ProcessFile)))
    End Sub


#End Region

#Region "Metodos y Funcion"

    Private Sub ProcessFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Dim sDirectory As String
            If Not String.IsNullOrEmpty(_pDirectorio) Then
                Dim arrDir As String() = _pDirectorio.Split(IO.Path.DirectorySeparatorChar)
                ' Keeps the trailing separator, because later code joins the directory and file
                ' name with no separator. Example: "C:\In\f1" gives directory "C:\In\" and item
                ' "F1".
                sDirectory = _pDirectorio.Replace(arrDir(arrDir.Length - 1), "")
                ' The last path segment, uppercased, becomes the only list entry; the empty
                ' subitem fills the second column.
                Dim listFile As New ListViewItem(UCase(arrDir(arrDir.Length - 1)))

                listFile.SubItems.Add("")
                lvFiles.Items.Add(listFile)
                btnAceptar.Enabled = True
            Else
                ' With no path given, the directory comes from ObtenerDirectorio and the list
                ' stays empty until files are picked in the dialog.
                sDirectory = ObtenerDirectorio()
            End If

            lblDescDirectorio.Text = sDirectory

        Catch ex As WelbeToException
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shown fires after Load, so the list and the directory label are already filled when the
    ''' automatic run starts.
    ''' </summary>
    Private Sub Form2_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Not String.IsNullOrEmpty(_pDirectorio) Then
            btnAceptar_Click(Nothing, EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Esta funcion se encarga de realizar las validaciones de Datos y  Grabarlos
    ''' </summary>
    ''' <param name="pfile">Variable que contiene el File que se va a revisar</param>
    Private Function AsyncOp(ByVal pfile As String) As Task(Of Boolean)
        ' Runs ProcessFile on a thread-pool thread so the form stays responsive; this is why its
        ' progress and button updates go through Invoke.
        Return Task.Factory.StartNew(Function() ProcessFile(pfile))
    End Function

    ''' <summary>
    ''' Returns True only when the declaration was saved. Any failed step throws WelbeToException,
    ''' and its catch records the errors.
    ''' </summary>
    Private Function ProcessFile(pfile As String) As Boolean

        Try
            SetBarr("Validando Datos del Archivo...")
            ReadFile.Read(lblDescDirectorio.Text & pfile)

            ' Any error from reading, or a cancel, stops the file before the table checks.
            If ReadFile.ListOfErrors.Count > 0 Or ct.IsCancellationRequested Then Throw New WelbeToException

            SetBarr("Verificando Tablas...")
            ' VerificaTablas, VerificarCampos and VerificarDatos return a Boolean, and False stops
            ' at once. The checks from VerificarDestinacion to VerificarIngresosBrutos are not
            ' tested one by one; their errors build up in ListOfErrors and are first tested after
            ' VerificarIngresosBrutos.
            If Not ReadFile.VerificaTablas Or ct.IsCancellationRequested Then
                Throw New WelbeToException
            End If

            SetBarr("Verificando Campos del Archivo...")
            If Not ReadFile.VerificarCampos Or ct.IsCancellationRequested Then
                Throw New WelbeToException
            End If

            SetBarr("Verificando Datos...")
            If Not ReadFile.VerificarDatos Or ct.IsCancellationRequested Then
                Throw New WelbeToException
            End If

            ' When an origin destination was passed in, the reader's AddErrorIsRequiredInGenGea
            ' flag is turned off before the destination and item checks.
            If Not String.IsNullOrEmpty(_pdestinationOrigenReflex) Then
                ReadFile.AddErrorIsRequiredInGenGea = False
            End If

            SetBarr("Verificando Datos de la Destinación...")
            ' Uses the DDT and office values set in btnAceptar_Click, so this method depends on
            ' that handler having run first.
            ReadFile.VerificarDestinacion(_destinationOrgDDT, _destinationOrgBUR, _pIdentificadorExternoReflex)

            If ct.IsCancellationRequested Then Throw New WelbeToException
            ReadFile.VerificarInfoComplementaria()

            If ct.IsCancellationRequested Then Throw New WelbeToException
            ReadFile.VerificarTerceros()

            If ct.IsCancellationRequested Then Throw New WelbeToException
            ReadFile.VerificarBultos()

            If ct.IsCancellationRequested Then Throw New WelbeToException
            ReadFile.VerificarDocumentos()

            If ct.IsCancellationRequested Then Throw New WelbeToException
            ReadFile.VerificarIngresosBrutos()

            If ReadFile.ListOfErrors.Count > 0 Or ct.IsCancellationRequested Then Throw New WelbeToException
            ReadFile.VerificarCCM()

            If ReadFile.ListOfErrors.Count > 0 Or ct.IsCancellationRequested Then Throw New WelbeToException
            ReadFile.VerificarDCM()

            If ReadFile.ListOfErrors.Count > 0 Or ct.IsCancellationRequested Then Throw New WelbeToException
            ' Errors from the per-item checks also build up, and only the count test after the
            ' loop blocks the save. Cancellation is tested between every item step.
            Dim listitem = ReadFile.ItemsToVerify()
            For Each iniitem In listitem
                SetBarr(String.Format("Verificando Datos del Item {0}...", iniitem.ItemNumber))
                ReadFile.VerificarDatosItem(iniitem, _pdestinationOrigenReflex)

                If ct.IsCancellationRequested Then Throw New WelbeToException
                ReadFile.VerificarCCM(iniitem)

                If ct.IsCancellationRequested Then Throw New WelbeToException
                ReadFile.VerificarInfoComplementaria(iniitem)

                If ct.IsCancellationRequested Then Throw New WelbeToException
                ReadFile.VerificarVentajas(iniitem)

                If ct.IsCancellationRequested Then Throw New WelbeToException
                ReadFile.VerificarDocumentos(iniitem)

                If ct.IsCancellationRequested Then Throw New WelbeToException
                ReadFile.VerificarSubitems(iniitem)

                If ct.IsCancellationRequested Then Throw New WelbeToException
                ReadFile.VerificarCancelaciones(iniitem)

                If ct.IsCancellationRequested Then Throw New WelbeToException
            Next

            If ReadFile.ListOfErrors.Count > 0 Or ct.IsCancellationRequested Then Throw New WelbeToException

            SetBarr("Guardando en la base de datos...")
            ' Saving can add its own errors. They are tested right after, and then the file is
            ' reported as an error instead of being renamed.
            ReadFile.SaveInDatabase()

            If ReadFile.ListOfErrors.Count = 0 Then
                Dim estado = ReadFiles.StatusEnum.OK
                Try
                    ' On success the file ending in ExtensionArchivoASP is renamed to end in
                    ' ExtensionArchivo. Any existing file with the target name is deleted first so
                    ' the rename does not clash with it.
                    If IO.File.Exists(lblDescDirectorio.Text & pfile.Replace(ExtensionArchivoASP, ExtensionArchivo)) Then
                        IO.File.Delete(lblDescDirectorio.Text & pfile.Replace(ExtensionArchivoASP, ExtensionArchivo))
                    End If

                    If IO.File.Exists(lblDescDirectorio.Text & pfile) Then
                        My.Computer.FileSystem.RenameFile(lblDescDirectorio.Text & pfile,
                                                          pfile.Replace(ExtensionArchivoASP, ExtensionArchivo))
                    End If
                Catch ex As Exception
                    ' The declaration is already saved at this point, so a rename failure only
                    ' marks the result ERR. The result still carries the IDDT, and the method
                    ' still returns True.
                    estado = ReadFiles.StatusEnum.ERR
                    ShowCriticalError(ex)
                End Try

                rdfile.Add(New ReadFiles With {.FileName = pfile,
                           .ResultFile = New List(Of Result) From {
                               New Result With {.IDDT = ReadFile.IDDT}},
                           .Status = estado})

                InfoService.RegistrarUso(Uso_Functions.CARGA_PREMIUM,
                                         String.Format("Declaracion Guardada {0}", ReadFile.IDDT))

                Return True
            Else
                ProcesarArchivo(pfile)
                Return False
            End If
        Catch ex As WelbeToException
            ' When the stop came from a cancel, or from a Boolean check that recorded no errors,
            ' nothing is added to rdfile for this file.
            If ReadFile.ListOfErrors.Count > 0 Then ProcesarArchivo(pfile)
            Return False
        Catch ex As Exception
            ShowCriticalError(ex)
            Return False
        Finally
            ' Runs on the worker thread after every file, so control changes go through Invoke. It
            ' hides the cancel button, re-enables file selection and disables accept.
            SetBarr(String.Empty)
            If Me.InvokeRequired Then
                Invoke(New SetPropertyThreadSafeDelegate(Sub() btnCancel.Visible = False))
                Invoke(New SetPropertyThreadSafeDelegate(Sub() btnSelectDespacho.Enabled = True))
                Invoke(New SetPropertyThreadSafeDelegate(Sub() btnAceptar.Enabled = False))
            Else
                btnCancel.Visible = False
                btnSelectDespacho.Enabled = True
                btnAceptar.Enabled = False
            End If
        End Try
    End Function

    ''' <summary>
    ''' Turns the reader's errors, ordered by Item, into one ERR entry for the file. It adds nothing
    ''' when the error list is empty.
    ''' </summary>
    Private Sub ProcesarArchivo(pfile As String)
        If ReadFile.ListOfErrors.Count > 0 Then

            Dim lec = (From d In ReadFile.ListOfErrors
                    Order By d.Item).ToList

            Dim lstResult As New List(Of Result)
            For i As Integer = 0 To lec.Count - 1
                lstResult.Add(New Result() With
                              {
                                  .Causante = lec(i).Causante,
                                  .Item = lec(i).Item,
                                  .Descripcion = lec(i).Descripcion
                              })
            Next

            rdfile.Add(New ReadFiles With {.FileName = pfile,
                                           .ResultFile = lstResult,
                                           .Status = ReadFiles.StatusEnum.ERR})

        End If
    End Sub

    ''' <summary>
    ''' Sub que se usa para sacar escribir mensajes en la barra de progreso
    ''' </summary>
    ''' <param name="pString">Descripcion del mensaje</param>
    Public Sub SetBarr(ByVal pString As String)
            ' Called from the worker thread, it re-invokes itself on the UI thread. An empty
            ' string hides the progress bar, as the Finally block in ProcessFile does.
            If Me.InvokeRequired Then
                Invoke(New SetPropertyThreadSafeDelegate(Sub() SetBarr(pString)))
            Else
                lblProgressBar.Text = pString
                ProgressBar.Visible = Not String.IsNullOrEmpty(pString)
                Refresh()

            End If
        End Sub

    Private Async Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Try
            ' Results from an earlier run are dropped, so the results view shows only this run.
            rdfile.Clear()

            ' Does nothing unless files are listed and the user has CARGA_PREMIUM access.
            If lvFiles.Items.Count > 0 AndAlso CBool(UserAccess(UserSystemSettings.AccessTypeEnum.CARGA_PREMIUM)) Then

                Dim sDDT As String = DestinationOrigen.GetSelectedDDT

                If Not sDDT Is Nothing AndAlso Not String.IsNullOrEmpty(sDDT) Then
                    ' The first matching DDT row supplies both the destination DDT and the office
                    ' codes.
                    Dim rep = _databasereflex.QueryDB(Of DraftReader.DDT)(
                        String.Format(FILTER_DDT, sDDT))
                    _destinationOrgDDT = rep(0).CDDTAGR
                    _destinationOrgBUR = rep(0).CDDTBUR
                Else
                    ' With no DDT selected, the connected office is used and the DDT is left
                    ' empty.
                    _destinationOrgBUR = DestinationOrigen.GetConnectedBur()
                    _destinationOrgDDT = ""
                End If

                ' A destination office given to the constructor overrides the office from either
                ' branch.
                If Not String.IsNullOrEmpty(_pAduanaDestinoReflex) Then
                    _destinationOrgBUR = _pAduanaDestinoReflex
                End If

                ' A cancel ends only the run it was pressed in, so each run starts with a fresh token.
                If ct.IsCancellationRequested Then
                    ct.Dispose()
                    ct = New System.Threading.CancellationTokenSource
                End If

                Activate()
                Dim tasks As New List(Of Task)
                For Each file As ListViewItem In lvFiles.Items
                    ' Mid from position Length-3 gives the last four characters. Example: "F1" is
                    ' shorter than five characters, so it becomes "F1" & ExtensionArchivoASP. The
                    ' list entry itself keeps the new text.
                    If file.Text.Length < 5 OrElse Mid(file.Text, file.Text.Length - 3) <> ExtensionArchivoASP Then file.Text &= ExtensionArchivoASP
                    ' A listed file that does not exist is skipped and gets no result entry.
                    If Not IO.File.Exists(lblDescDirectorio.Text & file.Text) Then Continue For

                    If Not String.IsNullOrEmpty(lblDescDirectorio.Text) Then
                        RecorridoArchivo = lblDescDirectorio.Text
                    End If

                    btnCancel.Visible = True
                    btnSelectDespacho.Enabled = False
                    btnAceptar.Enabled = False

                    ' Awaiting inside the loop keeps files sequential, so two tasks never use the
                    ' shared ReadFile at once.
                    Await AsyncOp(file.Text)
                Next

                ' The results view opens only if at least one file produced an entry.
                If Me.rdfile.Count > 0 Then

                    My.Forms.Main.OpenChildForm(New ViewProcessFile(Me.rdfile), Nothing)

                End If

            End If
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnSelectDespacho_Click(sender As Object, e As EventArgs) Handles btnSelectDespacho.Click

        ' Opens in the current directory, and the chosen folder replaces it for the next run.
        OpenFileDialog1.InitialDirectory = lblDescDirectorio.Text
        OpenFileDialog1.FileName = Nothing
        OpenFileDialog1.Filter = LineasGeneraleBasico
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            lvFiles.Items.Clear()
            ' Full path minus the file name, with the trailing separator. Example:
            ' "C:\In\a.x" gives "C:\In\".
            lblDescDirectorio.Text = Mid(OpenFileDialog1.FileName, 1, OpenFileDialog1.FileName.Length - OpenFileDialog1.SafeFileName.Length)
            For Each sFile As String In OpenFileDialog1.FileNames
                ' The directory prefix is removed before the name is uppercased.
                Dim listFile As New ListViewItem(UCase(sFile.Replace(lblDescDirectorio.Text, "")))
                listFile.SubItems.Add("")
                lvFiles.Items.Add(listFile)
            Next
            btnAceptar.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Cancel only sets the token. ProcessFile notices it at its next check, so the reader step
    ''' already running finishes first.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        If ct IsNot Nothing Then
            ct.Cancel()
        End If
    End Sub

#End Region
End Class
