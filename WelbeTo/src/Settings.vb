''' <summary>
''' Fixed values of the program: texts, registry keys, file and program names, addresses. Not the
''' user's settings, which are My.Settings.
''' </summary>
Public Class Settings

    Public Const VoidString As String = ""
    Public Const Si_DB As String = "S"

    ''' <summary>
    ''' The version label: {0} the version, {1} the licence kind.
    ''' </summary>
    Public Const Version_Format As String = "Versión {0} - {1}"
    Public Const Version_Premium As String = "Premium"
    Public Const Version_Standard As String = "Estándar"

    ''' <summary>
    ''' The update file the updater reads at start of the licence check, on the backend the service
    ''' address setting names.
    ''' </summary>
    Public Shared ReadOnly Property PathUpdate As String
        Get
            Return DraftReader.WebRequest.ServiceAddress("https://api.portal.example/WelbeToCoreEncrypt/Update/WelbeTo.xml")
        End Get
    End Property
    Public Const ReflexWeb As String = "http://api.portal.example/Reflex/Site/"

    ''' <summary>
    ''' A program whose name holds this marker runs for PreMaria.
    ''' </summary>
    Public Const Exe_PreMaria As String = "PreMaria"
    ''' <summary>
    ''' Process name of the Kit in Reflex operation.
    ''' </summary>
    Public Const Exe_Reflex As String = "KitReflex"
    ''' <summary>
    ''' True: the program works on the SIM database the licence call gave (deposit passages write to it).
    ''' </summary>
    Public Shared IsWebClientModeOn As Boolean = True

    ''' <summary>
    ''' The Kit's tariff and client files, written to the system folder.
    ''' </summary>
    Public Const Arancel_File As String = "ARANCEL.DAT"
    Public Const CLIENTE_FILE As String = "ESDCLMT.DAT"

    ''' <summary>
    ''' The SIM database the result screens read: the one the licence gave.
    ''' </summary>
    Public Shared ReadOnly Property csintDB As String
        Get
            Return AppGlobals.ConectionString
        End Get
    End Property

    ''' <summary>
    ''' Ending of the name of a declaration sent on from another broker.
    ''' </summary>
    Public Const FWD_Extension As String = ".FWD"
    ''' <summary>
    ''' ART.CARTETA of an item to add (invalid) and of an item to keep (valid).
    ''' </summary>
    Public Const ART_CARTETA_AGREGAR As String = "A"
    Public Const ART_CARTETA_MANTENER As String = "M"

    Public Const Key_PrintCheck As String = "PrintCheck"
    Public Const Period_StaffTables As String = "Period"

    ''' <summary>
    ''' The moment written on each line of a result log.
    ''' </summary>
    Public Shared ReadOnly Property LogDate As String
        Get
            Return Now.ToString("dd/MM/yyyy HH:mm:ss")
        End Get
    End Property

    ''' <summary>
    ''' The results of the licence call.
    ''' </summary>
    Public Class Enums
        Public Const [True] As String = "True"
        Public Const [False] As String = "False"
    End Class

End Class
