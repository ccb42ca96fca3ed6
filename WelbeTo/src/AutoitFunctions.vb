' Drives a separate Windows desktop application, called the kit in the code, by posting menu
' command numbers to its main window, waiting for its dialogs by title, typing into text boxes and
' clicking buttons through AutoIt and AutomationLib. The main window's title is read as state: any
' "-" means a user is connected, and a third "-" segment names the selected DDT. mainHandle, ct,
' DDT and the est* flags are shared fields that the public entry points set before the private
' helpers read them, so calls on one instance must not overlap. ValidateIDDT chains selection,
' ValidateIB, ValidateItems, ValidateBULTOS and FinishTreatment, and returns one ReadFiles
' summary.
Imports AutoIt
Imports System.Collections
Imports System.Threading
Imports System.Text
Imports System.Windows.Forms
Imports DraftReader
Imports AutomationLib

''' <summary>
''' Keeps window handles and validation flags per instance with no locking, so one instance runs one
''' sequence of kit operations at a time.
''' </summary>
Public Class AutoitFunctions

#Region "Constantes"

    ''' <summary>
    ''' Titles are matched by AutoIt, whose default matching compares the start of a title, so "SIM
    ''' Versión" still finds the main window after connecting adds " - " segments to its title.
    ''' </summary>
    Private _mainAppTitle As String = "SIM Versión"
    Private _ingresoTitle As String = "Ingreso"
    Private _consultaDeclaracionesTitle As String = "Consulta de las declaraciones"
    Private Const msjAdvertencia As String = "Mensaje de Advertencia"
    Private Const loginTitle As String = "Conexión con clave fiscal"
    Private Const msgDeclarante As String = "Mensaje al declarante"
    Private Const uploadFilesTitle As String = "Carga de un despacho"
    Private Const errFilesProccessTitle As String = "Errores Producidos en el Proceso"
    Private Const messageTitle As String = "Lectura de Archivos"
    Private Const selectDeclarationTitle As String = "Declaraciones ingresadas para modificar"
    Private Const removeDeclarationTitle As String = "Declaraciones ingresadas para suprimir"
    Private Const declarationTitle As String = "Declaración Detallada"
    Private Const declarationWarning As String = "Confirmación :"
    Private Const declarationSummary As String = "Resumen para declaración"
    Private Const validationTitle As String = "Validación Total de Items"
    Private Const errValidationTitle As String = "Errores - Validación Total de Items"
    Private Const ibTitle As String = "Ingresos Brutos"
    Private Const bulTitle As String = "Manifiesto/Medio de transporte - Bultos"
    Private Const presupTitle As String = "Presupuesto Caratula"
    Private Const itmTitle As String = "Item"
    Private Const listTitle As String = "Lista Desplegable"
    Private Const msgMaria As String = "Sistema Informático MARIA"

    Private _printTitle As String = "Impresiones"
    ''' <summary>
    ''' ThunderRT6 classes are Visual Basic 6 runtime controls. #32770 is the standard Windows
    ''' dialog class, which the code uses to find message boxes.
    ''' </summary>
    Private _CommandButtonClass As String = "ThunderRT6CommandButton"
    Private Const FormChildClass As String = "ThunderRT6FormDC"
    Private Const GenericButtonClass As String = "#32770"
    Private _ListViewControlClass As String = "ListView20WndClass"
    Private Const ButtonClass As String = "Button"
    Private Const TextBoxClass As String = "ThunderRT6TextBox"
    Private Const EditClass As String = "Edit"
    Private Const StaticClass As String = "Static"
    ''' <summary>
    ''' AutoIt control queries that pick frames of the validation window by instance. ValidateItems
    ''' and ValidateDOCUMENTOS read the first frame's text as the current item header, and the
    ''' second frame is passed to the progress form.
    ''' </summary>
    Private Const VTFrame As String = "[CLASS:ThunderRT6Frame; INSTANCE:2]"
    Private Const VTFrameDocs As String = "[CLASS:ThunderRT6Frame; INSTANCE:1]"
    ''' <summary>
    ''' Captions include the "&amp;" that marks the access key, because AutoIt matches TEXT against
    ''' the caption as stored. Standard dialog buttons are looked up first as "Aceptar" and then as
    ''' "OK".
    ''' </summary>
    Private Const AcceptAmperButtonText As String = "&Aceptar"
    Private Const AcceptSPAButtonText As String = "Aceptar"
    Private Const AcceptENGButtonText As String = "OK"
    Private Const CancelButtonText As String = "&Cancelar"
    Private Const ExitButtonText As String = "&Salir"
    Private Const NoAmperButtonText As String = "&No"
    Private Const OkButtonText As String = "&Ok"
    Private Const IBOkButtonText As String = "OK"
    Private Const VTOkButton As String = "&Validar Items"
    Private Const ConfirmDeclarantButtonText As String = "OK"
    Private Const RTKContinueAmperButton As String = "&Continuar"
    Private Const DOCSigButton As String = "Si&guiente   >>"
    Private _ImprimirButtonText As String = "&Imprimir"
    Private _ImprimirExitButtonText As String = ExitButtonText

    ''' <summary>
    ''' Timeout is in milliseconds and limits the title polls in IMustSelectDDT and DisconectUser.
    ''' SleepingTime is the pause in milliseconds given to the kit after most actions. QantofClicks
    ''' limits ControlClick retries and QantofIntentsInDocuments limits the "Siguiente" clicks per
    ''' page.
    ''' </summary>
    Private Const Timeout As Integer = 20000
    Private Const SleepingTime = 3500
    Private Const QantofClicks = 20
    Private Const QantofIntentsInDocuments = 5
    '--------------------------
    'ITEMS del Menú
    '--------------------------
    Private Const ItemConexionTarjeta As Integer = 2
    ''' <summary>
    ''' Command identifiers posted with PostCommandMessage to the main window to open menu entries.
    ''' ItemDesconexion also serves as the poll limit in WaitKitWindowsExists.
    ''' </summary>
    Private Const ItemDesconexion As Integer = 10
    Private Const ItemLecturaArchivo As Integer = 14
    Private Const ItemModDestination As Integer = 21
    Private Const ItemTerminarTratamiento As Integer = 23
    Private Const ItemIngresosBrutos As Integer = 25
    Private Const ItemValidacionTotal As Integer = 30
    Private Const ItemBultos As Integer = 31
#End Region

#Region "Variables Globales"
    ''' <summary>
    ''' Handle of the kit's main window. IsRunningKIT, ConectUser, ValidateIDDT, GetDDT,
    ''' CheckIfSelectedDDT and FinishTreatment refresh it. ProcessFile, ValidateItems, ValidateIB,
    ''' ValidateBULTOS, SelectDDT and DisconectUser read it as it is, so they rely on an earlier
    ''' refresh.
    ''' </summary>
    Private mainHandle As IntPtr
    ''' <summary>
    ''' Set by IsLoguedUser to the four characters that follow the first "-" and one more character.
    ''' It is empty when no user is connected.
    ''' </summary>
    Private aduanaConection As String = String.Empty

    ''' <summary>
    ''' Validation states: "-" means not yet reached, "V" passed, "X" failed. The validation steps
    ''' overwrite them and ValidateIDDT sets them back to "-" when it starts.
    ''' </summary>
    Private estItem As String = "-"
    Private estIB As String = "-"
    Private estDOC As String = "-"
    Private estBUL As String = "-"
    ''' <summary>
    ''' Window list of the kit process. ControlClick and CheckAreMessages overwrite it on every
    ''' call, and only the count and the current loop use it.
    ''' </summary>
    Private listofWindows As New Dictionary(Of IntPtr, String)
    ''' <summary>
    ''' Token stored by WinWaitKitConected, ConectBur, ProcessFile, ValidateIDDT, GetDDT and
    ''' SelectDDT. The private wait loops and the progress form pass it to Various.IsCanceledThread
    ''' without taking it as a parameter.
    ''' </summary>
    Private ct As System.Threading.CancellationToken
    Private progressValidationForm As ShowProgressValidation
    ''' <summary>
    ''' STA thread that shows progressValidationForm modally. Each call to ShowProgressValidation
    ''' replaces it.
    ''' </summary>
    Private threadProgress As Thread
    ''' <summary>
    ''' Identifier of the selected declaration, read from the title or the selection list, or set
    ''' when a row is selected. It is empty when none is selected, and results built after selection
    ''' read it through _DDT.
    ''' </summary>
    Private DDT As String = String.Empty
    ''' <summary>
    ''' Requirement given to CheckStartConditions: SI demands a selected DDT, NO demands none and
    ''' closes leftover dialogs, and NI (any other value) only closes them and counts forms.
    ''' </summary>
    Public Enum SelectedDDT
        SI
        NO
        NI
    End Enum


#End Region

#Region "Propiedades"
    Public ReadOnly Property mainAppTitle() As String
        Get
            Return Me._mainAppTitle
        End Get
    End Property
    Public ReadOnly Property ingresoTitle() As String
        Get
            Return Me._ingresoTitle
        End Get
    End Property
    Public ReadOnly Property consultaDeclaracionesTitle() As String
        Get
            Return Me._consultaDeclaracionesTitle
        End Get
    End Property
    Public ReadOnly Property printTitle() As String
        Get
            Return Me._printTitle
        End Get
    End Property

    Public ReadOnly Property CommandButtonClass() As String
        Get
            Return Me._CommandButtonClass
        End Get
    End Property
    Public ReadOnly Property ListViewControlClass() As String
        Get
            Return Me._ListViewControlClass
        End Get
    End Property


    Public ReadOnly Property ImprimirButtonText() As String
        Get
            Return Me._ImprimirButtonText

        End Get
    End Property
    Public ReadOnly Property ImprimirExitButtonText() As String
        Get
            Return Me._ImprimirExitButtonText

        End Get
    End Property

    Public ReadOnly Property _DDT() As String
        Get
            Return Me.DDT
        End Get
    End Property

    Private _DeclaraIngresosBrutos As Boolean

    ''' <summary>
    ''' When False, ValidateIB opens no dialog and marks estIB as passed.
    ''' </summary>
    Public Property DeclaraIngresosBrutos() As Boolean
        Get
            Return Me._DeclaraIngresosBrutos
        End Get
        Set(ByVal Value As Boolean)
            Me._DeclaraIngresosBrutos = Value
        End Set
    End Property
#End Region


#Region "Metodos para Testeo"
    ''' <summary>
    ''' Queries AutoIt, where "[active]" stands for the foreground window.
    ''' </summary>
    Public Function GetTitleOfActiveWindow() As String
        Return AutoIt.AutoItX.WinGetTitle("[active]")
    End Function

    Public Function GetWindowHandleByName(ByVal name As String) As IntPtr
        Return AutoIt.AutoItX.WinGetHandle(name)
    End Function

    ''' <summary>
    ''' Builds an AutoIt query such as [TEXT:&amp;Salir;CLASS:ThunderRT6CommandButton] from the
    ''' caption and class. Callers test the returned handle for zero to tell that no control
    ''' matched.
    ''' </summary>
    Public Function GetControlHandle(ByVal winHandle As IntPtr, _
                                        ByVal ctrlClass As String, _
                                        ByVal buttonText As String) As IntPtr
        Dim properties As New Dictionary(Of String, String)
        properties.Add("TEXT", buttonText)
        properties.Add("CLASS", ctrlClass)
        Return AutoIt.AutoItX.ControlGetHandle(winHandle, GetControlQuery(properties))

    End Function

    Public Function GetControlHandle(ByVal winHandle As IntPtr, ByVal controlQuery As String) As IntPtr
        Return AutoIt.AutoItX.ControlGetHandle(winHandle, controlQuery)
    End Function

    ''' <summary>
    ''' True only when AutoIt's IsVisible command answers 1. Callers use False to skip a click or to
    ''' treat a button as dismissed.
    ''' </summary>
    Public Function CheckIfControlIsVisible(ByVal winHandle As IntPtr, ByVal cntrlHandle As IntPtr)
        Return AutoIt.AutoItX.ControlCommand(winHandle, cntrlHandle, _
                                             "IsVisible") = 1
    End Function
    Public Function CheckIfControlIsVisible(ByVal name As String, _
                                        ByVal ctrlClass As String, _
                                        ByVal buttonText As String)
        Dim winHandle = GetWindowHandleByName(name)
        Dim ctlHandle = GetControlHandle(winHandle, ctrlClass, buttonText)
        Return CheckIfControlIsVisible(winHandle, ctlHandle)

    End Function
    Public Function CheckIfControlIsEnabled(ByVal name As String, _
                                        ByVal ctrlClass As String, _
                                        ByVal buttonText As String) As Boolean
        Dim winHandle = GetWindowHandleByName(name)
        Dim ctlHandle = GetControlHandle(winHandle, ctrlClass, buttonText)
        Return CheckIfControlIsEnabled(winHandle, ctlHandle)

    End Function
    ''' <summary>
    ''' Any answer but 1 counts as disabled.
    ''' </summary>
    Public Function CheckIfControlIsEnabled(ByVal winHandle As IntPtr, ByVal cntrlHandle As IntPtr) As Boolean
        Dim isenabled = AutoIt.AutoItX.ControlCommand(winHandle, cntrlHandle, _
                                             "IsEnabled")
        If isenabled <> 1 Then
            Return False
        End If
        Return True
    End Function
    Public Function GetWindowTitle(ByVal handle As IntPtr) As String
        Return AutoIt.AutoItX.WinGetTitle(handle)

    End Function
    Public Sub CloseWindow(ByVal handle As IntPtr)
        AutomationLib.WindowAutomation.CloseWindow(handle)
    End Sub

#End Region

    ''' <summary>
    ''' Polls for the main window every 500 ms. The counter starts at 1 and the method gives up when
    ''' it reaches ItemDesconexion (10), so it returns False after nine sleeps, about 4.5 seconds.
    ''' </summary>
    Public Function WaitKitWindowsExists() As Boolean
        Dim waitingTimeconnectionKIT = 1
        While Not CheckIfWindowExist(mainAppTitle)
            Thread.Sleep(500)
            waitingTimeconnectionKIT = waitingTimeconnectionKIT + 1
            If waitingTimeconnectionKIT = ItemDesconexion Then
                Return False
            End If
        End While
        Return True
    End Function
    Public Function CheckIfWindowExist(ByVal name As String) As Boolean
        Dim winHandle As IntPtr = GetWindowHandleByName(name)

        ' Handle values 0 and 1 both count as no window.
        If winHandle.ToInt32 <= 1 Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Asks AutoIt whether the handle still names a window. ValidateItems uses this to see that the
    ''' validation window has closed.
    ''' </summary>
    Public Function CheckIfWindowExist(ByVal winHandle As IntPtr) As Boolean
        If AutoIt.AutoItX.WinExists(winHandle) <> 1 Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Waits SleepingTime, refreshes mainHandle, and clicks the "&amp;Ok" command button of the
    ''' main window only when one is visible. The caller gets no result.
    ''' </summary>
    Public Sub QuitMessageDeclarante()
        Thread.Sleep(SleepingTime)
        mainHandle = Me.GetWindowHandleByName(Me.mainAppTitle)
        Dim ctlHandle As IntPtr = Me.GetControlHandle(mainHandle, CommandButtonClass, OkButtonText)

        If CheckIfControlIsVisible(mainHandle, ctlHandle) Then
            ControlClick(mainHandle, ctlHandle)
        End If
        Return
    End Sub
    ''' <summary>
    ''' Leaves out entries whose value is Nothing and joins the rest with ";" inside brackets. An
    ''' empty value is kept, so a text box lookup with "" gives "[TEXT:;CLASS:ThunderRT6TextBox]".
    ''' </summary>
    Private Function GetControlQuery(ByVal properties As IDictionary(Of String, String)) As String
        Dim sb As New StringBuilder
        Dim first As Boolean = True
        sb.Append("[")
        For Each keyValue As KeyValuePair(Of String, String) In properties
            If keyValue.Value IsNot Nothing Then
                If first = False Then
                    sb.Append(";")
                End If

                sb.Append(keyValue.Key).Append(":").Append(keyValue.Value)
                first = False
            End If
        Next keyValue
        sb.Append("]")
        Return sb.ToString()

    End Function

    Public Function ControlClick(ByVal windowTitle As String, _
                                         ByVal ctrlClass As String, _
                                         ByVal buttonText As String) As Boolean
        Return ControlClick(GetWindowHandleByName(windowTitle), ctrlClass, buttonText)
    End Function

    ''' <summary>
    ''' Finds the control by caption and class inside the window and passes it to the retrying
    ''' ControlClick below.
    ''' </summary>
    Public Function ControlClick(ByVal wHnd As IntPtr, _
                                         ByVal ctrlClass As String, _
                                         ByVal buttonText As String) As Boolean
        Dim properties As New Dictionary(Of String, String)
        properties.Add("TEXT", buttonText)
        properties.Add("CLASS", ctrlClass)
        Dim ctrlHnd = AutoIt.AutoItX.ControlGetHandle(wHnd, GetControlQuery(properties))
        Return ControlClick(wHnd, ctrlHnd)
    End Function

    ''' <summary>
    ''' Keeps only the windows listed by WindowAutomation from IntPtr.Zero whose owning process id
    ''' equals the first process named My.Resources.KitAppName. At least one such process must exist
    ''' because Name(0) is indexed directly. Keys and values are read by the same index, so names
    ''' stay paired with their handles.
    ''' </summary>
    Public Function GetAllNameOfWindowsOfKit() As Dictionary(Of IntPtr, String)
        Dim lst As Dictionary(Of IntPtr, String) = WindowAutomation.GetAllChildHandlesAndNames(IntPtr.Zero)
        Dim Name As List(Of Process) = Process.GetProcessesByName(My.Resources.KitAppName).ToList
        Dim result As New Dictionary(Of IntPtr, String)
        For i As Integer = 0 To lst.Count - 1
            Dim id As UInt32
            WindowAutomation.GetWindowThreadProcess(lst.Keys(i), id)
            If id = Name(0).Id Then
                result.Add(lst.Keys(i), lst.Values(i))
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' Returns class names instead of titles. CheckStartConditions counts the ThunderRT6FormDC
    ''' entries here to see how many forms are open.
    ''' </summary>
    Public Function GetAllClassOfWindowsOfKit() As Dictionary(Of IntPtr, String)
        Dim lst As Dictionary(Of IntPtr, String) = WindowAutomation.GetAllChildHandlesAndClass(IntPtr.Zero)
        Dim Name As List(Of Process) = Process.GetProcessesByName(My.Resources.KitAppName).ToList
        Dim result As New Dictionary(Of IntPtr, String)
        For i As Integer = 0 To lst.Count - 1
            Dim id As UInt32
            WindowAutomation.GetWindowThreadProcess(lst.Keys(i), id)
            If id = Name(0).Id Then
                result.Add(lst.Keys(i), lst.Values(i))
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' Lets CheckAreMessages answer message boxes raised by either process. The kit process must
    ''' exist because Name(0) is indexed directly.
    ''' </summary>
    Public Function GetAllClassOfWindowsOfKitAndSolvelix() As Dictionary(Of IntPtr, String)
        Dim lst As Dictionary(Of IntPtr, String) = WindowAutomation.GetAllChildHandlesAndClass(IntPtr.Zero)
        Dim Name As List(Of Process) = Process.GetProcessesByName(My.Resources.KitAppName).ToList
        Dim Name2 As List(Of Process) = Process.GetProcessesByName(My.Resources.SolvelixAppName).ToList
        Dim result As New Dictionary(Of IntPtr, String)
        For i As Integer = 0 To lst.Count - 1
            Dim id As UInt32
            WindowAutomation.GetWindowThreadProcess(lst.Keys(i), id)
            ' Windows from the kit are always kept. Windows from Solvelix are kept only when that
            ' process exists, since FirstOrDefault gives Nothing when it does not run.
            If id <> Name(0).Id AndAlso Not If(id = Name2.FirstOrDefault()?.Id, False) Then
                Continue For
            End If
            result.Add(lst.Keys(i), lst.Values(i))
        Next
        Return result
    End Function

    ''' <summary>
    ''' Posts a click and, after 500 ms, counts it as taken when the control is hidden or the kit
    ''' has exactly one more window than just before the click. Otherwise it clicks again.
    ''' countsClick runs from 0 to 20, so there are up to 21 clicks, at least 10.5 s of sleeps,
    ''' before it returns False.
    ''' </summary>
    Public Function ControlClick(ByVal wHnd As IntPtr, _
                                        ByVal ctrlHnd As IntPtr) As Boolean
        Dim countsClick = 0
        Dim countWindows As Integer
        Do
            ' The window count is taken before each click, so a dialog opened by that click shows
            ' up as count + 1.
            listofWindows = GetAllNameOfWindowsOfKit()
            countWindows = listofWindows.Count
            AutomationLib.WindowAutomation.PostClickMessage(ctrlHnd)
            Thread.Sleep(500)
            If Not CheckIfControlIsVisible(wHnd, ctrlHnd) Then
                Return True
            End If
            listofWindows = GetAllNameOfWindowsOfKit()
            If listofWindows.Count = countWindows + 1 Then
                Return True
            End If
            countsClick = countsClick + 1
        Loop While countsClick <= QantofClicks

        Return False
    End Function

    '<summary>
    'Espera la apertura de la ventana hasta el tiempo máximo definido.
    '</summary>
    Private Function WaitForWindow(ByVal Title As String) As IntPtr
        ' WinWait gives the window up to 20 s and returns 0 on timeout, which yields IntPtr.Zero
        ' without an exception. If the handle is still zero after WinWait succeeds, it is polled
        ' once a second until 20 s have passed since the start, and then the method throws.
        Dim timeout_msg As Double = 20
        Dim timer As Stopwatch = New Stopwatch()
        timer.Start()
        Dim i As Integer = AutoIt.AutoItX.WinWait(Title, String.Empty, timeout_msg)
        If i = 0 Then
            Return IntPtr.Zero
        End If

        Dim winhandle As IntPtr = AutoIt.AutoItX.WinGetHandle(Title)

        While (winhandle = IntPtr.Zero)

            If timer.ElapsedMilliseconds >= timeout_msg * 1000 Then ' workaround
                Exit While
            End If

            System.Threading.Thread.Sleep(1000)
            winhandle = AutoIt.AutoItX.WinGetHandle(Title)
            Various.IsCanceledThread(ct)
        End While

        timer.Stop()

        If (winhandle = IntPtr.Zero) Then
            Throw New WelbeToException("74", New Object() {Title})
        End If
        Return winhandle

    End Function

    ''' <summary>
    ''' Polls the main window title every 500 ms until it splits into more than one part on "-",
    ''' which is how a connected user shows up. There is no time limit here, and the method only
    ''' ever returns True.
    ''' </summary>
    Public Function WinWaitKitConected(ByVal cts As CancellationToken) As Boolean
        ct = cts
        While GetWindowTitle(GetWindowHandleByName(mainAppTitle)).Split("-").Length = 1

            Thread.Sleep(500)
            Various.IsCanceledThread(ct)
        End While
        Return True
    End Function

    ''' <summary>
    ''' A title with exactly three "-"-separated parts means a DDT is selected. For example, "A - B
    ''' - C" gives True, while "A - B" or four parts give False.
    ''' </summary>
    Public Function CheckIfSelectedDDT() As Boolean
        mainHandle = GetWindowHandleByName(mainAppTitle)
        Dim title As String = GetWindowTitle(mainHandle)
        Return InStr(title, "-") <> 0 AndAlso title.Split("-").Length = 3
    End Function

    ''' <summary>
    ''' Reads through AutoIt by window title, caption and class. The overload below reads a known
    ''' handle through AutomationLib.
    ''' </summary>
    Public Function GetTexInControl(ByVal winName As String, _
                                       ByVal ctrlClass As String, _
                                       ByVal btnText As String) As String
        Dim winHandle = GetWindowHandleByName(winName)
        Dim cntrlHandle As IntPtr = GetControlHandle(winHandle, ctrlClass, btnText)
        Return AutoIt.AutoItX.ControlGetText(winHandle, cntrlHandle)

    End Function

    Public Function GetTexInControl(ByVal conHandle As IntPtr) As String
        Return WindowAutomation.ReadTextInControl(conHandle)

    End Function

    ''' <summary>
    ''' The login rule is the opposite of CheckStartConditions: the kit must run but no user may be
    ''' connected yet. IsRunningKIT must come first because it sets mainHandle, which IsLoguedUser
    ''' reads.
    ''' </summary>
    Public Function CheckAutoValidateConditions() As Boolean
        If Not IsRunningKIT() Then
            Throw New WelbeToException("56")
        End If
        If IsLoguedUser() Then

            Throw New WelbeToException("75")

        End If
        Return True
    End Function

    ''' <summary>
    ''' IsRunningKIT sets mainHandle, which IsLoguedUser and IsSelectedDDT then read. IsSelectedDDT
    ''' refreshes DDT from the title before the check on pSelectedDDT. For NO and NI the listed
    ''' dialogs are closed, and after one second more than one ThunderRT6FormDC window throws.
    ''' countWindow = False skips that count only for NO.
    ''' </summary>
    Public Function CheckStartConditions(ByVal pSelectedDDT As SelectedDDT, Optional ByVal countWindow As Boolean = True)
        If Not IsRunningKIT() Then
            Throw New WelbeToException("56")
        End If
        If Not IsLoguedUser() Then

            Throw New WelbeToException("57")

        End If
        IsSelectedDDT()

        Select Case pSelectedDDT
            Case SelectedDDT.SI
                If String.IsNullOrEmpty(DDT) Then
                    Throw New WelbeToException("58")
                End If
            Case SelectedDDT.NO
                If Not String.IsNullOrEmpty(DDT) Then
                    Throw New WelbeToException("59")
                Else
                    CloseWindow(GetWindowHandleByName(selectDeclarationTitle))
                    CloseWindow(GetWindowHandleByName(removeDeclarationTitle))
                    CloseWindow(GetWindowHandleByName(loginTitle))
                    CloseWindow(GetWindowHandleByName(presupTitle))
                    CloseWindow(GetWindowHandleByName(listTitle))
                    CloseWindow(GetWindowHandleByName(itmTitle))
                    Thread.Sleep(1000)
                    If countWindow AndAlso GetAllClassOfWindowsOfKit().Values.Where(Function(z) z = AutoitFunctions.FormChildClass).Count > 1 Then
                        Throw New WelbeToException("107")
                    End If
                End If
            Case Else
                CloseWindow(GetWindowHandleByName(selectDeclarationTitle))
                CloseWindow(GetWindowHandleByName(removeDeclarationTitle))
                CloseWindow(GetWindowHandleByName(loginTitle))
                CloseWindow(GetWindowHandleByName(presupTitle))
                CloseWindow(GetWindowHandleByName(listTitle))
                CloseWindow(GetWindowHandleByName(itmTitle))
                Thread.Sleep(1000)
                If GetAllClassOfWindowsOfKit().Values.Where(Function(z) z = AutoitFunctions.FormChildClass).Count > 1 Then
                    Throw New WelbeToException("107")
                End If
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Posts the connection command, waits for the warning box and clicks its "Aceptar" button, or
    ''' its "OK" button when "Aceptar" is not found. Success means the "Ingreso" window exists after
    ''' SleepingTime.
    ''' </summary>
    Public Function ConectUser() As Boolean

        mainHandle = GetWindowHandleByName(mainAppTitle)

        If WindowAutomation.PostCommandMessage(mainHandle, ItemConexionTarjeta, IntPtr.Zero) Then

            Dim win As IntPtr = WaitForWindow(msjAdvertencia)
            Dim btnAceptarhnd As IntPtr = GetControlHandle(win, "Button", AcceptSPAButtonText)

            If btnAceptarhnd.ToInt32 = 0 Then
                btnAceptarhnd = GetControlHandle(win, "Button", "OK")
            End If

            ControlClick(win, btnAceptarhnd)

            Thread.Sleep(SleepingTime)
            If CheckIfWindowExist(ingresoTitle) Then
                Return True
            End If
        End If

        ' Every False return passes here, so a failed post or a missing "Ingreso" window always
        ' ends every process named KitAppName.
        For Each p As Process In Process.GetProcessesByName(My.Resources.KitAppName)
            p.Kill()
        Next

        Return False

    End Function

    ''' <summary>
    ''' Types bur into the Ingreso text box and accepts. It then reads the reply from the second
    ''' Static control of the #32770 dialog that AutoIt finds, clicks that dialog's button and
    ''' returns the text. An empty result means no visible button was found, and a fixed message is
    ''' returned when the text box is missing.
    ''' </summary>
    Public Function ConectBur(ByVal bur As String, ByVal cts As CancellationToken) As String
        Dim result As String = ""
        ct = cts
        Dim winingres As IntPtr = WaitForWindow(ingresoTitle)
        Thread.Sleep(SleepingTime)
        Dim btnAceptar As IntPtr = GetControlHandle(winingres, CommandButtonClass, AcceptAmperButtonText)
        Dim btnCancelar As IntPtr = GetControlHandle(winingres, CommandButtonClass, CancelButtonText)
        Dim cajatexto As IntPtr = GetControlHandle(winingres, "ThunderRT6TextBox", "")
        If cajatexto.ToInt32 = 0 Then
            Return "No se pudo obtener el handle del Codigo de Aduana."
        End If
        WindowAutomation.SendTextToControl(cajatexto, bur)
        Me.ControlClick(winingres, btnAceptar)
        Thread.Sleep(SleepingTime)
        ' The query gives only the class, so the first open #32770 dialog that AutoIt finds is
        ' used.
        Dim win As IntPtr = Me.GetWindowHandleByName(String.Format("[CLASS:{0}]", GenericButtonClass))
        'Como el control no esta identificado con un nombre tengo que usar el 
        'numero de Instance que le genera visual basic para aplicaciones.
        Dim control As IntPtr = Me.GetControlHandle(win, String.Format("[CLASS:{0};INSTANCE:2]", StaticClass))
        Dim btnAceptrmsj As IntPtr = Me.GetControlHandle(win, ButtonClass, "")

        If Me.CheckIfControlIsVisible(win, btnAceptrmsj) Then
            AutoIt.AutoItX.ControlFocus(win, control)
            result = Me.GetTexInControl(control)
            Me.ControlClick(win, btnAceptrmsj)
            Thread.Sleep(SleepingTime)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Relies on mainHandle set earlier and throws when the post fails. Opens the file load dialog,
    ''' types filename, accepts, and then waits for one of two windows. The "Lectura de Archivos"
    ''' window means success. The error window means errors: their count and .ERR lines are read,
    ''' the window is closed with "&amp;Salir", and a follow-up message decides between ERR and
    ''' AMBOS.
    ''' </summary>
    Public Function ProcessFile(ByVal filename As String, ByVal cts As CancellationToken) As ReadFiles
        ct = cts
        If WindowAutomation.PostCommandMessage(mainHandle, ItemLecturaArchivo, IntPtr.Zero) Then

            Dim win As IntPtr = WaitForWindow(uploadFilesTitle)
            Thread.Sleep(SleepingTime)
            Dim txtFilename As IntPtr = GetControlHandle(win, TextBoxClass, "")
            Dim btnAceptar As IntPtr = GetControlHandle(win, CommandButtonClass, AcceptAmperButtonText)
            WindowAutomation.SendTextToControl(txtFilename, filename)

            Thread.Sleep(SleepingTime)
            ControlClick(win, btnAceptar)
            Thread.Sleep(SleepingTime)
            ' The loop has no time limit. It leaves only by a Return or by an exception.
            While True
                Select Case True
                    Case CheckIfWindowExist(messageTitle)
                        Dim winhandle As IntPtr = WaitForWindow(messageTitle)
                        Thread.Sleep(SleepingTime)
                        Dim btnAceptarhnd As IntPtr = GetControlHandle(winhandle, ButtonClass, AcceptSPAButtonText)

                        If btnAceptarhnd.ToInt32 = 0 Then
                            btnAceptarhnd = GetControlHandle(winhandle, ButtonClass, "OK")

                        End If

                        Dim ctlHandle = GetControlHandle(winhandle, String.Format("[CLASS:{0};INSTANCE:2]", StaticClass))
                        Dim result = GetTexInControl(ctlHandle)
                        ControlClick(winhandle, btnAceptarhnd)
                        Thread.Sleep(SleepingTime)
                        ' Right(result, 16) takes the last 16 characters of the message as the
                        ' IDDT of an OK result. LineTraduction throws if that text is numeric and
                        ' equals zero.
                        Return LineTraduction(filename, ReadFiles.StatusEnum.OK, Microsoft.VisualBasic.Right(result, 16))
                    Case CheckIfWindowExist(errFilesProccessTitle)
                        Dim winhandle As IntPtr = WaitForWindow(errFilesProccessTitle)
                        Thread.Sleep(SleepingTime)
                        Dim listViewCtrlHandle As IntPtr = GetControlHandle(winhandle, ListViewControlClass, "")
                        ' AutoIt returns the row count as text. CInt turns it into the number that
                        ' ReadFileErrs puts first in its "~" string.
                        Dim countString = AutoIt.AutoItX.ControlListView(winhandle, listViewCtrlHandle, "GetItemCount", 0, 0)
                        Dim errtext = ReadFileErrs(filename, CInt(countString))
                        ControlClick(winhandle, CommandButtonClass, ExitButtonText)
                        Thread.Sleep(SleepingTime)
                        ' i takes the values 0 and 1, so the follow-up message is looked for
                        ' twice, 500 ms apart, before the result settles on ERR.
                        For i = 0 To 1
                            Dim winhandle2 As IntPtr = GetWindowHandleByName(msgMaria)
                            Dim btnAceptarhnd As IntPtr = GetControlHandle(winhandle2, ButtonClass, AcceptSPAButtonText)

                            If btnAceptarhnd.ToInt32 = 0 Then
                                btnAceptarhnd = GetControlHandle(winhandle2, ButtonClass, "OK")

                            End If
                            If CheckIfControlIsVisible(winhandle2, btnAceptarhnd) = True Then
                                Dim ctlHandle = GetControlHandle(winhandle2, String.Format("[CLASS:{0};INSTANCE:2]", StaticClass))
                                Dim result = GetTexInControl(ctlHandle)
                                ' A message with "@" carries an IDDT, so the file produced both
                                ' errors and a declaration (AMBOS). Without "@", CheckAreMessages
                                ' dismisses the Aceptar and OK boxes and the result stays ERR.
                                If InStr(result, "@") <> 0 Then
                                    ControlClick(winhandle2, btnAceptarhnd)
                                    Thread.Sleep(SleepingTime)
                                    Return LineTraduction(filename, ReadFiles.StatusEnum.AMBOS, errtext, Microsoft.VisualBasic.Right(result, 16))
                                Else
                                    CheckAreMessages(AcceptSPAButtonText)
                                    CheckAreMessages("OK", 0)
                                    Return LineTraduction(filename, ReadFiles.StatusEnum.ERR, errtext)
                                End If
                            End If

                            Thread.Sleep(500)
                            Various.IsCanceledThread(ct)
                        Next

                        Return LineTraduction(filename, ReadFiles.StatusEnum.ERR, errtext)
                    Case Else
                        Thread.Sleep(500)
                        Various.IsCanceledThread(ct)
                End Select
            End While
        Else
            Throw New WelbeToException("76")
        End If
    End Function

    ''' <summary>
    ''' Builds the string that LineTraduction parses: the count, then for each non-empty line of the
    ''' .ERR file a "~" and the line with tabs turned into "~". For example, count 1 and the line
    ''' "12&lt;tab&gt;A&lt;tab&gt;B&lt;tab&gt;C" give "1~12~A~B~C". The file name is filename with
    ''' ".TXT" replaced case-sensitively, joined to the directory from Regedit.GetDirInterfazMaria.
    ''' </summary>
    Public Function ReadFileErrs(ByVal filename As String, ByVal count As Integer) As String
        Dim result As String = CStr(count)
        Dim dir As String = Regedit.GetDirInterfazMaria()
        Dim FileERR = String.Format("{0}{1}", dir, filename.Replace(".TXT", ".ERR"))
        ' There is no time limit on the wait for the .ERR file.
        Do Until My.Computer.FileSystem.FileExists(FileERR)
            Various.IsCanceledThread(ct)

        Loop

        Dim creader As IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(FileERR, System.Text.Encoding.Default)
        Dim line As String

        Do
            line = creader.ReadLine()
            If Not String.IsNullOrEmpty(line) Then
                result = result + "~" + line.Replace(vbTab, "~")

            End If
        Loop Until line Is Nothing
        creader.Close()
        Return result
    End Function

    ''' <summary>
    ''' For ERR and AMBOS, pLine is "count~f1~f2~f3~f4~..." and each error uses four fields: Numero
    ''' is field x, Descripcion is x+2 and Item is x+3, while x+1 is skipped. The loop step plus x =
    ''' x + 3 moves x by 4. For example, "1~12~A~B~C" gives Numero "12", Descripcion "B" and Item
    ''' "C". Fields that are not whole groups of four raise IndexOutOfRangeException.
    ''' </summary>
    Private Function LineTraduction(ByVal pFilename As String, _
                                     ByVal pStatus As ReadFiles.StatusEnum, _
                                     ByVal pLine As String, Optional piddt As String = Nothing) As ReadFiles

        Dim pLst As New ReadFiles With {.FileName = pFilename,
                .Status = pStatus,
                .ResultFile = New List(Of Result)}

        ' An ERR string with no error lines is just "0", and it is rejected here, as is an OK IDDT
        ' that is numerically zero.
        If pLine.IsNumeric AndAlso CDbl(pLine) = 0 Then
            Throw New WelbeToException("69")
        End If
        Select Case pStatus

            Case ReadFiles.StatusEnum.ERR
                Dim line As String() = pLine.Split("~")
                For x = 1 To line.Length - 1

                    pLst.ResultFile.Add(New Result With {.IDDT = "",
                                           .Causante = "",
                                            .Item = line(x + 3),
                                            .Numero = line(x),
                                            .Descripcion = line(x + 2)
                                            })
                    x = x + 3


                Next

            Case ReadFiles.StatusEnum.OK

                ' For OK, pLine itself is the IDDT and the other fields are empty.
                pLst.ResultFile.Add(New Result With {
                                    .IDDT = pLine, .Causante = "", .Item = "", .Numero = "", .Descripcion = ""})


            Case ReadFiles.StatusEnum.AMBOS
                Dim line As String() = pLine.Split("~")
                For x = 1 To line.Length - 1

                    pLst.ResultFile.Add(New Result With {.IDDT = piddt,
                                           .Causante = "",
                                            .Item = line(x + 3),
                                            .Numero = line(x),
                                            .Descripcion = line(x + 2)
                                            })
                    x = x + 3


                Next

        End Select




        Return pLst

    End Function

    ''' <summary>
    ''' Maps each row of the validation error list: column 0 becomes Item, column 1 Causante and
    ''' column 2 Descripcion, and every row gets EstItems "X", EstSegGen "V" and the current estIB.
    ''' An empty or missing list throws instead of returning ERR with no rows.
    ''' </summary>
    Private Function LineTraductionSOLVELIX(ByVal declaration As String, _
                                     ByVal pStatus As ReadFiles.StatusEnum, _
                                     ByVal pErrors As List(Of ListViewItemData)) As ReadFiles

        Dim pLst As New ReadFiles With {.FileName = declaration,
                .Status = pStatus,
                .ResultFile = New List(Of Result)}


        If pErrors Is Nothing OrElse pErrors.Count = 0 Then
            Throw New WelbeToException("69")
        End If

        For i As Integer = 0 To pErrors.Count - 1
            pLst.ResultFile.Add(New Result With {.IDDT = declaration,
                                                   .Item = pErrors(i).Text,
                                                   .Causante = pErrors(i).SubItemTexts(0),
                                                   .Descripcion = pErrors(i).SubItemTexts(1),
                                                   .EstItems = "X",
                                                   .EstSegGen = "V",
                                                   .EstIngBr = estIB})
        Next

        Return pLst

    End Function

    ''' <summary>
    ''' As a side effect, mainHandle is set to the main window, or to zero when the window is
    ''' absent. The login and DDT checks that follow read it.
    ''' </summary>
    Public Function IsRunningKIT() As Boolean

        If CheckIfWindowExist(mainAppTitle) Then
            mainHandle = GetWindowHandleByName(mainAppTitle)
            Return True
        End If

        mainHandle = Nothing
        Return False

    End Function

    ''' <summary>
    ''' Any "-" in the title counts as a connected user. Substring(1, 4) skips one character after
    ''' the first "-" and keeps the next four, so a second part shorter than five characters throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Private Function IsLoguedUser() As Boolean
        Dim Title As String = GetWindowTitle(mainHandle)
        If InStr(Title, "-") <> 0 Then
            aduanaConection = Title.Split("-")(1).Substring(1, 4)
            Return True
        End If
        aduanaConection = String.Empty
        Return False
    End Function

    ''' <summary>
    ''' With exactly three parts, the third part without its first character becomes DDT; for
    ''' example, "X - Y - 123" gives "123". Otherwise DDT is cleared, which also drops a DDT set by
    ''' an earlier selection.
    ''' </summary>
    Private Sub IsSelectedDDT()
        Dim title As String = GetWindowTitle(mainHandle)
        If InStr(title, "-") <> 0 AndAlso title.Split("-").Length = 3 Then
            DDT = title.Split("-")(2).Substring(1)
            Return
        End If
        DDT = String.Empty
        Return
    End Sub

    ''' <summary>
    ''' Sleeps first so a message has time to appear. It then clicks the first standard dialog
    ''' (#32770) of the kit or Solvelix that has a button with this text and returns True only if
    ''' that click took effect. Callers treat True as "an error message was shown".
    ''' </summary>
    Private Function CheckAreMessages(ByVal cntrlText As String, Optional ByVal time As Integer = 3500) As Boolean

        ' Callers try "Aceptar" with the default wait first and then "OK" with time 0, so the
        ' second check adds no extra delay.
        Thread.Sleep(time)
        listofWindows = GetAllClassOfWindowsOfKitAndSolvelix()
        For Each pair As KeyValuePair(Of IntPtr, String) In listofWindows.Where(Function(d) d.Value = GenericButtonClass)
            Dim btnId As IntPtr = GetControlHandle(pair.Key, ButtonClass, cntrlText)
            If btnId.ToInt32 > 0 Then
                Dim result As Boolean = ControlClick(pair.Key, btnId)
                If result Then
                    Return True
                End If
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Resets the four est flags, then selects the declaration and gets past its confirmation or
    ''' detail form. It then runs ValidateIB, runs ValidateItems only when construct.ITEMS equals
    ''' DeclaracionEstadoInvalido, and runs ValidateBULTOS. The first failing step returns its
    ''' ReadFiles with Status ERR. Later failure paths and the success path call FinishTreatment.
    ''' lst must hold an entry for declaration, because its fields are read directly.
    ''' </summary>
    Public Function ValidateIDDT(ByVal perfil As String, ByVal declaration As String, ByVal lst As List(Of UserDDTs), ByVal cts As CancellationToken) As ReadFiles
        estItem = "-"
        estIB = "-"
        estDOC = "-"
        estBUL = "-"
        mainHandle = GetWindowHandleByName(mainAppTitle)
        ct = cts
        If Not WindowAutomation.PostCommandMessage(mainHandle, ItemModDestination, IntPtr.Zero) Then

            Throw New WelbeToException("61")

        End If
        Various.IsCanceledThread(ct)
        Dim winselect = WaitForWindow(selectDeclarationTitle)
        Thread.Sleep(SleepingTime)
        Dim listHnd As IntPtr = GetControlHandle(winselect, ListViewControlClass, "")
        ' Searches the first column for a row containing declaration as a substring. -1 is
        ' answered with Cancel and an ERR result instead of an exception.
        Dim itmnumLst = ListViewFind(winselect, listHnd, declaration, 0)


        If itmnumLst = -1 Then

            ControlClick(winselect, CommandButtonClass, CancelButtonText)

            Dim res As New ReadFiles

            res.FileName = declaration
            res.Status = ReadFiles.StatusEnum.ERR

            res.ResultFile = New List(Of Result)(New Result() {New Result With {.IDDT = declaration,
                                                                                            .Item = String.Empty,
                                                                                            .Causante = "DECLARACION",
                                                                                            .Numero = "-9999",
                                                                                            .Descripcion = "No se encontro la declaración a validar en el KIT.",
                                                                                            .EstSegGen = "X"}})
            Return res
        End If


        Various.IsCanceledThread(ct)

        Thread.Sleep(SleepingTime)

        ListViewSelect(listHnd, itmnumLst)
        DDT = declaration
        ' Continuar ( selecciona el DDT - Confirmacion)
        Thread.Sleep(SleepingTime)
        ControlClick(winselect, CommandButtonClass, AcceptAmperButtonText)

        ' A message box right after accepting means the kit refused the selection. The detail form
        ' is cancelled by its title and a -9999 DECLARACION error is returned.
        If CheckAreMessages(AcceptSPAButtonText) OrElse CheckAreMessages("OK", 0) Then
            Thread.Sleep(SleepingTime)
            ControlClick(declarationTitle, CommandButtonClass, CancelButtonText)
            Dim res As New ReadFiles

            res.FileName = _DDT
            res.Status = ReadFiles.StatusEnum.ERR

            res.ResultFile = New List(Of Result)(New Result() {New Result With {.IDDT = _DDT,
                                                                                            .Item = String.Empty,
                                                                                            .Causante = "DECLARACION",
                                                                                            .Numero = "-9999",
                                                                                            .Descripcion = "Se produjo un error al seleccionar la declaración.",
                                                                                            .EstSegGen = "X"}})
            Return res
        End If

        ' Find gives Nothing when lst has no entry for declaration, and the next read of construct
        ' then fails.
        Dim construct = lst.Find(Function(d) (d.IDDT.Equals(declaration)))
        Various.IsCanceledThread(ct)

        ' For a declaration whose CDDTSTUSGG equals DeclaracionEstadoValido, the kit shows a
        ' confirmation instead of the detail form, which is answered with "&No" before the summary
        ' is closed with "&Ok". Otherwise the detail form is accepted, and any message box there
        ' means missing header data.
        If My.Resources.DeclaracionEstadoValido.Equals(construct.CDDTSTUSGG) Then
            Thread.Sleep(SleepingTime)
            ControlClick(declarationWarning, ButtonClass, NoAmperButtonText)

            Various.IsCanceledThread(ct)

            Thread.Sleep(SleepingTime)
            ControlClick(declarationSummary, CommandButtonClass, OkButtonText)
        Else
            Dim windeclarationTitle = WaitForWindow(declarationTitle)
            Thread.Sleep(SleepingTime)
            ' Continuar (Declaracion detallada- Errores ?? )
            'here will be checking is the window with errors is open
            ControlClick(windeclarationTitle, CommandButtonClass, AcceptAmperButtonText)
            If CheckAreMessages(AcceptSPAButtonText) OrElse CheckAreMessages("OK", 0) Then
                Thread.Sleep(SleepingTime)
                ControlClick(windeclarationTitle, CommandButtonClass, CancelButtonText)
                Thread.Sleep(SleepingTime)
                FinishTreatment()
                Dim res1 As New ReadFiles

                res1.FileName = DDT
                res1.Status = ReadFiles.StatusEnum.ERR

                res1.ResultFile = New List(Of Result)(New Result() {New Result With {.IDDT = _DDT,
                                                                                            .Item = String.Empty,
                                                                                            .Causante = "DECLARACION",
                                                                                            .Numero = "-9999",
                                                                                            .Descripcion = "Hay datos no ingresados o incorrectos en la caratula. No se podrá continuar con la validación de este despacho.",
                                                                                            .EstSegGen = "X"}})
                Return res1
            End If

        End If
        Thread.Sleep(SleepingTime)
        Various.IsCanceledThread(ct)

        ' ValidateIB returns False both for an empty value and for a kit error. Either case gives
        ' an INGRESOS BRUTOS error with EstIngBr "X".
        If Not ValidateIB() = True Then
            Thread.Sleep(SleepingTime)
            FinishTreatment()

            Dim res As New ReadFiles

            res.FileName = _DDT
            res.Status = ReadFiles.StatusEnum.ERR

            res.ResultFile = New List(Of Result)(New Result() {New Result With {.IDDT = _DDT,
                                                                                            .Item = String.Empty,
                                                                                            .Causante = "INGRESOS BRUTOS",
                                                                                            .Numero = "-9999",
                                                                                            .Descripcion = "Hay datos no ingresados o incorrectos en ingresos brutos. No se podrá continuar con la validación de este despacho.",
                                                                                            .EstSegGen = "V",
                                                                                            .EstIngBr = "X"}})
            Return res
        End If
        ' Starts as an empty ReadFiles so the ERR test below has a value to read when
        ' ValidateItems is skipped.
        Dim resItems As New ReadFiles
        Thread.Sleep(SleepingTime)

        If My.Resources.DeclaracionEstadoInvalido.Equals(construct.ITEMS) Then

            resItems = ValidateItems(perfil)

        End If
        Thread.Sleep(SleepingTime)

        If ReadFiles.StatusEnum.ERR.Equals(resItems.Status) Then
            FinishTreatment()
            Return resItems
        End If

        Dim resBulto As ReadFiles = ValidateBULTOS()
        Thread.Sleep(SleepingTime)

        If ReadFiles.StatusEnum.ERR.Equals(resBulto.Status) Then
            FinishTreatment()
            Return resBulto
        End If
        ' On success a single Result carries all four flags. For example, when items are skipped,
        ' EstItems and EstDocs stay "-" while EstIngBr and EstBultos are "V".
        FinishTreatment()
        resBulto.ResultFile = New List(Of Result)(New Result() {New Result With {.IDDT = _DDT,
                                                                                            .EstBultos = estBUL,
                                                                                            .EstDocs = estDOC,
                                                                                            .EstItems = estItem,
                                                                                            .EstIngBr = estIB,
                                                                                            .EstSegGen = "V"}})
        Return resBulto
    End Function

    ''' <summary>
    ''' Opens total validation, which must appear within Ceiling(3500/1000) = 4 s or the method
    ''' throws. It then selects a profile if one is given, starts validation and shows the progress
    ''' form. It polls every 500 ms for an error window, for the documents frame becoming visible,
    ''' or for the validation window closing, and each case ends with a return.
    ''' </summary>
    Private Function ValidateItems(ByVal perfil As String) As ReadFiles
        'Abro la ventana Validacino total
        If Not WindowAutomation.PostCommandMessage(mainHandle, ItemValidacionTotal, IntPtr.Zero) OrElse AutoIt.AutoItX.WinWait(validationTitle, String.Empty, CInt(Math.Ceiling(SleepingTime / 1000))) = 0 Then

            Throw New WelbeToException("77")
        End If

        Dim win As IntPtr = WaitForWindow(validationTitle)
        Thread.Sleep(SleepingTime)

        ' The first frame becomes visible when the documents step starts, and its text names the
        ' current item.
        Dim titleHandle As IntPtr = GetControlHandle(win, VTFrameDocs)
        If Not String.IsNullOrEmpty(perfil) Then
            ' Selecting a Solvelix profile must come before the validation is started.
            SolvelixAPI.SOLVELIX.SelectProfile(perfil)
        End If

        ControlClick(win, CommandButtonClass, VTOkButton)
        ' The progress form runs on its own thread, so the poll below starts at once.
        ShowProgressValidation(win, GetControlHandle(win, VTFrame))

        'Espero que se termine la validacion

        While True
            Select Case True
                Case CheckIfWindowExist(errValidationTitle)

                    Thread.Sleep(SleepingTime)

                    Dim winErrHnd = GetWindowHandleByName(errValidationTitle)
                    Dim ctlhnd = GetControlHandle(winErrHnd, ListViewControlClass, "")
                    Dim lst As List(Of ListViewItemData) = GetListViewText(winErrHnd, ctlhnd)
                    ControlClick(winErrHnd, CommandButtonClass, AcceptAmperButtonText)
                    Thread.Sleep(SleepingTime)
                    ' With a profile, two "&Continuar" prompts are answered after validation, and
                    ' the same pair is handled on all three endings.
                    If Not String.IsNullOrEmpty(perfil) Then
                        CheckAreMessages(RTKContinueAmperButton)
                        CheckAreMessages(RTKContinueAmperButton)
                    End If
                    Return LineTraductionSOLVELIX(_DDT, ReadFiles.StatusEnum.ERR, lst)
                Case CheckIfControlIsVisible(win, titleHandle)
                    'Procesar el error de docs
                    Dim result As List(Of Result) = ValidateDOCUMENTOS()
                    ' Fixed 10.5 s wait for an error window that may follow the documents step.
                    ' Its rows are added to the document errors.
                    Thread.Sleep(10500)

                    Dim winErrHnd = GetWindowHandleByName(errValidationTitle)
                    If CheckIfWindowExist(winErrHnd) Then
                        Dim ctlhnd = GetControlHandle(winErrHnd, ListViewControlClass, "")
                        Dim lst As List(Of ListViewItemData) = GetListViewText(winErrHnd, ctlhnd)
                        ControlClick(winErrHnd, CommandButtonClass, AcceptAmperButtonText)
                        Thread.Sleep(SleepingTime)
                        result.AddRange(LineTraductionSOLVELIX(_DDT, ReadFiles.StatusEnum.ERR, lst).ResultFile)
                    End If
                    If Not String.IsNullOrEmpty(perfil) Then
                        CheckAreMessages(RTKContinueAmperButton)
                        CheckAreMessages(RTKContinueAmperButton)
                    End If
                    ' The status is ERR when either the document step or the error window added
                    ' rows, and OK otherwise.
                    Return New ReadFiles With {.FileName = (_DDT), .Status = If(result IsNot Nothing AndAlso result.Count > 0, ReadFiles.StatusEnum.ERR, ReadFiles.StatusEnum.OK), .ResultFile = (result)}
                Case CheckIfWindowExist(win) = False
                    If Not String.IsNullOrEmpty(perfil) Then
                        CheckAreMessages(RTKContinueAmperButton)
                        CheckAreMessages(RTKContinueAmperButton)
                    End If
                    ' The window closed with no error window seen: items pass and the documents
                    ' flag goes back to "-" before the database check.
                    estItem = "V"
                    estDOC = "-"
                    Dim db As New Database With {.ConectionString = Various.ConnectionString}
                    ' Any ART row for this IDDT with CARTETA 'I' means items are still invalid,
                    ' which is reported as a cancelled validation. The IDDT is quoted through
                    ' SqlText.
                    Dim tableArt = db.QueryDB(Of ART)(String.Format("SELECT * FROM KitSQL.dbo.ART WHERE IDDT='{0}' AND CARTETA='I'", SqlText(_DDT)))
                    If tableArt.Count > 0 Then
                        'Termine de validar el despacho, salio con errores
                        Return New ReadFiles With {.FileName = (_DDT), .Status = ReadFiles.StatusEnum.ERR, .ResultFile = New List(Of Result)(New Result() {New Result With {.IDDT = _DDT,
                                                                                            .Item = String.Empty,
                                                                                            .Causante = "VALIDACION",
                                                                                            .Numero = "-9999",
                                                                                            .Descripcion = "Se cancelo la validación total en el KIT.",
                                                                                            .EstSegGen = "V",
                                                                                            .EstIngBr = estIB,
                                                                                            .EstItems = "X"
                                                         }})}
                    End If
                    ' ResultFile is Nothing here; ValidateIDDT only reads Status from this result.
                    Return New ReadFiles With {.FileName = (_DDT), .Status = ReadFiles.StatusEnum.OK, .ResultFile = (Nothing)}
                Case Else
                    ' Without a profile, a declarant message shown during validation is answered
                    ' with "OK" after 1 s.
                    If String.IsNullOrEmpty(perfil) AndAlso CheckIfWindowExist(msgDeclarante) Then
                        CheckAreMessages(ConfirmDeclarantButtonText, 1000)
                    End If
                    'Vuelvo al inicio
                    Thread.Sleep(500)
                    Various.IsCanceledThread(ct)
            End Select

        End While


    End Function

    ''' <summary>
    ''' Doubles single quotes so the value fits inside a '...' SQL literal; for example, a'b becomes
    ''' a''b. Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return If(value, String.Empty).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Closes a form that is still shown by an earlier running thread, then shows a new progress
    ''' form modally on a fresh STA thread, as Windows Forms requires, without blocking the caller.
    ''' Exceptions go to ScreenUtils.ShowCriticalError instead of reaching the caller.
    ''' </summary>
    Public Sub ShowProgressValidation(ByVal winHandle As IntPtr, ByVal frameHandle As IntPtr)
        Try
            ' When threadProgress is Nothing, "?." gives Nothing and Equals returns False, so the
            ' first call skips the close.
            If (threadProgress?.ThreadState).Equals(System.Threading.ThreadState.Running) AndAlso Not threadProgress Is Nothing Then
                progressValidationForm.Invoke(Sub() progressValidationForm.Close())
            End If
            threadProgress = New Thread(Sub()
                                            progressValidationForm = New ShowProgressValidation()
                                            ' DDT and ct are read from the fields when the new
                                            ' thread runs, not when it is created.
                                            progressValidationForm.ShowDialog(DDT, winHandle, frameHandle, ct)
                                        End Sub)
            threadProgress.SetApartmentState(ApartmentState.STA)
            threadProgress.Start()
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Reads every row: column 0 becomes Text and columns 1 to n-1 go to SubItemTexts. AutoIt
    ''' returns the counts as text, and a list with no rows gives an empty list.
    ''' </summary>
    Public Function GetListViewText(ByVal winHnd As IntPtr, ByVal ctlhnd As IntPtr) As List(Of ListViewItemData)
        Dim pLst As New List(Of ListViewItemData)

        Dim itemcount = Convert.ToInt32(AutoIt.AutoItX.ControlListView(winHnd, ctlhnd, "GetItemCount"))
        Dim itemSubCount = Convert.ToInt32(AutoIt.AutoItX.ControlListView(winHnd, ctlhnd, "GetSubItemCount"))

        For i As Integer = 0 To itemcount - 1
            Dim text = AutomationLib.ListViewAutomation.GetText(ctlhnd, i, 0)
            Dim itmLst As New ListViewItemData(text)

            ' Sub-items start at column 1, so SubItemTexts(0) is column 1 and SubItemTexts(1) is
            ' column 2. LineTraductionSOLVELIX and ValidateDOCUMENTOS index by this offset.
            For j As Integer = 1 To itemSubCount - 1
                text = AutomationLib.ListViewAutomation.GetText(ctlhnd, i, j)
                itmLst.SubItemTexts.Add(text)
            Next
            pLst.Add(itmLst)
        Next

        Return pLst

    End Function

    ''' <summary>
    ''' Returns the index of the first row that AutomationLib reports as selected (a value above 0),
    ''' or -1.
    ''' </summary>
    Public Function GetSelectedItemListView(ByVal winHnd As IntPtr, ByVal ctlhnd As IntPtr) As Integer
        Dim itemcount = Convert.ToInt32(AutoIt.AutoItX.ControlListView(winHnd, ctlhnd, "GetItemCount"))

        For i As Integer = 0 To itemcount - 1
            Dim selected = AutomationLib.ListViewAutomation.GetSelectedItem(ctlhnd, i)
            If selected.ToInt32 > 0 Then
                Return i
            End If

        Next
        Return -1
    End Function
    Public Sub ListViewSelect(ByVal listViewHnd As IntPtr, ByVal itemId As Integer)
        AutomationLib.ListViewAutomation.SelectItem(listViewHnd, itemId)
    End Sub

    ''' <summary>
    ''' Returns the first row whose chosen column contains text as a substring. subItmId 0 is the
    ''' main column and n reads SubItemTexts(n-1); for example, 2 checks SubItemTexts(1). Rows with
    ''' too few sub-items are skipped. Because of the substring match, "12" also finds "A12B". Read
    ''' errors are rethrown as ArgumentException that names the text.
    ''' </summary>
    Public Function ListViewFind(ByVal winHnd As IntPtr, _
                               ByVal ctlhnd As IntPtr, _
                               ByVal text As String, _
                               Optional ByVal subItmId As Integer = 0) As Integer

        Try
            Dim items As List(Of ListViewItemData) = GetListViewText(winHnd, ctlhnd)
            Dim RowId = 0
            For Each vitem As ListViewItemData In items
                If subItmId = 0 Then
                    If vitem.Text.Contains(text) Then
                        Return RowId
                    End If
                ElseIf subItmId <= vitem.SubItemTexts.Count AndAlso vitem.SubItemTexts(subItmId - 1).Contains(text) Then
                    Return RowId
                End If
                RowId = RowId + 1
            Next
            Return -1
        Catch ex As Exception
            Throw New ArgumentException(String.Format("Problema para encontrar '{0}' en el ListView", text), ex)
        End Try


    End Function


    ''' <summary>
    ''' Opens the modify list, takes the first row's text as DDT and cancels the dialog, so nothing
    ''' is selected in the kit. An empty list throws, or returns Nothing when throwError is False. A
    ''' failed post always throws.
    ''' </summary>
    Public Function GetDDT(ByVal cts As CancellationToken, Optional ByVal throwError As Boolean = True, Optional ByVal time As Integer = 3) As String
        ct = cts
        mainHandle = GetWindowHandleByName(mainAppTitle)
        If WindowAutomation.PostCommandMessage(mainHandle, ItemModDestination, IntPtr.Zero) Then
            Dim winselect = WaitForWindow(selectDeclarationTitle)

            Dim ctrlselect = GetControlHandle(winselect, ListViewControlClass, "")

            Dim declarationList = GetListViewText(winselect, ctrlselect)
            If declarationList Is Nothing OrElse declarationList.Count = 0 Then
                ControlClick(winselect, CommandButtonClass, CancelButtonText)
                If throwError Then
                    Throw New WelbeToException("60")
                End If
                Return Nothing
            Else
                DDT = declarationList(0).Text
                ControlClick(winselect, CommandButtonClass, CancelButtonText)

                Return DDT

            End If


        Else
            Throw New WelbeToException("61")
        End If

    End Function

    ''' <summary>
    ''' With DeclaraIngresosBrutos False, nothing is opened and estIB becomes "V". Otherwise the
    ''' dialog must open within 4 s or the method throws. An empty text box or a message after
    ''' accepting cancels the dialog and returns False, and estIB keeps "-".
    ''' </summary>
    Private Function ValidateIB() As Boolean
        If DeclaraIngresosBrutos Then
            If Not WindowAutomation.PostCommandMessage(mainHandle, ItemIngresosBrutos, IntPtr.Zero) OrElse AutoIt.AutoItX.WinWait(ibTitle, String.Empty, CInt(Math.Ceiling(SleepingTime / 1000))) = 0 Then
                Throw New WelbeToException("67")
            End If
            Dim bur As IntPtr = WaitForWindow(ibTitle)
            Thread.Sleep(SleepingTime)
            Dim bulto As IntPtr = GetControlHandle(bur, TextBoxClass, "")
            Dim valor As String = GetTexInControl(bulto)
            If String.IsNullOrEmpty(valor) Then
                ControlClick(bur, CommandButtonClass, CancelButtonText)
                Return False
            End If
            ControlClick(bur, CommandButtonClass, AcceptAmperButtonText)
            'Debido a que despues de darle aceptar el ingreso de datos puede devolver errores
            If CheckAreMessages(AcceptSPAButtonText) OrElse CheckAreMessages("OK", 0) Then
                ControlClick(bur, CommandButtonClass, CancelButtonText)
                Return False
            End If
        End If
        estIB = "V"
        Return True
    End Function

    ''' <summary>
    ''' Opens bultos, which must appear within 4 s or the method throws, and accepts. A message box
    ''' is followed by up to two more Aceptar or OK answers and a Cancel, and the result is ERR with
    ''' EstBultos "X" and the other flags as they stand. Success sets estBUL to "V" and returns OK
    ''' with ResultFile Nothing.
    ''' </summary>
    Private Function ValidateBULTOS() As ReadFiles
        Dim pReadFile As New ReadFiles
        'bultos 31
        If Not WindowAutomation.PostCommandMessage(mainHandle, ItemBultos, IntPtr.Zero) OrElse AutoIt.AutoItX.WinWait(bulTitle, String.Empty, CInt(Math.Ceiling(SleepingTime / 1000))) = 0 Then
            Throw New WelbeToException("68")
        End If
        Dim bulto As IntPtr = WaitForWindow(bulTitle)
        Thread.Sleep(SleepingTime)
        ControlClick(bulto, CommandButtonClass, AcceptAmperButtonText)
        If CheckAreMessages(AcceptSPAButtonText) OrElse CheckAreMessages("OK", 0) Then
            CheckAreMessages(AcceptSPAButtonText)
            CheckAreMessages("OK", 0)
            ControlClick(bulto, CommandButtonClass, CancelButtonText)

            pReadFile.FileName = Me._DDT
            pReadFile.Status = ReadFiles.StatusEnum.ERR
            pReadFile.ResultFile = New List(Of Result) From {New Result With {.IDDT = _DDT,
                                                                                .Item = String.Empty,
                                                                                .Causante = "BULTOS",
                                                                                .Numero = "-9999",
                                                                                .Descripcion = "Hay datos no ingresados o incorrectos en bultos. No se podrá continuar con la validación de este despacho.",
                                                                                            .EstSegGen = "V",
                                                                                            .EstIngBr = estIB,
                                                                                            .EstItems = estItem,
                                                                                            .EstDocs = estDOC,
                                                                                            .EstBultos = "X"}}
            Return pReadFile
        End If

        estBUL = "V"
        pReadFile.FileName = Me._DDT
        pReadFile.Status = ReadFiles.StatusEnum.OK
        pReadFile.ResultFile = Nothing
        Return pReadFile
    End Function

    ''' <summary>
    ''' Posts the end-treatment command without waiting for it to take effect. IMustSelectDDT waits
    ''' on the title itself.
    ''' </summary>
    Public Sub FinishTreatment()
        mainHandle = GetWindowHandleByName(mainAppTitle)
        WindowAutomation.PostCommandMessage(mainHandle, ItemTerminarTratamiento, IntPtr.Zero)
    End Sub

    ''' <summary>
    ''' Pages through the items in the validation window. On each page, rows whose column 2 is
    ''' neither "S" nor "N" become DOCUMENTOS errors, and "Siguiente" is then clicked until the
    ''' frame text changes. The loop ends when a page's text equals the previous one. Errors cancel
    ''' the window and set estDOC and estItem to "X"; with none, the window is accepted and both are
    ''' set to "V".
    ''' </summary>
    Private Function ValidateDOCUMENTOS() As List(Of Result)


        Dim winHandle = WaitForWindow(validationTitle)
        Dim buttonHandle As IntPtr = GetControlHandle(winHandle, CommandButtonClass, DOCSigButton)
        Dim ListviewHnd As IntPtr = GetControlHandle(winHandle, ListViewControlClass, "")
        Dim titleHandle As IntPtr = GetControlHandle(winHandle, VTFrameDocs)
        Dim titleBefore As String = String.Empty
        Dim pErrorList As New List(Of Result)

        Do While (True)
            Dim titleText = GetTexInControl(titleHandle)
            ' The first pass always continues because titleBefore starts empty, unless the frame
            ' text is empty too.
            If titleBefore.Equals(titleText) Then
                Exit Do
            End If
            Dim items As List(Of ListViewItemData) = GetListViewText(winHandle, ListviewHnd)
            If items Is Nothing OrElse items.Count = 0 Then

                ' A page with no rows throws instead of ending the loop.
                Throw New WelbeToException("69")

            End If
            For i As Integer = 0 To items.Count - 1
                ' SubItemTexts(1) is list column 2, so every row needs at least three columns.
                If Not "S".Equals(items(i).SubItemTexts(1)) AndAlso Not "N".Equals(items(i).SubItemTexts(1)) Then

                    pErrorList.Add(New Result With {.IDDT = "",
                                                   .Item = titleText.Substring(19, 4),
                                                   .Causante = "DOCUMENTOS",
                                                   .Numero = "-9999",
                                                   .Descripcion = String.Format("Se debe informar el documento {0} ({1}).", items(i).Text, items(i).SubItemTexts(0)),
                                                   .EstSegGen = "V", .EstIngBr = estIB, .EstItems = "X", .EstDocs = "X"})


                End If
            Next

            ' i runs from 0 to 5, so there are up to six clicks with 500 ms before and after each.
            ' If the text never changes, the next pass sees the same title and the loop ends.
            For i As Integer = 0 To QantofIntentsInDocuments
                Thread.Sleep(500)

                WindowAutomation.PostClickMessage(buttonHandle)
                Thread.Sleep(500)
                If GetTexInControl(titleHandle).Equals(titleText) = False Then
                    Exit For
                End If
                Various.IsCanceledThread(ct)
            Next
            titleBefore = titleText
            Various.IsCanceledThread(ct)
        Loop
        If pErrorList.Count > 0 Then
            estDOC = String.Format("X")
            estItem = String.Format("X")
            ControlClick(winHandle, CommandButtonClass, CancelButtonText)

        Else
            estDOC = String.Format("V")
            estItem = String.Format("V")
            ControlClick(winHandle, CommandButtonClass, AcceptAmperButtonText)
        End If
        Return pErrorList


    End Function
    ''' <summary>
    ''' Reads the declaration's row first, and lst(0) is used later, so the query must return a row.
    ''' Then it opens the modify list, selects the row containing iddt and accepts. A declaration in
    ''' the DeclaracionEstadoValido state gets "&amp;No" on the confirmation and the summary closed.
    ''' Otherwise, unless stopScreenDeclaration is set, the detail form is accepted, and a message
    ''' there cancels it, ends treatment and throws.
    ''' </summary>
    Public Sub SelectDDT(ByVal iddt As String, ByVal cts As CancellationToken, Optional ByVal stopScreenDeclaration As Boolean = False)
        Dim db As New DraftReader.Database With {.ConectionString = Various.ConnectionString}
        Dim lst = db.QueryDB(Of UserDDTs)(String.Format("SELECT IDDT, LDDTNOMFOD,ISTA, IEXT, LDDTNOMIOE, CDDTSTUSGG, CDDTSTUBUL,(select count(*) from KitSQL.dbo.ART where IDDT=DDT.IDDT) as NITEM,(select count(*) from KitSQL.dbo.ART where IDDT=DDT.IDDT and ART.CARTETA='C') as NITEMVAL,(select count(*) from KitSQL.dbo.ART where IDDT=DDT.IDDT and ART.CARTETA='I') as NITEMINVAL, CASE WHEN (select count(*) from KitSQL.dbo.ART where IDDT=DDT.IDDT and ART.CARTETA='I')= 0 THEN 'C' ELSE 'I' END AS ITEMS, dddtoficia from KitSQL.dbo.DDT where IDDT='{0}'", SqlText(iddt)))
        ViewReport.CheckIfValid(lst)
        ct = cts
        ' WinWait allows Ceiling(3500/1000) = 4 s, and a failed post or a timeout throws.
        If Not WindowAutomation.PostCommandMessage(mainHandle, ItemModDestination, IntPtr.Zero) OrElse AutoIt.AutoItX.WinWait(selectDeclarationTitle, String.Empty, CInt(Math.Ceiling(SleepingTime / 1000))) = 0 Then

            Throw New WelbeToException("61")
        End If

        Dim winselect = WaitForWindow(selectDeclarationTitle)
        Dim listView As IntPtr = GetControlHandle(winselect, ListViewControlClass, "")
        Dim itmnum = ListViewFind(winselect, listView, iddt, 0)
        If itmnum = -1 Then
            ControlClick(winselect, CommandButtonClass, CancelButtonText)
            Throw New WelbeToException("70")
        End If
        ListViewSelect(listView, itmnum)
        ' DDT is set as soon as the row is selected, before the kit confirms it.
        DDT = iddt
        ControlClick(winselect, CommandButtonClass, AcceptAmperButtonText)
        If My.Resources.DeclaracionEstadoValido.Equals(lst(0).CDDTSTUSGG) Then
            ControlClick(declarationWarning, ButtonClass, NoAmperButtonText)
            ControlClick(declarationSummary, CommandButtonClass, OkButtonText)
        Else
            If Not stopScreenDeclaration Then
                winselect = WaitForWindow(declarationTitle)
                ControlClick(winselect, CommandButtonClass, AcceptAmperButtonText)

                If CheckAreMessages(AcceptSPAButtonText) OrElse CheckAreMessages("OK", 0) Then

                    ControlClick(winselect, CommandButtonClass, CancelButtonText)
                    FinishTreatment()
                    Throw New WelbeToException("71")

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' When ITEMS for iddt equals DeclaracionEstadoValido, or finalizetreatment is True, it ends
    ''' treatment, requires a state with no DDT and returns True. Otherwise iddt must already be the
    ''' selected DDT, or the method throws, and it returns False.
    ''' </summary>
    Public Function IMustSelectDDT(ByVal iddt As String, Optional finalizetreatment As Boolean = False) As Boolean
        Dim db As New DraftReader.Database With {.ConectionString = Various.ConnectionString}
        Dim lst = db.QueryDB(Of UserDDTs)(String.Format("SELECT IDDT, LDDTNOMFOD,ISTA, IEXT, LDDTNOMIOE, CDDTSTUSGG, CDDTSTUBUL,(select count(*) from KitSQL.dbo.ART where IDDT=DDT.IDDT) as NITEM,(select count(*) from KitSQL.dbo.ART where IDDT=DDT.IDDT and ART.CARTETA='C') as NITEMVAL,(select count(*) from KitSQL.dbo.ART where IDDT=DDT.IDDT and ART.CARTETA='I') as NITEMINVAL, CASE WHEN (select count(*) from KitSQL.dbo.ART where IDDT=DDT.IDDT and ART.CARTETA='I')= 0 THEN 'C' ELSE 'I' END AS ITEMS, dddtoficia from KitSQL.dbo.DDT where IDDT='{0}'", SqlText(iddt)))
        ViewReport.CheckIfValid(lst)
        If (lst.Count > 0 AndAlso My.Resources.DeclaracionEstadoValido.Equals(lst(0).ITEMS)) OrElse finalizetreatment Then
            FinishTreatment()
            Dim waitTimer As Stopwatch = Stopwatch.StartNew()
            ' For example, the title goes from "X - Y - 123" to "X - Y" once treatment ends. The
            ' loop stops then, or after Timeout (20 s), whichever comes first.
            While CheckIfSelectedDDT() AndAlso waitTimer.ElapsedMilliseconds < Timeout
                Thread.Sleep(500)
            End While
            ' Besides checking that no DDT is left, CheckStartConditions with NO closes leftover
            ' dialogs and counts open forms.
            CheckStartConditions(SelectedDDT.NO)
            Return True
        Else
            CheckStartConditions(SelectedDDT.SI)
            If Not _DDT.Equals(iddt) Then

                Throw New WelbeToException("72", New Object() {iddt})

            End If
            Return False
        End If
    End Function
    ''' <summary>
    ''' Uses mainHandle as last set. Polls the title every 500 ms for up to Timeout (20 s) until it
    ''' no longer contains "-".
    ''' </summary>
    Public Sub DisconectUser()
        WindowAutomation.PostCommandMessage(mainHandle, ItemDesconexion, IntPtr.Zero)
        Dim waitTimer As Stopwatch = Stopwatch.StartNew()
        While GetWindowTitle(mainHandle).Contains("-") AndAlso waitTimer.ElapsedMilliseconds < Timeout
            Thread.Sleep(500)
        End While
        ' A title that still has a "-" once the wait after the disconnect command ends means the
        ' user is still connected.
        If GetWindowTitle(mainHandle).Contains("-") Then

            Throw New WelbeToException("73")

        End If
    End Sub

End Class
