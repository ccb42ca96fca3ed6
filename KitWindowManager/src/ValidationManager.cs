/*
 * Drives a Windows desktop declaration application through window automation. It opens screens by
 * sending menu command IDs to the main window, finds dialogs by title or control class, types
 * values, clicks buttons and reads back labels and list views. The public entry points reset the
 * shared Responses collector and cache the main window in MainWhnd; ProcessDraft then runs the
 * cover, gross income, total item validation and bulks steps in that order. Tariff dialogs met
 * during validation are answered from the stored interactions in extras, or by asking the user,
 * and every answer, missing datum and error is recorded in Responses. The same answer lookup
 * serves requests arriving through TCPService, and ValidateDeclaration and OnlyValidateArticles
 * catch and log failures after AddProcessingError has stored a coded error.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Linq;
using System.Threading;
using System.Windows.Forms;
using System.IO;
using System.Text;

using AutomationLib;
using KitWindowManager.Extensions;
using KitWindowManager.Helpers;
using KitWindowManager.Models;
using KitWindowManager.Services;
using KitWindowManager.UI;
using KitWindowManager.Services.Models;

using Microsoft.Win32;
using Newtonsoft.Json;

namespace KitWindowManager
{
    /// <summary>
    /// State is shared across calls: MainWhnd caches the main window, Responses collects the
    /// outcome of the current run, extras holds the draft's stored answers and IMustUpdateProfile
    /// marks that template answers must be saved. Entry points replace Responses when they start,
    /// so the results of one run are gone once another begins.
    /// </summary>
    public class ValidationManager
    {
        #region Constantes         

        // Ventana validación total
        private const string VTTitle = "Validación Total de Items";
        private const string VTOkButton = "&Validar Items";
        private const string VTErrorsTitle = "Errores - Validación Total de Items";

        // Ventana de acción del arancel TXT
        private const string TXTActionTitle = "Pregunta del arancel";

        // Ventana de acción del arancel DMSG
        private const string DMSGActionTitle = "Mensaje al declarante";

        /// <summary>
        /// Prefix of the progress label in the total-validation window; GetArticleNumber parses the
        /// text after it as the current item number.
        /// </summary>
        private const string VTItemNumberLabel = "Declaración - Validando Item:";
        /// <summary>
        /// Query for the frame whose text carries that progress label.
        /// </summary>
        private const string VTItemNumberCtrlID = "[CLASS:ThunderRT6Frame;INSTANCE:2]";

        //Acciones sobre AOPT en validacion total 
        private const string AOPTActionTitle = "Seleccion de una opcion";

        // Ventana de acciones del arancel COMP
        private const string COMActionTitle = "Ingreso de dato complementario";
        /// <summary>
        /// Prefix that ExtractCOMText cuts off to reach the name of the requested complementary
        /// value; the name ends at the next " :".
        /// </summary>
        private const string COMActionText = "Ingrese por favor el valor de ";
        /// <summary>
        /// Title of the window shown when the application rejects a complementary value;
        /// ProcessCOMActions waits for it to close and then asks again.
        /// </summary>
        private const string COMActionErrorTitle = "Arancel";
        //Opciones dialog confirmacion arancel TXT 
        private const int TXT_COMMAND_CANCEL = 2;
        /// <summary>
        /// Dialog command IDs for yes and no. Besides the tariff yes/no dialog they answer the
        /// fractions question in ProcessMultipleManifests, and padded to four digits they form the
        /// answers returned over TCP.
        /// </summary>
        private const int TXT_COMMAND_YES = 6;
        private const int TXT_COMMAND_NO = 7;

        //Opciones window COMP 
        private const int CPL_COMMAND_VALIDATE = 209;
        /// <summary>
        /// Control IDs inside the complementary-value dialog: the validate button, the cancel
        /// button and the edit box that receives the typed value.
        /// </summary>
        private const int CPL_COMMAND_CANCEL = 210;
        private const int CPL_CTRL_EDIT = 207;

        //Opciones window AOPTDlg
        private const int OPT_COMMAND_SELECT = 214;
        /// <summary>
        /// Control IDs of the option dialog for select, none and cancel; ProcessAOPTActions chooses
        /// among them from the stored index.
        /// </summary>
        private const int OPT_COMMAND_NONE = 212;
        private const int OPT_COMMAND_CANCEL = 213;
        private const string OPT_LISTBOX_CLASS = "[CLASS:ListBox]";

        // Frame de la validación de documentos
        private const string DOCS_FRAME_CLASS = "[CLASS:ThunderRT6Frame; INSTANCE:1]";
        /// <summary>
        /// Prefix of the documents frame caption; ExtractItemFromFrameText parses the four
        /// characters after it as the item number.
        /// </summary>
        private const string DOCS_FRAME_TEXT_TEMPLATE = "Documentos - Item: ";
        private const string DOCS_NEXT_BUTTON_TEXT = "Si&guiente   >>";

        // Cancelación de la ejecución del arancel
        private const string ARA_CANCELLATION_TEXT = "La ejecucion del arancel ha sido cancelada por el usuario";

        //Mensaje de que el arancel finalizo y se debera modificar solo los que dieron error
        private const string VTOkErrorTitle = "Error";

        private const string AutoLiqerrText = "Liquidación manual";

        /// <summary>
        /// Set by AddArancelAnswer when a new answer joins the template list; SaveProfile persists
        /// extras only while it is true, and ValidateArticles clears it at the start of each run.
        /// </summary>
        private bool IMustUpdateProfile;

        // Ventanas del tratamiento de despachos
        private const string CoverTitle = "Declaración Detallada";
        private const string SeletcDraftTitle = "Declaraciones ingresadas para modificar";
        private const string RemoveDraftTitle = "Declaraciones ingresadas para suprimir";
        private const string LoginTitle = "Conexión con clave fiscal";
        private const string ListTitle = "Lista Desplegable";
        private const string ItemTitle = "Item";
        private const string IBWarningTitle = "Sistema Informático MARIA - Advertencia";
        private const string IBTitle = "Ingresos Brutos";
        private const string BulkTitle = "Manifiesto/Medio de transporte - Bultos";
        private const string BulksMultipleManifestsTitlesText = "Manifiestos de titulos no cancelados";

        private const string PACOriginCertTitle = "CERTIFICACION PAC/ORIGEN";
        private const string AcceptPACOriginButton = "Aceptar";
        private const string PACOriginCertErrTitle = "SIM";
        private const string PACOriginCertErrTextQuery = "[CLASS:Static; INSTANCE:1]";
        private const string CancelPACOriginButton = "Cancelar";
        private const string AcceptButtonText = "&Aceptar";
        private const string CancelButtonText = "&Cancelar";
        private const string OkButtonText = "&Ok";

        private const string NotOkToPrgnTitle = "1109 - No podrá validar el presupuesto general. Solo visualizarlo.";
        private const string GeneralLiquidationTitle = "Presupuesto General";
        private const string CancelPresGrlButtonText = "&Cancel";
        private const string SavePresGrlButtonText = "&Almacenar";
        private const string PrGrlAraErrorTitle = "SIM - Error";
        private const string PrGrlErrorTitle = "SIM";
        private const string PrGrlCoverPresButtonText = "&Presup. Caratula";
        private const string PrGrlCoverPresupTitle = "Presupuesto Caratula";
        private const string PrGrlMarcasErrorTitle = "MARCAS";
        private const string PrGrlInternalErrorTitle = "Error Interno";

        private const int PRGRL_COVER_LIQ_BTN_ID = 4;
        private const int PRGRL_COVER_LIQ_CANCEL_BTN_ID = 2;

        private const int PRGRL_CANCEL_BTN_ID = 2;

        private static PrGrlTabInfo PGRL_TAB_INFO = new PrGrlTabInfo()
        {
            TitlesOffsetY = 10,
            Count = 4,
            ControlHeight = 273,
            ControlWidth = 641
        };

        private const string PrGnrlCoverDocsLvQuery = "[CLASS:ListView20WndClass; INSTANCE:2]";
        private const string PrGnrlCoverLiquLvQuery = "[CLASS:ListView20WndClass; INSTANCE:1]";

        private const string PrGnrlLiquGralLvQuery = "[CLASS:ListView20WndClass; INSTANCE:1]";
        private const string PrGnrlBenefitsLvQuery = "[CLASS:ListView20WndClass; INSTANCE:2]";

        private const string PrGnrlPaymentsLvQuery = "[CLASS:ListView20WndClass; INSTANCE:3]";
        private const string PrGnrlPaymentsYearCtlQuery = "[CLASS:ThunderRT6TextBox; INSTANCE:1]";
        private const string PrGnrlPaymentsAccountCtlQuery = "[CLASS:ThunderRT6TextBox; INSTANCE:5]";
        private const string PrGnrlPaymentsMethodCtlQuery = "[CLASS:ThunderRT6TextBox; INSTANCE:2]";
        private const string PrGnrlPaymentsNumberCtlQuery = "[CLASS:ThunderRT6TextBox; INSTANCE:4]";
        private const string PrGnrlPaymentsAmountCtlQuery = "[CLASS:ThunderRT6TextBox; INSTANCE:3]";
        private const string PrGnrlPaymentsInsertCtlQuery = "[CLASS:ThunderRT6CommandButton; INSTANCE:12]";

        private const string PrGnrlWarrantyLinesLvQuery = "[CLASS:ListView20WndClass; INSTANCE:4]";
        private const string PrGnrlWarrantyLinesNumberCtlQuery = "[CLASS:ThunderRT6TextBox; INSTANCE:6]";
        private const string PrGnrlWarrantyLinesMotiveCtlQuery = "[CLASS:ThunderRT6TextBox; INSTANCE:7]";
        private const string PrGnrlWarrantyLinesAmountCtlQuery = "[CLASS:ThunderRT6TextBox; INSTANCE:8]";
        private const string PrGnrlWarrantyLinesInsertCtlQuery = "[CLASS:ThunderRT6CommandButton; INSTANCE:9]";

        private const string PrGrlCoverLiqCancelButtonText = "&Cancelar";

        private const string PresenceControlQuery = "[CLASS:ThunderRT6TextBox; INSTANCE:1]";
        private const string ReferenceControlQuery = "[CLASS:ThunderRT6TextBox; INSTANCE:2]";
        private const string InsertDocumentText = "&Insertar";

        private const string GenericErrorTitlte = "Sistema Informático MARIA - Error";
        private const string PrGrlTabCtlQuery = "[CLASS:SSTabCtlWndClass; INSTANCE:1]";

        private const string TransporTitleErrorTitle = "Información";
        private const string InvoiceErrorTitle = "21 - Advertencia";

        private const string CoverValidConfirmationTitle = "Confirmación :";
        private const string CoverModifyNoButtonText = "&No";
        private const string CoverSummaryTitle = "Resumen para declaración";

        private const string TransporterServiceErrorTitle = "2070 - Error del servicio";
        private const string TransporterCrlQuery = "[CLASS:ThunderRT6TextBox; INSTANCE:10]";

        private const string ManifestServiceErrorTitle = "Servicio Manifiesto";
        /// <summary>
        /// Matched with Contains, so the dialog text only has to include this opening for
        /// ValidateGeneralLiquidation to waive the message.
        /// </summary>
        private const string InvalidBulkSectionErrorText = "El estado de los bultos es inv";

        // Ingresos Brutos
        private const string IBConditionControlQuery = "[CLASS:ThunderRT6TextBox; INSTANCE:1]";
        private const string IBJurisdictionControlQuery = "[CLASS:ThunderRT6TextBox; INSTANCE:2]";
        private const string IBInsertButtonText = "&Insertar";

        // Items de la pantalla de bultos
        private const string BulkLinesLvQuery = "[CLASS:ListView20WndClass; INSTANCE:1]";
        private const string BulkWeightQuery = "[CLASS:ThunderRT6TextBox; INSTANCE:2]";
        private const string BulkQuantityQuerry = "[CLASS:ThunderRT6TextBox; INSTANCE:3]";
        private const string BulkLineInsertButtonText = "&Insertar";

        private const string BulkMessajeTitle = "Mensaje";

        // Advertencia del manifiesto
        private const string BulkMultipleManifestsWarningTitle = "Informacion";
        /// <summary>
        /// Compared with Equals against the dialog label, so any other wording, even a changed
        /// space, makes ProcessMultipleManifests throw.
        /// </summary>
        private const string BulkMultipleManifestsWarningText = "Hay más de un  manifiesto para el título seleccionado. Deberá seleccionar el que corresponda.";
        private const string BulkMultipleManifestsLvQuery = "[CLASS:ListView20WndClass; INSTANCE:1]";
        // Selección de fracción del titulo
        private const string BulkMultipleManifestsFractionsText = "Desea afectar todas las fracciones ?";
        /// <summary>
        /// Used as the window title of the fractions question, while
        /// BulkMultipleManifestsFractionsText is the label text that must match exactly.
        /// </summary>
        private const string BulkMultipleManifestsFractionsQuestionText = "Elección";
        private const string BulksMultipleManifestsFractionsTitle = "Fracciones";
        private const string BulksMultipleManifestsFractionsLvQuery = "[CLASS:ListView20WndClass; INSTANCE:1]";

        // Impresión final
        private const string PrintTitle = "Impresiones";
        private const string PrintingTitle = "Printing...";
        private const string PrintButtonText = "&Imprimir";
        private const string PrintButtonQuery = "[CLASS:ThunderRT6CommandButton; INSTANCE:5]";
        private const string SavePrintAsTitle_ES = "Guardar impresión como";
        private const string SavePrintAsTitle_EN = "Save Print Output As";
        private const string PathToSaveEditQuery = "[CLASS:Edit; INSTANCE:1]";
        private const string SaveButtonQuery = "[CLASS:Button; INSTANCE:2]";
        private const string PrintExitButtonText = "&Salir";
        private const string ChannelPrintTitle = "Impresión con Canal de Selectividad";
        private const string RetryablePrintErrorText = "Printer error";
        private const string CopiesTextBoxQuery = "[CLASS:ThunderRT6TextBox; INSTANCE:1]";

        // Clase de la ventana de impresión
        private const string PrintFormClass = "ThunderRT6FormDC";

        // Carga de archivo
        private const string UploadFileTitle = "Carga de un despacho";
        private const string UploadFileMessageTitle = "Lectura de Archivos";
        private const string UploadFileErrorMessageTitle = "Errores Producidos en el Proceso";
        private const string AcceptUploadFileButton = "OK";
        private const string ExitUploadFileButton = "&Salir";

        // Títulos comunes
        private const string MainWinTitle = "SIM Versión";
        private const string WarningTitle = "Mensaje de Advertencia";

        //Class names
        private const string TextBoxClass = "ThunderRT6TextBox";
        private const string ButtonClass = "Button";
        private const string CommandButtonClass = "ThunderRT6CommandButton";
        private const string ListViewControlClass = "ListView20WndClass";

        //Picture Chooser
        private const string PictureBoxControlQuery = "[CLASS:ThunderRT6PictureBoxDC; INSTANCE:3]";
        private const string PictureBoxOkButtonQuery = "[CLASS:ThunderRT6CommandButton; INSTANCE:2]";
        private const string PictureBoxTextBoxQuery = "[CLASS:ThunderRT6TextBox; INSTANCE:1]";

        //Error Dialog
        private const string StaticTextQuery = "[CLASS:Static;INSTANCE:2]";
        /// <summary>
        /// Control ID passed to DialogControlHandle to read the message label of the "cannot
        /// validate" dialog in ValidateGeneralLiquidation.
        /// </summary>
        private const int DLG_ERROR_STATIC = 0xFFFF;
        /// <summary>
        /// Command sent to dismiss message dialogs in GetDialogTextAndDismiss,
        /// GetGenericDialogTextAndDismiss, ProcessMultipleManifests and ValidateGeneralLiquidation.
        /// </summary>
        private const int DLG_COMMAND_OK = 2;

        //Dialog Title
        private const string ErrorDlgTitle = "Error:";
        private const string SIMDlgTitle = "Sistema Informático MARIA";
        private const string SIMErrorCxTitle = "SIM - Error";

        //General dialog
        private const string GENERAL_DIALOG_CLASS = "#32770";
        /// <summary>
        /// GENERAL_DIALOG_CLASS is the standard Win32 dialog window class;
        /// GetGenericDialogTextAndDismiss reads this first label and falls back to StaticTextQuery
        /// when it is blank.
        /// </summary>
        private const string GENERAL_DIALOG_LABEL_CLASS = "[CLASS:Static; INSTANCE:1]";
        private const string SIMErrorGenericTitle = "SIM";

        private const string SolvelixkDeclarationMessageTitle = "Mensajes obtenidos para los items de la declaración";
        private const string SolvelixDeclarationMessageButton = "[CLASS: Button; INSTANCE:1]";

        /// <summary>
        /// Cached handle of the main window. GetMainHandle fills it once and then reuses it;
        /// CleanMainHandle, called back from AppControl, resets it to zero so the next lookup
        /// searches again.
        /// </summary>
        private IntPtr MainWhnd = IntPtr.Zero;

        private Models.ILogger Logger;

        /// <summary>
        /// Window-automation helper through which every find, click, command and text operation
        /// passes.
        /// </summary>
        private AppControl apps;


        // Manejo de pantallas
        public SIMResponses Responses;

        /// <summary>
        /// Builds lookup keys from question texts or option lists, creates the action records added
        /// to Responses and loads and saves profiles.
        /// </summary>
        private ArancelActionsService arancelActions;
        private DocumentsService documentsService;
        private DraftsService draftsSrv;
        private ReportPrintingService printsSrv;
        private GrossIncomeService ibSrv;
        private BulksService bulksSrv;
        private TCPService tcpSrv;
        /// <summary>
        /// Stored answers and options for the current draft; set by ValidateDeclaration and
        /// OnlyValidateArticles, or created empty by FindResponseAndSendData when a TCP request
        /// comes first.
        /// </summary>
        private DraftExtras extras;

        enum SIMButtons
        {
            DMSGsButton = 7, //Click
        }

        /// <summary>
        /// Each value is a command ID sent to the main window with SendCmdWait to open that screen.
        /// </summary>
        enum SIMMenuItems
        {
            ConexionTarjeta = 2,               //Click #Command 
            ConexionTitularApoderado = 4,      //Click #Command 
            Desconexion = 10,                  //Click
            LecturaArchivo = 14,    //Click & Parameter
            Salir = 18,                        //Click
            ModDestination = 21,               //Click
            TerminarTratamiento = 23,          //Click

            IngresosBrutos = 25,                //Click
            ValidacionTotal = 30,             //Click & Parameter
            ItemModificar = 28,               //Click & Parameter
            Bultos = 31,
            CertPACOrigen = 32,               //Click
            PresGral = 33,                  //Click & Parameter
            ProvisionalPrint = 35,          //Click & Parameter
            DeclarationConversion = 42,           //Click 
            Officialize = 54,       //Click & Parameter

        }

        /// <summary>
        /// Supplies the configuration (timeouts, connection string, service settings) and the
        /// executable name passed to the prompt forms.
        /// </summary>
        public ExecutionParameters executionParatemers { get; set; }

        /// <summary>
        /// Titles dropped by exact match in GetApplicationWindows.
        /// </summary>
        private readonly string[] WindowsNameToIgnore = { "OleMainThreadWndName", "Default IME", "SIM", "KspWindow", "CicMarshalWnd", "MSCTFIME UI" };

        #endregion

        /// <summary>
        /// Builds every service from the same AppConfig and logger. ArancelActionsService receives
        /// a callback to ExtractCOMText, AppControl receives CleanMainHandle so it can invalidate
        /// the cached main handle, and TCPService receives FindResponseAndSendData so incoming
        /// requests are answered with the same lookup used for on-screen dialogs.
        /// </summary>
        public ValidationManager(ExecutionParameters executionParatemers, Models.ILogger logger)
        {
            this.executionParatemers = executionParatemers;
            Logger = logger;
            ibSrv = new GrossIncomeService(executionParatemers.AppConfig, logger);
            documentsService = new DocumentsService(executionParatemers.AppConfig, logger);
            draftsSrv = new DraftsService(executionParatemers.AppConfig, logger);
            bulksSrv = new BulksService(executionParatemers.AppConfig, logger);
            printsSrv = new ReportPrintingService(executionParatemers.AppConfig, logger);
            arancelActions = new ArancelActionsService(
                logger,
                x => ExtractCOMText(x)
            );

            apps = new AppControl(
                executionParatemers,
                VTTitle,
                logger,
                () => CleanMainHandle()
            );

            tcpSrv = new TCPService(
                    logger,
                    x => FindResponseAndSendData(x)
               );
        }

        private void CleanMainHandle()
        {
            MainWhnd = IntPtr.Zero;
        }

        /// <summary>
        /// Runs total validation and answers each tariff dialog until the validation window closes.
        /// With proccessOnlyDeclaration false it opens the window from the menu and presses the
        /// validate button itself; with true it assumes validation is already running. Each loop
        /// pass reads the current item, handles at most one dialog of each kind, pages through the
        /// documents frame, then checks the final error dialog and the error list. It returns true
        /// on normal completion and after the final error dialog; failures leave as
        /// OperationException with the Articles context.
        /// </summary>
        private bool ValidateArticles(DraftMetadata draft, bool proccessOnlyDeclaration = false)
        {
            try
            {
                // Reset per run so only answers added in this run trigger a profile save.
                IMustUpdateProfile = false;
                Logger.LogDebug("Validando ítems");
                IntPtr vtHnd = IntPtr.Zero;
                if (!proccessOnlyDeclaration)
                {
                    // Opening the screen is a menu command sent to the main window, so MainWhnd
                    // must already be set.
                    apps.SendCmdWait(MainWhnd, IntPtr.Zero, (int)SIMMenuItems.ValidacionTotal);
                    vtHnd = WindowAutomation.FindWindow(null, VTTitle);
                    if (IntPtr.Zero == vtHnd)
                    {
                        Logger.LogError("No se encuentra la ventana de la Validación Total");
                        throw new WindowNotFoundException("No se encuentra la ventana para validar ítems.");
                    }
                    // Optional hook from the draft extras that receives the validation window
                    // before the validate button is pressed.
                    if (this.extras.ActionToExecuteBeforeArticlesValidation != null)
                    {
                        this.extras.ActionToExecuteBeforeArticlesValidation.Invoke(vtHnd);
                    }
                    // Short pause, after which the window is looked up again by title and the
                    // click goes to that newly found handle.
                    Thread.Sleep(500);
                    var vtHnd2 = WindowAutomation.FindWindow(null, VTTitle);
                    apps.SendClickWait(vtHnd2, VTOkButton, CommandButtonClass, !proccessOnlyDeclaration);
                }
                // Ventana de validación total
                vtHnd = WindowAutomation.FindWindow(null, VTTitle);
                string currentItem = string.Empty;

                // Reads the item number at call time, so each handler records its answer against
                // the item shown when it runs.
                Func<string> artResolver = () => GetArticleNumber(vtHnd);

                // The loop ends only when no window with the total-validation title exists.
                while (WindowAutomation.FindWindow(null, VTTitle) != IntPtr.Zero)
                {
                    // An empty id (label missing or unparsable) skips the dialog handlers for this
                    // pass, but documents and errors are still checked.
                    string itemId = artResolver();
                    if (!String.IsNullOrWhiteSpace(itemId))
                    {
                        if (!currentItem.Equals(itemId))
                        {
                            currentItem = itemId;
                        }
                        Logger.LogDebug($"Validando item '{itemId}' de {draft.ArticleCount}");
                        // Each handler returns at once when its dialog is not open, so one pass
                        // answers whatever dialog is showing and a later pass catches the next
                        // one.
                        ProcessDMSGActions(artResolver);
                        ProcessTXTActions(artResolver);
                        ProcessAOPTActions(artResolver);
                        ProcessCOMActions(artResolver);
                    }
                    // Does nothing unless the documents frame is present and visible.
                    ProcessDocuments(vtHnd, draft);

                    //Valido diálogo de finalización de arancel
                    string errors = GetDialogTextAndDismiss(VTOkErrorTitle, StaticTextQuery);
                    // A non-empty error dialog ends the run: the profile is saved, the text is
                    // stored as an error for the current item, the window is cancelled and true is
                    // returned. Text containing the user-cancellation message is not stored,
                    // because AddErrorAction skips it.
                    if (!String.IsNullOrWhiteSpace(errors))
                    {
                        SaveProfile();
                        Logger.LogDebug("Error en la validación total de items: '" + errors + "'");
                        AddErrorAction(errors, itemId);
                        // Algún mecanismo de abortar
                        apps.SendClickWait(vtHnd, "&Cancelar", CommandButtonClass, false);
                        return true;
                    }

                    // Collects the rows of the error list window if it is open; its Accept button
                    // is pressed only when this run opened validation itself.
                    ProcessVTErrors(proccessOnlyDeclaration);

                    // The handle is refreshed through ExistingWindow before waiting for the window
                    // to go idle.
                    vtHnd = apps.ExistingWindow(vtHnd);
                    Logger.LogDebug("Ejecutando validación de ítems");
                    apps.WaitForIdle(vtHnd);
                }
                Logger.LogDebug("Finalizando validación de ítems");

                Logger.LogDebug("Items validados");

                // Template answers added during the run are saved only here or on the error-dialog
                // exit, so an exception thrown earlier skips the save.
                SaveProfile();
                return true;
            }
            catch (WindowNotFoundException wnfe)
            {
                // A missing window or control also stores a coded processing error before being
                // wrapped; automation and service failures are only logged and wrapped.
                Logger.LogInformation($"ERROR - {wnfe}");
                AddProcessingError("Problema operando SIM.", null, SIMOperationContexts.Articles);
                throw new OperationException("Ventana o control no encontrados", SIMOperationContexts.Articles, wnfe);
            }
            catch (AutomationException ae)
            {
                Logger.LogError("Error de automatización: '" + ae.Message + "'");
                throw new OperationException("Error de automatización", SIMOperationContexts.Articles, ae);
            }
            catch (SIMServiceException sse)
            {
                Logger.LogError("Error de servicio: '" + sse.Message + "'");
                throw new OperationException("Error de Error de servicio", SIMOperationContexts.Articles, sse);
            }
        }

        /// <summary>
        /// True while a window with the total-validation title exists.
        /// </summary>
        public bool CheckIfTotalValidationWindowExist()
        {
            return apps.ExistingWindow(VTTitle, false) != IntPtr.Zero;
        }

        /// <summary>
        /// Public wrapper around GetArticleNumber for callers that already hold the validation
        /// window handle.
        /// </summary>
        public string GetItemNumberProcessInTotalValidation(IntPtr validationHandel)
        {
            return GetArticleNumber(validationHandel);
        }

        /// <summary>
        /// Persists extras through arancelActions only when a template answer was added during this
        /// run.
        /// </summary>
        private void SaveProfile()
        {
            if (IMustUpdateProfile)
            {
                arancelActions.SaveProfile(extras);
            }
        }

        /// <summary>
        /// Answers a request from TCPService with the same stored interactions as the on-screen
        /// dialogs. The reply starts unacknowledged with the request's action type, and each branch
        /// sets Acknowledged and Answer only when it finds or records an answer. A null request
        /// skips every branch and gets the unacknowledged reply; an exception also returns the
        /// reply as built so far.
        /// </summary>
        private TCPDataSend FindResponseAndSendData(TCPDataReceived data)
        {
            var response = new TCPDataSend() { Acknowledged = false, AraAction = data?.AraAction };
            try
            {
                // Created here when missing, so a request handled before any entry point has run
                // still finds non-null collectors.
                if (Responses == null)
                {
                    Responses = new SIMResponses();
                }
                if (extras == null)
                {
                    extras = new DraftExtras();
                }
                // Messages need no stored answer: they are always acknowledged with true and
                // recorded against the item.
                if (data?.AraAction == ArancelActionType.Message)
                {
                    response.Acknowledged = true;
                    response.Answer = true;
                    AddArticleMessage(data.Question, data.ItemNumber);
                }
                if (data?.AraAction == ArancelActionType.Question)
                {
                    var ans = FindArancelAnswer(data.ItemNumber, data.Question);
                    if (ans != null)
                    {
                        // The stored response is turned into text and parsed as a boolean; text
                        // that is not true or false parses as false. True sends the yes command as
                        // "0006", false the no command as "0007".
                        Boolean.TryParse(ans.Response.ToString(), out var dontAnswerTheQuestion);
                        response.Acknowledged = true;
                        response.Answer = dontAnswerTheQuestion ? TXT_COMMAND_YES.ToString().PadLeft(4, '0') : TXT_COMMAND_NO.ToString().PadLeft(4, '0');
                        Responses.AddArticleResponse(data.ItemNumber, ans);
                    }
                }
                if (data?.AraAction == ArancelActionType.Option)
                {
                    //Por el formato que genera lo kit, te la pueden pasar concatenada por un ¨
                    var opts = data.Question.Split(new string[] { "¨" }, StringSplitOptions.RemoveEmptyEntries);
                    // The option list can arrive joined by "¨"; its pieces build the same list key
                    // that ProcessAOPTActions uses for on-screen option lists.
                    AraAction ans = FindArancelAnswer(data.ItemNumber, opts.ToList());
                    if (ans != null)
                    {
                        var strToSendToTheKit = string.Empty;
                        // The index is sent as four characters: "2" becomes "0002", and "-1"
                        // becomes "-001" with the digits after the minus padded to three.
                        if (ans.Response.ToString().StartsWith("-"))
                        {
                            strToSendToTheKit = ("-" + ans.Response.ToString().Substring(1).PadLeft(3, '0'));
                        }
                        else
                        {
                            strToSendToTheKit = ans.Response.ToString().PadLeft(4, '0');
                        }
                        response.Acknowledged = true;
                        response.Answer = strToSendToTheKit;
                        Responses.AddArticleResponse(data.ItemNumber, ans);
                    }
                    else
                    {
                        // With no stored answer the reply carries the fixed text "-666" while
                        // Acknowledged stays false.
                        response.Answer = "-666";
                    }
                }
                // Document requests get the stored response back unchanged as the answer.
                if (data?.AraAction == ArancelActionType.Document)
                {
                    var ans = FindArancelAnswer(data.ItemNumber, data.Question);
                    if (ans != null)
                    {
                        response.Acknowledged = true;
                        response.Answer = ans.Response;
                        Responses.AddArticleResponse(data.ItemNumber, ans);
                    }
                }
                return response;
            }
            catch (Exception)
            {
                // Exceptions are swallowed so the TCP side always receives a reply.
                return response;
            }
        }

        /// <summary>
        /// Handles the message-to-declarant dialog: reads its text, records it as a message for the
        /// current item and presses its button with the OK command. Returns false when the dialog
        /// is not open.
        /// </summary>
        private bool ProcessDMSGActions(Func<string> artResolver)
        {
            // Ventana de mensaje al despachante
            IntPtr dmsgWHandle = apps.GetWindowHandle(DMSGActionTitle, false);
            // A second lookup with the flag set is tried before concluding that the dialog is
            // absent; the other dialog handlers follow the same pattern.
            if (dmsgWHandle == IntPtr.Zero)
            {
                dmsgWHandle = apps.GetWindowHandle(DMSGActionTitle, true);
            }

            if (dmsgWHandle == IntPtr.Zero)
            {
                return false;
            }

            // Botón de aceptar
            IntPtr dmsgBtn = apps.GetControlHandle(dmsgWHandle, null, ButtonClass, true);

            // Pregunta del arancel
            String dmsgText = AraDialogText(dmsgWHandle);
            AddArticleMessage(dmsgText, artResolver());

            // Pulsamos el botón
            apps.SendCmd(dmsgWHandle, dmsgBtn, DLG_COMMAND_OK);
            Logger.LogDebug("Mensaje al despachante: " + dmsgText);

            return true;
        }

        /// <summary>
        /// Answers a tariff yes/no question. The question text forms the lookup key; when neither
        /// the item's interactions nor the templates hold an answer, CreateTXTForm asks the user
        /// and the answer is kept for this item or, as the form returns, for all items. GetBoolean
        /// decides the command: yes when true, no when false. The answer is always recorded in
        /// Responses. Returns false when the dialog is absent.
        /// </summary>
        private bool ProcessTXTActions(Func<string> artResolver)
        {
            // Ventana de la pregunta del arancel
            IntPtr txtActWnd = apps.GetWindowHandle(TXTActionTitle, false);
            if (txtActWnd == IntPtr.Zero)
            {
                txtActWnd = apps.GetWindowHandle(TXTActionTitle, true);
            }
            if (txtActWnd == IntPtr.Zero)
            {
                return false;
            }

            // Obtenemos los botones de Si y de No
            IntPtr yesButton = apps.DialogControlHandle(txtActWnd, TXT_COMMAND_YES);
            IntPtr noButton = apps.DialogControlHandle(txtActWnd, TXT_COMMAND_NO);
            IntPtr cancelButton = apps.DialogControlHandle(txtActWnd, TXT_COMMAND_CANCEL);

            // Pregunta del arancel
            String question = AraDialogText(txtActWnd);
            Logger.LogDebug("Pregunta arancel: " + question);

            // Buscamos una respuesta en el JSON de entrada
            var item = artResolver();
            // FindArancelAnswer searches the item's own interactions first and falls back to the
            // template list.
            AraAction answer = FindArancelAnswer(item, question);

            if (answer == null)
            {
                var (addInAllItems, Action) = arancelActions.CreateTXTForm(
                                                                        arancelActions,
                                                                        executionParatemers.KitExeName,
                                                                        MainWhnd,
                                                                        txtActWnd,
                                                                        TXTActionTitle,
                                                                        question);
                answer = Action;
                // Stores the new answer so later dialogs with the same question reuse it without
                // prompting.
                AddArancelAnswer(addInAllItems, answer, item);
            }

            if (answer.GetBoolean())
            {
                apps.SendCmd(txtActWnd, noButton, TXT_COMMAND_YES);
            }
            else
            {
                apps.SendCmd(txtActWnd, yesButton, TXT_COMMAND_NO);
            }
            Responses.AddArticleResponse(item, answer);
            Logger.LogDebug($"Pregunta contestada: {answer.GetBoolean()}");

            return true;
        }

        /// <summary>
        /// Answers an option-list dialog by index. The visible list texts form the lookup key;
        /// without a stored answer CreateAOPTForm asks the user. A null response or negative index
        /// presses none while the list box is visible and cancels otherwise; an index past the list
        /// also cancels, recording the options as missing information for the item.
        /// </summary>
        private bool ProcessAOPTActions(Func<string> artResolver)
        {
            // Ventana de la pregunta del arancel
            nint AOPTWHnd = apps.GetWindowHandle(AOPTActionTitle, false);
            if (AOPTWHnd == IntPtr.Zero)
            {
                AOPTWHnd = apps.GetWindowHandle(AOPTActionTitle, true);
            }
            if (AOPTWHnd == IntPtr.Zero)
            {
                return false;
            }
            // Without the list box there is nothing to choose from, so the dialog is left
            // untouched.
            nint optsListBox = apps.GetControlHandle(AOPTWHnd, OPT_LISTBOX_CLASS, true);
            if (optsListBox == IntPtr.Zero)
            {
                return false;
            }

            // Título de la pregunta del arancel
            Logger.LogDebug($"Opciones del arancel");

            // Obtenemos los botones de selección y de ninguna opción
            var item = artResolver();
            IntPtr SelectButton = apps.DialogControlHandle(AOPTWHnd, OPT_COMMAND_SELECT);
            IntPtr noneButton = apps.DialogControlHandle(AOPTWHnd, OPT_COMMAND_NONE);
            List<string> opts = apps.GetListBoxTexts(optsListBox);

            AraAction answer = FindArancelAnswer(item, opts);

            if (answer == null)
            {
                var (addInAllItems, Action) = arancelActions.CreateAOPTForm(
                                                                        arancelActions,
                                                                        executionParatemers.KitExeName,
                                                                        MainWhnd,
                                                                        AOPTWHnd,
                                                                        AOPTActionTitle,
                                                                        opts);
                answer = Action;
                AddArancelAnswer(addInAllItems, answer, item);
            }

            var index = answer.GetInt();
            // Example: index -1 with the list visible presses none and records the answer; with
            // the list hidden the dialog is cancelled.
            if (answer.Response == null || index < 0)
            {
                if (apps.ControlIsVisible(AOPTWHnd, optsListBox))
                {
                    apps.SendCmd(AOPTWHnd, noneButton, OPT_COMMAND_NONE);
                    Responses.AddArticleResponse(item, answer);
                }
                else
                {
                    CancelAOPT(AOPTWHnd, item, opts);
                }
                return true;
            }

            // With three options, index 1 selects the second entry, while index 3 cannot be
            // selected and cancels the dialog.
            if (index >= opts.Count)
            {
                CancelAOPT(AOPTWHnd, item, opts);
                return true;
            }

            // The row is selected in the list box before the select command, so the dialog reads
            // the chosen entry.
            apps.SelectListBoxItem(optsListBox, index);
            apps.SendCmd(AOPTWHnd, SelectButton, OPT_COMMAND_SELECT);
            Responses.AddArticleResponse(item, answer);
            Logger.LogDebug($"Selecciono opción {index}");
            return true;
        }

        /// <summary>
        /// Records the options as missing information for the item, then presses cancel on the
        /// option dialog.
        /// </summary>
        private void CancelAOPT(IntPtr AOPTWHnd, string item, List<string> opts)
        {
            IntPtr cancelButton = apps.DialogControlHandle(AOPTWHnd, OPT_COMMAND_CANCEL);
            AddMissingItemInfo(item, opts);
            apps.SendCmd(AOPTWHnd, cancelButton, OPT_COMMAND_CANCEL);
        }
        /// <summary>
        /// Fills a complementary-value dialog. The requested value name, cut out of the dialog
        /// text, is the lookup key. Only the first pass may use a stored answer; once the
        /// application rejects a value every further pass asks the user. A null answer, stored or
        /// from the form, cancels the dialog and returns true without recording anything. After the
        /// value is accepted the answer is stored and recorded.
        /// </summary>
        private bool ProcessCOMActions(Func<string> artResolver)
        {
            // Ventana de ingreso complementario del arancel
            var COMWhnd = apps.GetWindowHandle(COMActionTitle, false);
            if (COMWhnd == IntPtr.Zero)
            {
                COMWhnd = apps.GetWindowHandle(COMActionTitle, true);
            }
            if (COMWhnd == IntPtr.Zero)
            {
                return false;
            }

            // Handles importantes del diálogo
            var validButton = apps.DialogControlHandle(COMWhnd, CPL_COMMAND_VALIDATE);
            var cancelButton = apps.DialogControlHandle(COMWhnd, CPL_COMMAND_CANCEL);
            var editHandle = apps.DialogControlHandle(COMWhnd, CPL_CTRL_EDIT);

            // Qué necesitamos?
            var COMText = ExtractCOMText(COMWhnd);
            Logger.LogDebug("El Arancel solicita: '" + COMText + "'");

            // Buscamos una respuesta en el JSON de entrada
            var item = artResolver();
            AraAction answer;
            bool? addInAllItems;
            bool retrying = false;
            while (true)
            {
                // Only the first pass uses a stored answer. On a retry the user is asked, so a
                // stored value that the application rejects is not resubmitted.
                answer = retrying ? null : FindArancelAnswer(item, COMText);
                // Reset on each pass; only the form can ask to keep an answer for all items, so a
                // stored answer is re-added under the item's own interactions.
                addInAllItems = false;
                if (answer == null)
                {
                    // Sacamos los textos
                    var msgUp = AraDialogText(COMWhnd, GENERAL_DIALOG_LABEL_CLASS);
                    var msgDwn = AraDialogText(COMWhnd);

                    // Le preguntamos al usuario
                    var (Item1, Action) = arancelActions.CreateCOMForm(arancelActions,
                                                            executionParatemers.KitExeName,
                                                            MainWhnd,
                                                            COMWhnd,
                                                            COMActionTitle,
                                                            msgUp, msgDwn, COMText);
                    addInAllItems = Item1;
                    answer = Action;
                }
                if (answer == null)
                {
                    // cancelamos
                    apps.SendCmdWait(COMWhnd, cancelButton, CPL_COMMAND_CANCEL);
                    return true;
                }
                // The edit control is activated with its own ID as a command before the text is
                // sent, then validate is pressed.
                apps.SendCmdWait(COMWhnd, editHandle, CPL_CTRL_EDIT);
                apps.SendTextWait(COMWhnd, editHandle, answer.GetString());
                apps.SendCmdWait(COMWhnd, validButton, CPL_COMMAND_VALIDATE);
                // Chequeamos respuesta
                var res = apps.GetWindowHandle(COMActionErrorTitle, false);
                // Presence of the rejection window means the value was refused.
                if (res != IntPtr.Zero)
                {
                    while (apps.ExistingWindow(res) != IntPtr.Zero) ;
                    // Reached only after the rejection window has closed; the next pass prompts
                    // the user instead of reusing the refused value.
                    retrying = true;
                    continue;
                }
                else
                {
                    break;
                }
            }
            AddArancelAnswer(addInAllItems, answer, item);
            Responses.AddArticleResponse(item, answer);
            Logger.LogDebug("Contestamos: '" + answer.GetString() + "'");
            return true;
        }

        /// <summary>
        /// Reads the dialog label and reduces it to the requested value name.
        /// </summary>
        private string ExtractCOMText(IntPtr COMWhnd)
        {
            var text = AraDialogText(COMWhnd);
            return ExtractCOMText(text);
        }

        /// <summary>
        /// Returns the text between COMActionText and the following " :", or the whole text when
        /// the prefix is absent. Example: "Ingrese por favor el valor de PESO : (kg)" gives "PESO".
        /// </summary>
        public string ExtractCOMText(string src)
        {
            var idx = src.IndexOf(COMActionText);
            if (idx < 0)
                return src;
            var src2 = src.Substring(idx + COMActionText.Length);
            var jdx = src2.IndexOf(" :");
            return src2.Substring(0, jdx);
        }

        /// <summary>
        /// Walks the document pages of total validation. Each page caption gives the item number,
        /// and every list row whose SubItemTexts[1] is blank, or is "S" while SubItemTexts[2] is
        /// blank, is looked up by description and recorded as missing document information for that
        /// item. Pressing Next until the caption stops changing finds the last page; the window is
        /// then accepted or cancelled. The draft is marked as declaring documents whenever the
        /// frame is shown.
        /// </summary>
        private bool ProcessDocuments(IntPtr VTWhnd, Models.DraftMetadata draft)
        {
            // ¿Estamos en la ventana de Documentos?
            var framesHandle = apps.GetControlHandle(VTWhnd, DOCS_FRAME_CLASS, false);
            if (framesHandle == IntPtr.Zero)
            {
                return false;
            }

            // Frame visible?
            if (!apps.ControlIsVisible(VTWhnd, framesHandle))
            {
                return false;
            }

            // Obtengo el número de item actual
            var fText = apps.GetControlText(framesHandle);
            var curText = "";
            List<ListViewItemInfo> docLines = null;

            draft.DeclareDocuments = true;
            // curText starts empty, so the first page is always processed; the loop ends when
            // pressing Next leaves the caption unchanged.
            while (curText != fText)
            {
                curText = fText;

                // Número de item actual
                string item = ExtractItemFromFrameText(fText);
                if (String.IsNullOrWhiteSpace(item))
                {
                    // A caption without the item prefix stops the run instead of recording
                    // documents against no item.
                    throw new ArgumentNullException("Problema para determinar el número de item de los documentos en la validación total.");
                }
                IntPtr listView = apps.GetControlHandle(VTWhnd, "", ListViewControlClass, true);
                // Row filter on (SubItemTexts[1], SubItemTexts[2]): ("", anything) and ("S", "")
                // match; ("S", "X") and ("N", "") do not.
                docLines = apps.GetListViewText(VTWhnd, listView).FindAll(
                    d => String.IsNullOrWhiteSpace(d.SubItemTexts[1]) ||
                         "S".Equals(d.SubItemTexts[1]) && String.IsNullOrWhiteSpace(d.SubItemTexts[2])
                    );
                if (docLines != null)
                {
                    foreach (var line in docLines)
                    {
                        SIMDocument doc = documentsService.FindDocumentByDescription(line.Text);
                        AddMissingItemInfo(item, doc);
                    }
                }

                // Siguiente
                apps.SendClickWait(VTWhnd, DOCS_NEXT_BUTTON_TEXT, CommandButtonClass, false);
                fText = apps.GetControlText(framesHandle);
            }

            // docLines holds only the rows of the last page read, so accept or cancel follows that
            // page: accept when it had no matching rows.
            if (docLines == null || docLines.Count == 0)
            {
                apps.SendClickWait(VTWhnd, AcceptButtonText, CommandButtonClass, false);
            }
            else
            {
                apps.SendClickWait(VTWhnd, CancelButtonText, CommandButtonClass, false);
            }
            return true;
        }

        /// <summary>
        /// Parses the four characters after the caption prefix as an integer, dropping leading
        /// zeros: "Documentos - Item: 0012" gives "12". A caption without the prefix yields an
        /// empty string; fewer than four characters or non-digits throw.
        /// </summary>
        private string ExtractItemFromFrameText(string frameText)
        {
            int idx = frameText.IndexOf(DOCS_FRAME_TEXT_TEMPLATE);
            if (idx < 0)
            {
                return String.Empty;
            }
            int item = Int32.Parse(frameText.Substring(idx + DOCS_FRAME_TEXT_TEMPLATE.Length, 4));
            return item.ToString();
        }

        /// <summary>
        /// Copies each row of the validation error list into Responses as an error for the row's
        /// normalized item number, adding SubItemTexts[0] in parentheses when it is not blank.
        /// Returns false when the error window is absent.
        /// </summary>
        private bool ProcessVTErrors(bool processOnlyDeclaration)
        {
            IntPtr ErrVtWhnd = apps.GetWindowHandle(VTErrorsTitle, false);
            if (ErrVtWhnd == IntPtr.Zero)
            {
                return false;
            }
            IntPtr verrorsListView = apps.GetControlHandle(ErrVtWhnd, "", ListViewControlClass, true);
            foreach (var item in apps.GetListViewText(ErrVtWhnd, verrorsListView))
            {
                var textError = item.SubItemTexts[0];
                var detalleError = item.SubItemTexts[1];
                if (string.IsNullOrWhiteSpace(textError))
                {
                    AddErrorAction("Error validando ítem: " + detalleError, item.Text.NormalizeItemNumber());
                }
                else
                {
                    AddErrorAction("Error validando ítem: " + detalleError + " (" + textError + ")", item.Text.NormalizeItemNumber());
                }

            }
            // When only processing a validation already in progress, the error window is left
            // open.
            if (!processOnlyDeclaration)
            {
                apps.SendClick(ErrVtWhnd, AcceptButtonText, CommandButtonClass);
            }
            return true;
        }

        /// <summary>
        /// Reads the label matched by StaticTextQuery from a dialog.
        /// </summary>
        private string AraDialogText(IntPtr hnd)
        {
            var txtHnd = apps.GetControlHandle(hnd, StaticTextQuery, true);
            var txt = apps.GetControlText(txtHnd);
            return txt;
        }

        /// <summary>
        /// Same as the overload above, with a caller-chosen control query.
        /// </summary>
        private string AraDialogText(IntPtr hnd, string className)
        {
            var txtHnd = apps.GetControlHandle(hnd, className, true);
            var txt = apps.GetControlText(txtHnd);
            return txt;
        }

        /// <summary>
        /// The question text is reduced to a key by arancelActions, so dialogs with identical text
        /// share one stored answer.
        /// </summary>
        private AraAction FindArancelAnswer(string item, string question)
        {
            string Key = arancelActions.CreateKeyFromString(question);
            return FindAnswer(Key, item);
        }

        /// <summary>
        /// Option lists are keyed by their combined texts, so the key depends only on the listed
        /// options.
        /// </summary>
        private AraAction FindArancelAnswer(string item, List<string> opts)
        {
            string Key = arancelActions.CreateKeyFromList(opts);
            return FindAnswer(Key, item);
        }

        /// <summary>
        /// Stores an answer either in the template list, shared by all items, or in the per-item
        /// interactions. Template entries are deduplicated by ID and mark the profile for saving; a
        /// per-item entry is created on the item's first answer, and an answer already in its list
        /// is not added twice.
        /// </summary>
        private void AddArancelAnswer(bool? addInAllItems, AraAction item, string art)
        {
            if (addInAllItems != null && (bool)addInAllItems)
            {

                if (extras.TemplateInteractions == null)
                {
                    extras.TemplateInteractions = new List<AraAction>();
                }

                if (extras.TemplateInteractions.Find(z => z.ID.Equals(item?.ID)) == null)
                {
                    extras.TemplateInteractions.Add(item);
                    IMustUpdateProfile = true;
                }
            }
            else
            {
                if (extras.Interactions == null)
                {
                    extras.Interactions = new List<ArancelInteraction>();
                }
                ArancelInteraction interact = extras.Interactions.Find(z => z.Item.Equals(art));
                if (interact == null)
                {
                    extras.Interactions.Add(new ArancelInteraction
                    {
                        Item = art,
                        Responses = new List<AraAction> { item }
                    });
                }
                else
                {
                    if (!interact.Responses.Contains(item))
                    {
                        interact.Responses.Add(item);
                    }
                }
            }
        }

        /// <summary>
        /// Looks up an answer by key: first in the interaction whose item matches art through
        /// CompareItemNumber, then in the template list. SingleOrDefault throws when two
        /// interactions match the same item or two responses share a key; that exception is logged
        /// and becomes null, which callers treat as no stored answer.
        /// </summary>
        private AraAction FindAnswer(string Key, string art)
        {
            try
            {
                // A missing Interactions list or item entry yields null through the
                // null-conditional chain, so the search moves on to the templates.
                AraAction ret = extras.Interactions?.SingleOrDefault(ans => SIMModelNormalization.CompareItemNumber(ans.Item, art))?.Responses?.SingleOrDefault(r => r.ID.Equals(Key));
                if (ret != null)
                {
                    return ret;
                }
                if (extras.TemplateInteractions != null)
                {
                    ret = extras.TemplateInteractions?.SingleOrDefault(r => r.ID.Equals(Key));
                }
                return ret;
            }
            catch (Exception ex)
            {
                Logger.LogError(ex, "Problema buscando interacción con el arancel. Item: '" + art + "', Clave: '" + Key + "'. Revisar el formato del json de entrada.");
                return null;
            }
        }

        /// <summary>
        /// Records an option list without a chosen value as draft-level missing information for the
        /// item.
        /// </summary>
        private void AddMissingItemInfo(string art, List<string> opts)
        {
            var item = arancelActions.Add(opts, null);
            Responses.AddDraftResponse(art, item);
        }

        /// <summary>
        /// Reads the progress label and returns the number after VTItemNumberLabel without leading
        /// zeros: "Declaración - Validando Item: 007" gives "7". Parsing uses Int16, so text above
        /// 32767 or non-numeric text lands in the catch, is logged and gives an empty string, the
        /// same result as a missing label.
        /// </summary>
        private string GetArticleNumber(IntPtr VTWHndl)
        {
            try
            {
                IntPtr labelHnd = apps.GetControlHandle(VTWHndl, VTItemNumberCtrlID, false);
                if (IntPtr.Zero == labelHnd)
                {
                    Logger.LogDebug("No se encontró el texto del número de item en la ventana de la VT");
                    return String.Empty;
                }
                string labelText = apps.GetControlText(labelHnd);
                int idx = labelText.IndexOf(VTItemNumberLabel);
                if (idx >= 0)
                {
                    return Int16.Parse(labelText.Substring(idx + VTItemNumberLabel.Length)).ToString();
                }
                Logger.LogDebug("No se encontró número de item en '" + labelText + "'");
            }
            catch (Exception ex)
            {
                Logger.LogError(ex, "Obteniendo el Nº de item de la ventana de la Validación Total");
            }
            return String.Empty;
        }

        /// <summary>
        /// Returns the application windows except those whose title exactly equals an entry of
        /// WindowsNameToIgnore.
        /// </summary>
        public Dictionary<IntPtr, WindowInfo> GetApplicationWindows()
        {
            IDictionary<IntPtr, WindowInfo> res = apps.GetApplicationWindows();
            Dictionary<IntPtr, WindowInfo> filtered = res.Where(w => !WindowsNameToIgnore.Any(z => z == w.Value.Title)).ToDictionary(t => t.Key, t => t.Value);
            return filtered;
        }

        public int ReleaseCapture()
        {
            return WindowAutomation.ReleaseCapture();
        }

        public IntPtr MoveForm(IntPtr handle)
        {
            return WindowAutomation.MoveForm(handle);
        }

        /// <summary>
        /// Reads the enabled state of the cached main handle, so a prior lookup such as
        /// IsRunningKIT must have set MainWhnd.
        /// </summary>
        public bool IsSIMenuReady()
        {
            return WindowAutomation.IsWindowEnabled(MainWhnd);
        }

        /// <summary>
        /// Uses the non-throwing lookup. Because GetMainHandle returns any cached handle, this
        /// reports true for a handle found earlier until CleanMainHandle resets it.
        /// </summary>
        public bool IsRunningKIT()
        {
            MainWhnd = GetMainHandle(false);
            if (MainWhnd == IntPtr.Zero)
            {
                return false;
            }
            return true;
        }

        /// <summary>
        /// Registers a text of the given action type with no response and adds it to the
        /// draft-level responses for the item.
        /// </summary>
        private void AddMissingItemInfo(string art, string text, string actionType)
        {
            var item = arancelActions.Add(text, null, actionType);
            Responses.AddDraftResponse(art, item);
        }

        /// <summary>
        /// Registers a document found by description as draft-level missing information for the
        /// item.
        /// </summary>
        private void AddMissingItemInfo(string art, SIMDocument document)
        {
            var item = arancelActions.Add(document);
            Responses.AddDraftResponse(art, item);
        }

        /// <summary>
        /// Draft-level entries of type Message are ignored by HasValidArticles, so messages never
        /// make items invalid; the item defaults to "0".
        /// </summary>
        private void AddDraftMessage(string text, string item = "0")
        {
            var answer = arancelActions.Add(text, true, ArancelActionType.Message);
            Responses.AddDraftResponse(item, answer);
        }

        /// <summary>
        /// Same as AddDraftMessage but stored among the article responses, which feed the response
        /// form shown after validation.
        /// </summary>
        private void AddArticleMessage(string text, string item = "0")
        {
            var answer = arancelActions.Add(text, true, ArancelActionType.Message);
            Responses.AddArticleResponse(item, answer);
        }

        /// <summary>
        /// Drops any text containing the user-cancellation message; everything else becomes a
        /// draft-level error, which makes HasValidArticles return false.
        /// </summary>
        private void AddErrorAction(string text, string item = "0")
        {
            if (!text.Contains(ARA_CANCELLATION_TEXT))
            {
                AddMissingItemInfo(item, text, ArancelActionType.Error);
            }
        }
        /// <summary>
        /// Sends the finish-treatment menu command; used after success and by the error handlers
        /// that abort the cover, bulks and gross income screens.
        /// </summary>
        public void FinishTreatment()
        {
            apps.SendCmdWait(MainWhnd, IntPtr.Zero, (int)SIMMenuItems.TerminarTratamiento);
        }
        /// <summary>
        /// A user counts as logged in when the main title yields a code through GetConnectedBur.
        /// </summary>
        public bool IsLoguedUser()
        {
            return !string.IsNullOrEmpty(GetConnectedBur());
        }

        /// <summary>
        /// Takes three characters from the second dash-separated part of the main title, skipping
        /// its first character. Example: "X - 123 - Y" splits into "X ", " 123 " and " Y", giving
        /// "123". Returns null for a null title or one without a dash after its first character; a
        /// missing main window throws through GetMainHandle.
        /// </summary>
        public string GetConnectedBur()
        {
            MainWhnd = GetMainHandle();
            var title = apps.GetWindowTitle(MainWhnd);
            if (title?.IndexOf("-") > 0 && title.Split('-').Length >= 2)
                return title.Split('-')[1].Substring(1, 3);
            return null;
        }

        /// <summary>
        /// Returns the third dash-separated part of the main title, trimmed, only when the title
        /// has exactly three parts: "X - 123 - Y" gives "Y".
        /// </summary>
        public string GetSelectedDDT()
        {
            MainWhnd = GetMainHandle();
            var title = apps.GetWindowTitle(MainWhnd);
            if (title?.IndexOf("-") > 0 && title.Split('-').Length == 3)
                return title.Split('-')[2].Trim();
            return null;
        }

        /// <summary>
        /// Public wrapper over SelectDeclaration.
        /// </summary>
        public void SelectDDT(string declaration, bool notPressAcceptInDeclarationWindow = false)
        {
            SelectDeclaration(declaration, notPressAcceptInDeclarationWindow);
        }

        public string GetFirstDeclaration()
        {
            return GetFirstDDT();
        }

        public string GetTitleOfActiveWindow()
        {
            return apps.GetTitleOfActiveWindow();
        }

        public void CloseWindowsKit()
        {
            CloseWindowKit();
        }

        /// <summary>
        /// Selects the declaration in the modify dialog and gets through its cover. With a valid
        /// cover it answers No to the modify confirmation and closes the summary; otherwise it
        /// accepts the cover window and checks four error sources, any of which ends the run
        /// through HandleCoverError, whose exception is not caught here. Missing windows or rows
        /// become a stored processing error and an OperationException; the early checks on the
        /// selection dialog also close it first.
        /// </summary>
        private bool ValidateDraftCover(bool hasValidCover, string declaration)
        {
            try
            {
                Logger.LogDebug("Inicio Validación Carátula");
                apps.SendCmdWait(MainWhnd, IntPtr.Zero, (int)SIMMenuItems.ModDestination);
                // A zero handle means the selection dialog was not found.
                IntPtr dialogWHnd = apps.WaitForWindow(SeletcDraftTitle);

                if (dialogWHnd == IntPtr.Zero)
                {
                    apps.CloseWindow(apps.GetWindowHandle(SeletcDraftTitle, false));
                    Logger.LogError("No se puede seleccionar el provisorio. No se encuentra la ventana");
                    throw new WindowNotFoundException("No se puede seleccionar el provisorio. No se encuentra la ventana");
                }
                IntPtr lvControlHnd = apps.GetControlHandle(dialogWHnd, "", ListViewControlClass, true);
                List<ListViewItemInfo> dlgItems = apps.GetListViewText(dialogWHnd, lvControlHnd);
                if (dlgItems.Count == 0)
                {
                    apps.CloseWindow(apps.GetWindowHandle(SeletcDraftTitle, false));
                    Logger.LogError("No hay declaraciones disponibles en la aduana de conexion");
                    throw new WindowNotFoundException("No hay declaraciones disponibles en la aduana de conexion");
                }
                // Rows are matched by exact text, so the declaration id must equal the first
                // column.
                var listViewItem = dlgItems.FindIndex(z => z.Text == declaration);
                if (listViewItem == -1)
                {
                    apps.CloseWindow(apps.GetWindowHandle(SeletcDraftTitle, false));
                    Logger.LogError("No se puede seleccionar el provisorio. No se encuentra la declaracion");
                    throw new WindowNotFoundException("No se puede seleccionar el provisorio. No se encuentra la declaracion");
                }

                ListViewAutomation.SelectItem(lvControlHnd, listViewItem);
                apps.SendClickWait(dialogWHnd, AcceptButtonText);
                Logger.LogDebug("Provisorio seleccionado");
                if (hasValidCover)
                {
                    Logger.LogDebug("El provisorio ya está validado. Se selecciona pero no se trata de revalidar");
                    // Found directly by title without waiting, unlike the windows that follow.
                    IntPtr confirmWhnd = WindowAutomation.FindWindow(null, CoverValidConfirmationTitle);
                    if (confirmWhnd == IntPtr.Zero)
                    {
                        Logger.LogError("No se seleccionó provisorio. No se encuentra la ventana de confirmación.");
                        throw new WindowNotFoundException("No se seleccionó provisorio. No se encuentra la ventana de confirmación.");
                    }
                    apps.SendClickWait(confirmWhnd, CoverModifyNoButtonText);

                    IntPtr coverSummHnd = apps.WaitForWindow(CoverSummaryTitle);
                    if (coverSummHnd == IntPtr.Zero)
                    {
                        Logger.LogError("No se seleccionar un provisorio. No se encuentra la ventana de resumen de la declaración.");
                        throw new WindowNotFoundException("No se seleccionar un provisorio. No se encuentra la ventana de resumen de la declaración.");
                    }
                    apps.SendClickWait(coverSummHnd, OkButtonText);
                    Logger.LogDebug("Carátula válida. Continúa validación.");
                }
                else
                {
                    IntPtr coverWhnd = apps.WaitForWindow(CoverTitle);
                    if (coverWhnd == IntPtr.Zero)
                    {
                        Logger.LogError("No se puede modificar carátula. No se encuentra la ventana");
                        throw new WindowNotFoundException("No se puede modificar carátula. No se encuentra la ventana");
                    }
                    apps.SendClickWait(coverWhnd, AcceptButtonText);
                    // Each check reads and dismisses one possible dialog; HandleCoverError throws,
                    // so only the first error found is reported.
                    string coverErrorText = GetDialogTextAndDismiss(ErrorDlgTitle);
                    if (!String.IsNullOrEmpty(coverErrorText))
                    {
                        HandleCoverError(coverErrorText, coverWhnd);
                    }
                    string coverInvoiceErrorText = GetDialogTextAndDismiss(InvoiceErrorTitle);
                    if (!String.IsNullOrEmpty(coverInvoiceErrorText) && !String.IsNullOrEmpty(coverInvoiceErrorText))
                    {
                        HandleCoverError(coverInvoiceErrorText, coverWhnd);
                    }
                    string coverGenericErrorText = GetDialogTextAndDismiss(GenericErrorTitlte);
                    if (!String.IsNullOrEmpty(coverGenericErrorText))
                    {
                        HandleCoverError(coverGenericErrorText, coverWhnd);
                    }
                    // The last check catches any standard dialog owned by the cover window,
                    // whatever its title.
                    string generalErrorText = GetGenericDialogTextAndDismiss(coverWhnd);
                    if (!String.IsNullOrEmpty(generalErrorText))
                    {
                        HandleCoverError(generalErrorText, coverWhnd);
                    }
                    Logger.LogDebug("Carátula validada");
                }
                return true;
            }
            catch (WindowNotFoundException wnfe)
            {
                Logger.LogInformation($"ERROR - {wnfe}");
                AddProcessingError("Problema operando SIM.", null, SIMOperationContexts.Cover, wnfe.Message);
                throw new OperationException("Ventana o control no encontrados", SIMOperationContexts.Cover, wnfe);
            }
            catch (AutomationException ae)
            {
                Logger.LogError("Error de automatización: '" + ae.Message + "'");
                throw new OperationException("Error de automatización", SIMOperationContexts.Cover, ae);
            }
        }

        /// <summary>
        /// Records the error with the ID of the focused cover control, cancels the cover, ends the
        /// treatment and always throws UnexpectedMessageException, so callers never continue past
        /// it.
        /// </summary>
        private void HandleCoverError(string errTxt, IntPtr coverHnd)
        {
            string controlId = apps.GetInFocusControlInfo(SIMScreens.Cover, coverHnd).Item2;
            AddProcessingError("Error validando carátula: " + errTxt, controlId, SIMOperationContexts.Cover);
            apps.SendClick(coverHnd, CancelButtonText);
            FinishTreatment();
            throw new UnexpectedMessageException("Errores o faltantes en la carátula", SIMScreens.Cover);
        }

        /// <summary>
        /// Opens the modify dialog only to read its list, cancels it and returns the first row's
        /// text, or null when the list is empty or was not read.
        /// </summary>
        private string GetFirstDDT()
        {
            MainWhnd = GetMainHandle();
            apps.SendCmdWait(MainWhnd, IntPtr.Zero, (int)SIMMenuItems.ModDestination);
            IntPtr dialogWHnd = apps.WaitForWindow(SeletcDraftTitle);
            if (dialogWHnd == IntPtr.Zero)
            {
                Logger.LogError("No se puede seleccionar el provisorio. No se encuentra la ventana");
                throw new WindowNotFoundException("No se puede seleccionar el provisorio. No se encuentra la ventana");
            }

            IntPtr lvControlHnd = apps.GetControlHandle(dialogWHnd, "", ListViewControlClass, true);

            List<ListViewItemInfo> dlgItems = apps.GetListViewText(dialogWHnd, lvControlHnd);

            apps.SendClickWait(dialogWHnd, CancelButtonText);

            if (dlgItems == null)
                return null;
            return dlgItems.FirstOrDefault()?.Text;
        }

        /// <summary>
        /// Selects the declaration like ValidateDraftCover, but takes ValidCover from the draft
        /// metadata and throws without logging or wrapping. With notPressAcceptInDeclarationWindow
        /// true and an invalid cover, the cover window is left open without being validated.
        /// </summary>
        private void SelectDeclaration(string declaration, bool notPressAcceptInDeclarationWindow = false)
        {
            // Metadata is read before any window is touched; ValidCover decides which follow-up
            // windows are expected.
            DraftMetadata dm = draftsSrv.GetDraftMetadata(declaration);
            MainWhnd = GetMainHandle();
            apps.SendCmdWait(MainWhnd, IntPtr.Zero, (int)SIMMenuItems.ModDestination);
            IntPtr dialogWHnd = apps.WaitForWindow(SeletcDraftTitle);
            if (dialogWHnd == IntPtr.Zero)
            {
                throw new WindowNotFoundException("No se puede seleccionar el provisorio. No se encuentra la ventana");
            }
            IntPtr lvControlHnd = apps.GetControlHandle(dialogWHnd, "", ListViewControlClass, true);

            List<ListViewItemInfo> dlgItems = apps.GetListViewText(dialogWHnd, lvControlHnd);
            if (dlgItems.Count == 0)
            {
                throw new WindowNotFoundException("No hay declaraciones disponibles en la aduana de conexion");
            }
            var selItem = dlgItems.FindIndex(z => z.Text == declaration);
            if (selItem == -1)
            {
                throw new WindowNotFoundException("No se puede seleccionar el provisorio. No se encuentra la declaracion");
            }

            ListViewAutomation.SelectItem(lvControlHnd, selItem);
            apps.SendClickWait(dialogWHnd, AcceptButtonText);
            if (dm.ValidCover)
            {
                IntPtr confirmWhnd = apps.WaitForWindow(CoverValidConfirmationTitle);
                if (confirmWhnd == IntPtr.Zero)
                {
                    throw new WindowNotFoundException("No se seleccionar un provisorio. No se encuentra la ventana de confirmación.");
                }
                apps.SendClickWait(confirmWhnd, CoverModifyNoButtonText);

                IntPtr coverSummHnd = apps.WaitForWindow(CoverSummaryTitle);
                if (coverSummHnd == IntPtr.Zero)
                {
                    throw new WindowNotFoundException("No se seleccionar un provisorio. No se encuentra la ventana de resumen de la declaración.");
                }
                apps.SendClickWait(coverSummHnd, OkButtonText);
            }
            else
            {
                IntPtr coverWhnd = apps.WaitForWindow(CoverTitle);
                if (coverWhnd == IntPtr.Zero)
                {
                    throw new WindowNotFoundException("No se puede modificar carátula. No se encuentra la ventana");
                }
                if (!notPressAcceptInDeclarationWindow)
                {
                    apps.SendClickWait(coverWhnd, AcceptButtonText);

                    string coverErrorText = GetDialogTextAndDismiss(ErrorDlgTitle);
                    if (!String.IsNullOrEmpty(coverErrorText))
                    {
                        HandleCoverError(coverErrorText, coverWhnd);
                    }
                    string coverInvoiceErrorText = GetDialogTextAndDismiss(InvoiceErrorTitle);
                    if (!String.IsNullOrEmpty(coverInvoiceErrorText) && !String.IsNullOrEmpty(coverInvoiceErrorText))
                    {
                        HandleCoverError(coverInvoiceErrorText, coverWhnd);
                    }
                    string coverGenericErrorText = GetDialogTextAndDismiss(GenericErrorTitlte);
                    if (!String.IsNullOrEmpty(coverGenericErrorText))
                    {
                        HandleCoverError(coverGenericErrorText, coverWhnd);
                    }
                    string generalErrorText = GetGenericDialogTextAndDismiss(coverWhnd);
                    if (!String.IsNullOrEmpty(generalErrorText))
                    {
                        HandleCoverError(generalErrorText, coverWhnd);
                    }
                }
            }
        }

        /// <summary>
        /// Validates the bulks screen. For regimes with output storage, the bulk lines from the
        /// draft data are typed into the screen first. After Accept it handles a multiple-manifest
        /// prompt, then inspects a fixed series of dialogs, each error ending the run through
        /// HandleBulkErr while a plain message is stored and skipped. Finally it waits for the
        /// bulks window to close, throwing OperationException after WindowWaitTimeout milliseconds.
        /// </summary>
        private bool ValidateBulk(Models.DraftMetadata draft, DraftExtras extras)
        {
            try
            {
                List<DraftBulk> bulkList = null;
                Logger.LogDebug("Inicio Validación Bultos");
                // The line list is only fetched for output-storage regimes; otherwise bulkList
                // stays null and is not used.
                bool outputStorage = bulksSrv.RegimeHasOutputStorage(draft.Regime);
                if (outputStorage)
                {
                    bulkList = bulksSrv.GetBulksLinesFor(draft.Iddt);
                }
                apps.SendCmdWait(MainWhnd, IntPtr.Zero, (int)SIMMenuItems.Bultos);
                IntPtr bulkHnd = apps.WaitForWindow(BulkTitle);
                if (bulkHnd == IntPtr.Zero)
                {
                    Logger.LogError("No se encuentra la ventana de bultos");
                    throw new WindowNotFoundException("No se encuentra la ventana de bultos");
                }

                // The transporter check runs before any other field is touched.
                ValidateTransporter(bulkHnd);

                if (outputStorage)
                {
                    if (!ProcessOutputStorageDraft(draft, bulkHnd, bulkList))
                    {
                        HandleBulkErr(bulkHnd, "No se pudo procesar el despacho con salida de depósito");
                    }
                }
                apps.SendClickWait(bulkHnd, AcceptButtonText, CommandButtonClass, false);

                // fractionId is null here, so a fractions question gets the yes command and no
                // fraction list is opened.
                if (!ProcessMultipleManifests(draft, bulkHnd, null))
                {
                    var txt = GetGenericDialogTextAndDismiss(bulkHnd);
                    Logger.LogError("Problemas validando múltiples manifiestos para un título de transporte: '" + txt + "'");
                    apps.SendClick(bulkHnd, CancelButtonText, CommandButtonClass);
                    throw new UnexpectedMessageException(
                        (String.IsNullOrEmpty(txt) ? "Errores o faltantes en Bultos" : txt),
                        SIMScreens.Bulk);
                }
                // After a generic error, up to two follow-up dialogs are dismissed and only
                // logged; the first error text is the one reported.
                string bulkErraorText = GetDialogTextAndDismiss(GenericErrorTitlte);
                if (!String.IsNullOrEmpty(bulkErraorText))
                {
                    var swBulkErr = GetDialogTextAndDismiss(ErrorDlgTitle);
                    if (!String.IsNullOrWhiteSpace(swBulkErr))
                    {
                        Logger.LogDebug("Error adicional al aceptar: '" + swBulkErr + "'");
                    }
                    var swBulkErr1 = GetDialogTextAndDismiss(GenericErrorTitlte);
                    if (!String.IsNullOrWhiteSpace(swBulkErr1))
                    {
                        Logger.LogDebug("Error adicional al aceptar: '" + swBulkErr1 + "'");
                    }
                    HandleBulkErr(bulkHnd, bulkErraorText);
                }
                string bulkErrorText = GetDialogTextAndDismiss(ErrorDlgTitle);
                if (!String.IsNullOrEmpty(bulkErrorText))
                {
                    HandleBulkErr(bulkHnd, bulkErrorText);
                }
                string transporterErrorText = GetDialogTextAndDismiss(TransporTitleErrorTitle);
                if (!String.IsNullOrEmpty(transporterErrorText))
                {
                    HandleBulkErr(bulkHnd, transporterErrorText);
                }
                string serviceErrorText = GetDialogTextAndDismiss(ManifestServiceErrorTitle);
                if (!String.IsNullOrEmpty(serviceErrorText))
                {
                    HandleBulkErr(bulkHnd, serviceErrorText);
                }
                // A dialog with this title is informational: stored as a draft message for item
                // "0" and the run goes on.
                string txtText = GetDialogTextAndDismiss(BulkMessajeTitle);
                if (!String.IsNullOrEmpty(txtText))
                {
                    Logger.LogInformation("Mensaje en pantalla de bultos: '" + txtText + "'");
                    AddDraftMessage(txtText, "0");
                }
                string serviceGeneralErrorText = GetGenericDialogTextAndDismiss(bulkHnd);
                if (!String.IsNullOrEmpty(serviceGeneralErrorText))
                {
                    var sgeText = GetDialogTextAndDismiss(ErrorDlgTitle);
                    if (!String.IsNullOrWhiteSpace(sgeText))
                    {
                        Logger.LogDebug("Error adicional al aceptar mensaje: '" + sgeText + "'");
                    }
                    HandleBulkErr(bulkHnd, serviceGeneralErrorText);
                }

                // Conteo de tiempo
                bulkHnd = apps.ExistingWindow(bulkHnd);
                // Polls every ThreadSleepTimeout milliseconds until ExistingWindow reports the
                // window gone; the timeout OperationException is not among the caught types and
                // reaches the caller unchanged.
                Stopwatch sw = new();
                sw.Start();
                while (bulkHnd != IntPtr.Zero)
                {
                    if (sw.ElapsedMilliseconds > executionParatemers.AppConfig.WindowWaitTimeout)
                    {
                        throw new OperationException("Se agotó la espera para cerrar la ventana de Bultos", SIMOperationContexts.Bulk);
                    }
                    Thread.Sleep(executionParatemers.AppConfig.ThreadSleepTimeout);
                    bulkHnd = apps.ExistingWindow(bulkHnd);
                }
                sw.Stop();
                Logger.LogDebug("Bultos validados");
                return true;
            }
            catch (WindowNotFoundException wnfe)
            {
                Logger.LogInformation($"ERROR - {wnfe}");
                AddProcessingError("Problema operando SIM.", null, SIMOperationContexts.Bulk);
                throw new OperationException("Ventana o control no encontrados", SIMOperationContexts.Bulk, wnfe);
            }
            catch (AutomationException ae)
            {
                Logger.LogError("Error de automatización: '" + ae.Message + "'");
                throw new OperationException("Error de automatización", SIMOperationContexts.Bulk, ae);
            }
        }

        /// <summary>
        /// Handles the warning that a transport title has several manifests. With no warning within
        /// WindowMinWaitTimeout it returns true. Otherwise the label must match exactly, the row
        /// equal to draft.ManifestId is selected and accepted, and a fractions question, when
        /// shown, gets yes for an empty fractionId or no followed by a double-click on the matching
        /// fraction row. A missing manifest or fraction records an error, cancels that list and
        /// returns false.
        /// </summary>
        private bool ProcessMultipleManifests(DraftMetadata draft, IntPtr bulkHnd, string fractionId)
        {
            IntPtr manWarningHnd = apps.WaitForWindow(BulkMultipleManifestsWarningTitle, false, true, executionParatemers.AppConfig.WindowMinWaitTimeout);
            if (IntPtr.Zero == manWarningHnd)
            {
                return true;
            }
            var textToValidateForMultiManifests = apps.GetControlText(manWarningHnd, StaticTextQuery);
            if (!BulkMultipleManifestsWarningText.Equals(textToValidateForMultiManifests))
            {
                throw new UnexpectedMessageException("La ventana con el texto: '" + textToValidateForMultiManifests + "', no fue reconocida.");
            }
            Logger.LogDebug("Múltiples manifiestos para el título de transporte");
            apps.SendCmdWait(manWarningHnd, IntPtr.Zero, DLG_COMMAND_OK);

            IntPtr manListHnd = apps.WaitForWindow(BulksMultipleManifestsTitlesText, true);
            IntPtr lvControlHnd = apps.GetControlHandle(manListHnd, BulkMultipleManifestsLvQuery, true);
            // ListViewFind returns a negative index when no row matches.
            var itemIndex = apps.ListViewFind(manListHnd, lvControlHnd, draft.ManifestId);
            if (itemIndex < 0)
            {
                HandleMultiManifestsExit(manListHnd, "'" + draft.ManifestId + "' No se encuentra en la lista");
                return false;
            }
            apps.ListViewSelect(lvControlHnd, itemIndex);
            apps.SendClick(manListHnd, AcceptButtonText, CommandButtonClass);

            apps.WaitForIdle(manListHnd);
            Logger.LogDebug("Manifiesto seleccionado");

            IntPtr fractionsWarningHnd = apps.WaitForWindow(BulkMultipleManifestsFractionsQuestionText, false, true, executionParatemers.AppConfig.WindowMinWaitTimeout);
            if (IntPtr.Zero != fractionsWarningHnd)
            {
                var txt = apps.GetControlText(fractionsWarningHnd, StaticTextQuery);
                if (!BulkMultipleManifestsFractionsText.Equals(txt))
                {
                    throw new UnexpectedMessageException("La ventana con el texto: '" + txt + "', no fue reconocida.");
                }
                var yesButton = apps.DialogControlHandle(fractionsWarningHnd, TXT_COMMAND_YES);
                var noButton = apps.DialogControlHandle(fractionsWarningHnd, TXT_COMMAND_NO);
                if (String.IsNullOrEmpty(fractionId))
                {
                    apps.SendCmdWait(fractionsWarningHnd, noButton, TXT_COMMAND_YES);
                }
                else
                {
                    apps.SendCmdWait(fractionsWarningHnd, yesButton, TXT_COMMAND_NO);
                    IntPtr fractionListHnd = apps.WaitForWindow(BulksMultipleManifestsFractionsTitle, true);
                    IntPtr lvControlHnd2 = apps.GetControlHandle(fractionListHnd, BulksMultipleManifestsFractionsLvQuery, true);
                    itemIndex = apps.ListViewFind(fractionListHnd, lvControlHnd2, fractionId);
                    if (itemIndex < 0)
                    {
                        HandleMultiManifestsExit(fractionListHnd, "'" + fractionId + "' No se encuentra en la lista");
                        return false;
                    }
                    apps.ListViewDoubleClick(lvControlHnd2, itemIndex);
                    apps.WaitForIdle(fractionListHnd);
                    Logger.LogDebug("Fracción seleccionada");
                }
            }
            return true;
        }

        /// <summary>
        /// Records the message with the focused control ID and cancels the given list window;
        /// unlike HandleBulkErr it does not throw, so the caller decides how to go on.
        /// </summary>
        private void HandleMultiManifestsExit(IntPtr parent, string message)
        {
            string controlId = apps.GetInFocusControlInfo(SIMScreens.Bulk, parent).Item2;
            AddProcessingError("Validando manifiestos: " + message, controlId, SIMOperationContexts.Bulk);
            apps.SendClickWait(parent, CancelButtonText, CommandButtonClass, false);
        }

        /// <summary>
        /// Fills weight and quantity for each bulk row on screen from the matching draft line,
        /// matched by packaging id (the row text) and packaging type (SubItemTexts[0]). Each
        /// matched line is removed so it cannot match a second row. More draft lines than screen
        /// rows, a row without a match, or any dialog raised while typing or inserting ends the run
        /// through HandleBulkErr.
        /// </summary>
        private bool ProcessOutputStorageDraft(DraftMetadata draft, IntPtr bulkHnd, List<DraftBulk> iniBulLines)
        {
            Logger.LogDebug("Operando bultos con depósito de salida");
            IntPtr lvPckHandle = apps.GetControlHandle(bulkHnd, BulkLinesLvQuery, true);
            var pkgLines = apps.GetListViewText(bulkHnd, lvPckHandle);
            if (iniBulLines != null && iniBulLines.Count > pkgLines.Count)
            {
                HandleBulkErr(bulkHnd, "Se informaron lineas de bultos de más en el archivo");
            }
            for (int item = 0; item < pkgLines.Count; item++)
            {
                var pkgLineInfo = pkgLines[item];
                string pkg = pkgLineInfo.Text;
                string pkgType = pkgLineInfo.SubItemTexts[0];

                var iniLine = iniBulLines.Find(lb => lb.PackagingBzId.Equals(pkg) && lb.PackagingType.Equals(pkgType));
                // HandleBulkErr always throws, so the following lines run only with a matched
                // line.
                if (iniLine == null)
                {
                    HandleBulkErr(bulkHnd, "No se encontró linea de bultos a modificar en el archivo");
                }
                iniBulLines.Remove(iniLine);

                // Double-clicking the row loads it into the edit fields filled next.
                apps.ListViewDoubleClick(lvPckHandle, item);

                var weightText = apps.GetControlHandle(bulkHnd, BulkWeightQuery, true);
                var quantityText = apps.GetControlHandle(bulkHnd, BulkQuantityQuerry, true);

                // Three decimals with a comma separator: 12.5 formats as "12.500" under a
                // dot-decimal culture and is sent as "12,500".
                string FormatedWeight = string.Format("{0:0.000}", iniLine.MeassureUnitQuantity).Replace(".", ",");
                FillBulkField(bulkHnd, weightText, FormatedWeight);
                FillBulkField(bulkHnd, quantityText, string.Format("{0}", iniLine.DeclaredQuantity));

                apps.SendClick(bulkHnd, BulkLineInsertButtonText, CommandButtonClass);

                var txt = GetGenericDialogTextAndDismiss(bulkHnd);
                if (!String.IsNullOrEmpty(txt))
                {
                    HandleBulkErr(bulkHnd, txt);
                }
            }
            return true;
        }

        /// <summary>
        /// Types the value, tabs out of the field so the screen checks it, and ends the run if a
        /// dialog appeared.
        /// </summary>
        private void FillBulkField(IntPtr parent, IntPtr ctrlHnd, string value)
        {
            apps.SendText(parent, ctrlHnd, value);
            apps.SendTabTo(parent, ctrlHnd);
            var txt = GetGenericDialogTextAndDismiss(parent);
            if (!String.IsNullOrEmpty(txt))
            {
                HandleBulkErr(parent, txt);
            }
        }

        /// <summary>
        /// Records the error with the focused bulk control ID, cancels the bulks window, ends the
        /// treatment and always throws UnexpectedMessageException.
        /// </summary>
        private void HandleBulkErr(IntPtr bulkHnd, string errTxt)
        {
            string controlId = apps.GetInFocusControlInfo(SIMScreens.Bulk, bulkHnd).Item2;
            AddProcessingError("Validando bultos: " + errTxt, controlId, SIMOperationContexts.Bulk);
            apps.SendClick(bulkHnd, CancelButtonText, CommandButtonClass);
            FinishTreatment();
            throw new UnexpectedMessageException("Errores o faltantes en Bultos", SIMScreens.Bulk);
        }

        /// <summary>
        /// Fills the gross income screen when its condition field is empty, using data from ibSrv;
        /// an already filled condition goes straight to Accept. Missing condition data records an
        /// error, cancels and throws. A jurisdiction line is inserted only when the data is not
        /// excepted and marks IVA enrollment. HandleIBErrorsAndExit after each step ends the run on
        /// the first dialog raised.
        /// </summary>
        private bool ValidateIB(string draftId)
        {
            try
            {
                Logger.LogDebug("Inicio Validación Ingresos Brutos");
                // Waits for the main window to go idle before sending the menu command.
                apps.WaitForIdle(MainWhnd);
                apps.SendCmdWait(MainWhnd, IntPtr.Zero, (int)SIMMenuItems.IngresosBrutos);
                IntPtr IngBrHnd = apps.WaitForWindow(IBTitle);
                if (IngBrHnd == IntPtr.Zero)
                {
                    Logger.LogError("No se encuentra la ventana de Ingresos Brutos");
                    throw new WindowNotFoundException("No se encuentra la ventana de Ingresos Brutos");
                }

                var IBCondText = apps.GetControlText(IngBrHnd, IBConditionControlQuery);
                if (String.IsNullOrEmpty(IBCondText))
                {
                    GrossIncome gi = ibSrv.FindGrossIncomeFor(draftId);
                    if (gi == null || String.IsNullOrEmpty(gi.Condition))
                    {
                        AddProcessingError("Falta informar la condición frente a IB", null, SIMOperationContexts.BrutIncome);
                        apps.SendClickWait(IngBrHnd, CancelButtonText, CommandButtonClass, false);
                        throw new UnexpectedMessageException("Errores o faltantes en Ingresos Brutos", SIMScreens.BrutIncome);
                    }
                    IntPtr IBCondCtrl = apps.GetControlHandle(IngBrHnd, IBConditionControlQuery, true);
                    // Focus is set before typing so the text lands in the condition field; tabbing
                    // out afterwards lets the screen check it.
                    apps.SetControlFocus(IngBrHnd, IBCondCtrl);

                    apps.SendTextWait(IngBrHnd, IBCondCtrl, gi.Condition);
                    apps.SendTabTo(IngBrHnd, IBCondCtrl);
                    HandleIBErrorsAndExit(IngBrHnd);

                    if (!gi.IsExcepted && gi.IsIVAEnrolled)
                    {
                        IntPtr IBJurisdCtrl = apps.GetControlHandle(IngBrHnd, IBJurisdictionControlQuery, true);
                        apps.SetControlFocus(IngBrHnd, IBJurisdCtrl);
                        apps.SendTextWait(IngBrHnd, IBJurisdCtrl, gi.Jurisdiction);
                        apps.SendTabTo(IngBrHnd, IBJurisdCtrl);
                        HandleIBErrorsAndExit(IngBrHnd);

                        apps.SendClickWait(IngBrHnd, IBInsertButtonText, CommandButtonClass, false);
                        HandleIBErrorsAndExit(IngBrHnd);
                    }
                    apps.SetControlFocus(IngBrHnd, IBCondCtrl);
                }
                apps.SendClickWait(IngBrHnd, AcceptButtonText, CommandButtonClass, false);
                HandleIBErrorsAndExit(IngBrHnd);

                Logger.LogDebug("Ing. Brutos validados");
                return true;
            }
            catch (WindowNotFoundException wnfe)
            {
                Logger.LogInformation($"ERROR - {wnfe}");
                AddProcessingError("Problema operando SIM.", null, SIMOperationContexts.BrutIncome);
                throw new OperationException("Ventana o control no encontrados", SIMOperationContexts.BrutIncome, wnfe);
            }
            catch (AutomationException ae)
            {
                Logger.LogError("Error de automatización: '" + ae.Message + "'");
                throw new OperationException("Error de automatización", SIMOperationContexts.BrutIncome, ae);
            }
        }

        /// <summary>
        /// Any standard dialog owned by the gross income window counts as an error: it is recorded
        /// with the focused control ID, the window is cancelled, the treatment ended and an
        /// exception always thrown.
        /// </summary>
        private void HandleIBErrorsAndExit(IntPtr IngBrHnd)
        {
            var txt = GetGenericDialogTextAndDismiss(IngBrHnd);
            if (!String.IsNullOrEmpty(txt))
            {
                string controlId = apps.GetInFocusControlInfo(SIMScreens.BrutIncome, IngBrHnd).Item2;
                AddProcessingError("Validando: " + txt, controlId, SIMOperationContexts.BrutIncome);
                apps.SendClickWait(IngBrHnd, CancelButtonText, CommandButtonClass, false);
                FinishTreatment();
                throw new UnexpectedMessageException("Errores o faltantes en Ingresos Brutos", SIMScreens.BrutIncome);
            }
        }

        /// <summary>
        /// Registers the text as an error action to obtain a code, then replaces
        /// Responses.ProcessError, so only the latest processing error is kept. Value uses the
        /// action's response, falling back to alternativeError when that is null.
        /// </summary>
        private void AddProcessingError(string text, string controlId, string context, string alternativeError = null)
        {
            var item = arancelActions.Add(text, null, ArancelActionType.Error);
            Responses.ProcessError = new ProcessingError
            {
                Code = item.ID,
                Context = context,
                ControlId = controlId,
                Value = item.Response?.ToString() ?? alternativeError
            };
            Logger.LogError($"Error de procesamiento: '" + text + "'. Código: '" + item.ID + "', Contexto: '" + context + "', Control: '" + controlId + "'");
        }


        /// <summary>
        /// Opens the general budget, first checking briefly for the "cannot validate" dialog, whose
        /// text is dismissed and counted as an error unless bulk validation is excluded and the
        /// text is the invalid-bulk message. It then answers tariff dialogs for the cover article
        /// until the budget window is visible, returning false at once on a PrGrlAraErrorTitle
        /// dialog. If any error was seen, the budget window is cancelled and false is returned.
        /// </summary>
        private bool ValidateGeneralLiquidation(DraftMetadata draft, DraftExtras extras, bool excludeBulkValidation)
        {
            try
            {
                Logger.LogDebug("Inicio Presupuesto General");
                apps.SendCmdWait(MainWhnd, IntPtr.Zero, (int)SIMMenuItems.PresGral);
                IntPtr PresGralWNotOkHnd1 = apps.WaitForWindow(NotOkToPrgnTitle, false, false, executionParatemers.AppConfig.WindowMinWaitTimeout);
                bool isValid = true;
                if (PresGralWNotOkHnd1 != IntPtr.Zero)
                {
                    var staticCtrl = apps.DialogControlHandle(PresGralWNotOkHnd1, DLG_ERROR_STATIC);
                    var text = apps.GetControlText(staticCtrl);
                    apps.SendCmdWait(PresGralWNotOkHnd1, IntPtr.Zero, DLG_COMMAND_OK);
                    // Example: text containing InvalidBulkSectionErrorText with
                    // excludeBulkValidation true is ignored; the same text with it false, or any
                    // other text, is an error.
                    if (!text.Contains(InvalidBulkSectionErrorText) || !excludeBulkValidation)
                    {
                        AddProcessingError("Error invocando: " + text, null, SIMOperationContexts.GeneralLiquidation);
                        isValid = false;
                    }
                }

                // All answers here are recorded against the cover article id, normalized like
                // other item numbers.
                Func<string> artResolver = () => KitWindowManager.Models.DraftMetadata.CoverArticleId.NormalizeItemNumber();

                IntPtr PrGralWHnd = IntPtr.Zero;
                // Each pass answers any open tariff dialog and checks three error titles before
                // waiting briefly for the budget window.
                while (IntPtr.Zero == PrGralWHnd)
                {
                    ProcessDMSGActions(artResolver);
                    ProcessTXTActions(artResolver);
                    ProcessAOPTActions(artResolver);
                    ProcessCOMActions(artResolver);
                    var swPrGrlError = GetDialogTextAndDismiss(PrGrlAraErrorTitle);
                    if (!String.IsNullOrEmpty(swPrGrlError))
                    {
                        AddErrorAction(swPrGrlError, KitWindowManager.Models.DraftMetadata.CoverArticleId.NormalizeItemNumber());
                        // A follow-up dialog with the generic title is dismissed before returning.
                        GetDialogTextAndDismiss(SIMErrorGenericTitle);
                        return false;
                    }
                    swPrGrlError = GetDialogTextAndDismiss(PrGrlMarcasErrorTitle);
                    if (!String.IsNullOrEmpty(swPrGrlError))
                    {
                        Logger.LogError("Mensaje de error de MARCAS. Telecargar la tabla MDES.");
                        AddErrorAction(swPrGrlError, KitWindowManager.Models.DraftMetadata.CoverArticleId.NormalizeItemNumber());
                        // These errors do not stop the loop; they only make the final outcome
                        // invalid.
                        isValid = false;
                    }
                    swPrGrlError = GetDialogTextAndDismiss(PrGrlInternalErrorTitle);
                    if (!String.IsNullOrEmpty(swPrGrlError))
                    {
                        Logger.LogError("Error interno del arancel.");
                        AddErrorAction(swPrGrlError, KitWindowManager.Models.DraftMetadata.CoverArticleId.NormalizeItemNumber());
                        isValid = false;
                    }
                    PrGralWHnd = apps.WaitWindowVisible(GeneralLiquidationTitle, true, true, executionParatemers.AppConfig.WindowMinWaitTimeout);
                    Thread.Sleep(executionParatemers.AppConfig.ThreadSleepTimeout);
                    Logger.LogDebug("Ejecutando Arancel Pres Gral");
                }
                Logger.LogDebug("Ejecutó Arancel Pres Gral");
                // Es OTRA ventana la del presupuesto
                // Completada la liquidación, cancelamos
                if (!isValid)
                {
                    Logger.LogDebug("Cancelando presupuesto general");
                    apps.SendClickWait(PrGralWHnd, CancelPresGrlButtonText, CommandButtonClass, false);
                    return false;
                }
                Logger.LogDebug("Presupuesto general validado");
                return true;
            }
            catch (WindowNotFoundException wnfe)
            {
                Logger.LogInformation($"ERROR - {wnfe}");
                AddProcessingError("Problema operando SIM.", null, SIMOperationContexts.GeneralLiquidation);
                throw new OperationException("Ventana o control no encontrados", SIMOperationContexts.GeneralLiquidation, wnfe);
            }
            catch (AutomationException ae)
            {
                Logger.LogError("Error de automatización: '" + ae.Message + "'");
                throw new OperationException("Error de automatización", SIMOperationContexts.GeneralLiquidation, ae);
            }
            catch (SIMServiceException sse)
            {
                Logger.LogError("Error de servicio: '" + sse.Message + "'");
                throw new OperationException("Error de servicio", SIMOperationContexts.GeneralLiquidation, sse);
            }
        }

        /// <summary>
        /// True when the print window shows its print button as visible.
        /// </summary>
        public bool CheckIfControlPrintIsVisible()
        {
            return apps.CheckIfControlIsVisible(PrintTitle, PrintButtonText, CommandButtonClass, false);
        }

        /// <summary>
        /// Prints the draft into Responses.PDF. Responses is replaced first, then an empty
        /// printPath throws. Window lookup failures, including a retryable print error converted by
        /// PrintToPDF, store a coded error and return false; a wait timeout is logged and returns
        /// true; other exceptions, such as the OperationException from AlternativePrint, reach the
        /// caller.
        /// </summary>
        public bool PrintDraft(string printPath, string draftId, int desde, int hasta, int coverPages, int partialInfo)
        {
            Responses = new SIMResponses();
            if (string.IsNullOrEmpty(printPath))
            {
                throw new ArgumentNullException("No se informó el directorio de salida del SIM");
            }
            MainWhnd = GetMainHandle();
            try
            {
                Logger.LogDebug("Imprimiendo provisorio '" + draftId + "'");
                PrintToPDF(printPath, draftId, desde, hasta, coverPages, partialInfo);
                Logger.LogDebug("Impresión provisoria generada");
                return true;
            }
            catch (WindowNotFoundException ex)
            {
                Logger.LogError(ex, "Imprimiendo '" + draftId + "'");
                AddProcessingError("Problema operando SIM.", null, SIMOperationContexts.DraftPrint);
                return false;
            }
            catch (WindowWaitException wwe)
            {
                Logger.LogError(wwe, "Problema Imprimiendo '" + draftId + "'. Se esperó demasiado.");
                return true;
            }
        }

        /// <summary>
        /// Turns RetryablePrintException into WindowNotFoundException after storing a coded error,
        /// so PrintDraft returns false for it.
        /// </summary>
        private void PrintToPDF(string printPath, string draftId, int desde, int hasta, int coverPages, int partialInfo)
        {
            try
            {
                apps.WaitForIdle(MainWhnd);
                PrintToPDFAttempt(printPath, draftId, desde, hasta, coverPages, partialInfo);
            }
            catch (RetryablePrintException te)
            {
                AddProcessingError("Error intentando imprimir el despacho", null, SIMOperationContexts.DraftPrint);
                throw new WindowNotFoundException("Error intentando imprimir el despacho", te);
            }
        }

        private void PrintToPDFAttempt(string printPath, string draftId, int desde, int hasta, int coverPages, int partialInfo)
        {
            Logger.LogInformation("Impresión diferida.");
            Responses.PDF = AlternativePrint(printPath, draftId, desde, hasta, coverPages, partialInfo);
            Logger.LogDebug("Impresión recuperada");
        }

        /// <summary>
        /// Generates the PDF with the print component. Cover and item sheets always go to
        /// "{draftId}_cover.pdf" in printPath; subitem sheets go to "{draftId}_sbts.pdf" only when
        /// coverPages is positive and hasta exceeds it. Example: desde 1, hasta 5, coverPages 3
        /// prints both files and combines them, while hasta 3 combines the cover file alone. Every
        /// failure is wrapped in OperationException with the DraftPrint context.
        /// </summary>
        private byte[] AlternativePrint(string printPath, string draftId,
            int desde, int hasta, int coverPages, int partialInfo)
        {
            try
            {
                Logger.LogDebug("Obteniendo totales del reporte");
                printsSrv.GetReportTotals();
                Logger.LogDebug("Invocando al componente de impresión de reportes");

                // Objeto para imprimir
                var editor = new Impresion.CPrint();
                var conn = executionParatemers.AppConfig.ConnectionStringVB6;
                // Init takes the connection string by reference, hence the local copy.
                editor.Init(ref conn);
                // Page range, cover sheet count and copies are narrowed to Int16, so the values
                // must fit its range.
                editor.SetHojaDesde = (Int16)desde;
                editor.SetHojaHasta = (Int16)hasta;
                editor.SetCaratulaHojas = (Int16)coverPages;
                editor.SetCopias = (Int16)partialInfo;

                // Generamos la impresión
                string coverFile = Path.Combine(printPath, draftId + "_cover.pdf");
                Logger.LogDebug("Imprimiendo hojas de items");
                string res1 = LegacyPrintCover(editor, coverFile);
                // A result reporting an error stops the print here, before any subitem sheets.
                CheckLegacyPrintErrors(res1);
                if (coverPages > 0 && hasta > coverPages)
                {
                    Logger.LogDebug("Imprimiendo hojas de subitems");
                    string substFile = Path.Combine(printPath, draftId + "_sbts.pdf");
                    // Hojas de subitem
                    string res2 = LegacyPrintSubitems(editor, substFile);
                    CheckLegacyPrintErrors(res2);

                    Logger.LogDebug("Combinando archivos");
                    return PDFHelper.Combine(desde, hasta, coverPages, new List<string> { coverFile, substFile });
                }
                else
                {
                    return PDFHelper.Combine(desde, hasta, coverPages, new List<string> { coverFile });
                }
            }
            catch (Exception e)
            {
                Logger.LogError(e, "Problema para generar la impresión del PDF");
                throw new OperationException("Problema para generar la impresión del PDF", SIMOperationContexts.DraftPrint, e);
            }
        }

        /// <summary>
        /// Calls PrintPDFCaratula and returns its JSON result text; any failure becomes
        /// InvalidOperationException.
        /// </summary>
        private string LegacyPrintCover(Impresion.CPrint instance, string coverFullPath)
        {
            try
            {
                Logger.LogInformation($"Pido la impresión de la carátula/items");
                var CoverText = instance.PrintPDFCaratula(ref coverFullPath);
                Logger.LogInformation($"Hojas de carátula e items generadas");
                return CoverText;
            }
            catch (Exception e)
            {
                Logger.LogError(e, $"Error al llamar a Impresion.CPrint.PrintPDFCaratula");
                throw new InvalidOperationException($"Error al llamar a Impresion.CPrint.PrintPDFCaratula", e);
            }
        }

        /// <summary>
        /// Calls PrintPDFSubItems and returns its JSON result text; any failure becomes
        /// InvalidOperationException.
        /// </summary>
        private string LegacyPrintSubitems(Impresion.CPrint instance, string sbtFullPath)
        {
            try
            {
                Logger.LogInformation($"Pido la impresión de los subitems");
                var SubItText = instance.PrintPDFSubItems(ref sbtFullPath);
                Logger.LogInformation($"Hojas de subitems generadas");
                return SubItText;
            }
            catch (Exception e)
            {
                Logger.LogError(e, $"Error al llamar a Impresion.CPrint.PrintPDFSubItems");
                throw new InvalidOperationException($"Error al llamar a Impresion.CPrint.PrintPDFSubItems", e);
            }
        }

        /// <summary>
        /// Parses the component result as LegacyPrintResult; unparsable text and a result with
        /// HasError both throw InvalidOperationException.
        /// </summary>
        private void CheckLegacyPrintErrors(string result)
        {
            LegacyPrintResult legacyResult;
            try
            {
                legacyResult = JsonConvert.DeserializeObject<LegacyPrintResult>(result);
            }
            catch (Exception e)
            {
                Logger.LogError(e, $"Problema interpretando la respuesta del componente de impresión");
                throw new InvalidOperationException($"Problema interpretando la respuesta del componente de impresión", e);
            }
            if (legacyResult.HasError)
            {
                throw new InvalidOperationException(legacyResult.ToString());
            }
        }

        /// <summary>
        /// Loads a declaration file through the file-reading screen: types the file name, accepts,
        /// then polls every 500 ms until the success message or the error list appears. On success
        /// the last 16 characters of the message become Responses.IdDraft. On errors the .ERR file
        /// lines are stored, the error window is closed, and when the next dialog text contains "@"
        /// its last 16 characters are also taken as IdDraft. Exceptions are not caught here.
        /// </summary>
        public void ProcessFile(string filename)
        {
            Responses = new SIMResponses();
            Logger.LogDebug("Inicio Lectura de Archivos");
            MainWhnd = GetMainHandle();
            apps.WaitForIdle(MainWhnd);
            apps.SendCmdWait(MainWhnd, IntPtr.Zero, (int)SIMMenuItems.LecturaArchivo);
            IntPtr ufWHanlder = apps.WaitForWindow(UploadFileTitle);
            if (ufWHanlder == IntPtr.Zero)
            {
                Logger.LogError("No se puede subir el archivo. No se encuentra la ventana");
                throw new WindowNotFoundException("No se puede subir el archivo. No se encuentra la ventana");
            }
            IntPtr textBoxHandel = apps.GetControlHandle(ufWHanlder, "", TextBoxClass, true);
            if (textBoxHandel == IntPtr.Zero)
            {
                Logger.LogError("No se encontro el textbox para ingresar el archivo a procesar");
                throw new WindowNotFoundException("No se encontro el textbox para ingresar el archivo a procesar");
            }
            Logger.LogDebug("Ingreso el nombre del archivo");
            apps.SendTextWait(ufWHanlder, textBoxHandel, filename);
            apps.SendClickWait(ufWHanlder, AcceptButtonText);
            Logger.LogDebug("Aguardo a que finalice el proceso");
            while (true)
            {
                if ((apps.ExistingWindow(UploadFileMessageTitle, false) != IntPtr.Zero))
                {
                    Logger.LogDebug("No encontre errores procesando el archivo, recupero el identificador de provisorio");
                    string msg = GetDialogTextAndDismiss(UploadFileMessageTitle);
                    // Strings.Right returns the whole text when it is shorter than 16 characters.
                    Responses.IdDraft = Microsoft.VisualBasic.Strings.Right(msg, 16);
                    break;
                }
                else if ((apps.ExistingWindow(UploadFileErrorMessageTitle, false) != IntPtr.Zero))
                {
                    Logger.LogDebug("Encontre errores procesando el archivo, recupero errores");
                    IntPtr errorHnd = apps.WaitForWindow(UploadFileErrorMessageTitle, true);
                    ReadFileErrs(filename);
                    //Acá hay un detallado de errores de importación
                    apps.SendClickWait(errorHnd, ExitUploadFileButton);
                    apps.WaitForWindow(SIMDlgTitle, true);
                    string rxErrText = GetGenericDialogTextAndDismiss(MainWhnd);
                    if (!String.IsNullOrEmpty(rxErrText) && rxErrText.Contains("@"))
                    {
                        Logger.LogDebug("Igualmente, se genero el provisorio, asi que recupero el identificador");
                        Responses.IdDraft = Microsoft.VisualBasic.Strings.Right(rxErrText, 16);
                    }
                    break;
                }
                System.Threading.Thread.Sleep(500);
            }
            Logger.LogDebug("Finalizo Lectura de Archivos");
        }

        /// <summary>
        /// Builds the .ERR path from the interface directory and the file name without its
        /// extension, so "D1.TXT" under "D:\IFZ\" gives "D:\IFZ\D1.ERR", waits until that file
        /// exists and stores each tab-separated line. Reading stops at the end of the file or at
        /// the first empty line.
        /// </summary>
        private void ReadFileErrs(string filename)
        {
            string ext = Path.GetExtension(filename);
            String interfaceDir = GetDirInterfazMaria();

            var filePath = String.Format("{0}{1}", interfaceDir, filename.Substring(0, filename.Length - ext.Length) + ".ERR");

            do
            {
            } while (!System.IO.File.Exists(filePath));

            using (StreamReader fileReader = new StreamReader(filePath, Encoding.UTF7))
            {
                string data;
                while (!String.IsNullOrEmpty(data = fileReader.ReadLine()))
                {
                    AddErrorFileMessage(data.Split(new[] { "\t" }, StringSplitOptions.RemoveEmptyEntries));
                }
                fileReader.Close();
            }
        }

        /// <summary>
        /// Fields are taken by position: [1] source, [2] description and, only when there are
        /// exactly four, [3] item; [0] is not used. A line with three fields gets an empty item.
        /// </summary>
        private void AddErrorFileMessage(string[] error)
        {
            ImportFileError fileError = new ImportFileError()
            {
                Item = error.Length == 4 ? error[3] : "",
                Description = error.Length >= 3 ? error[2] : "",
                Source = error.Length >= 2 ? error[1] : "",
            };
            Responses.AddImportFileError(fileError);
        }

        /// <summary>
        /// Reads DirInterfaz from a fixed HKLM key, using the WOW6432Node path on 64-bit Windows. A
        /// missing key or empty value yields "C:\"; otherwise a trailing backslash is ensured and
        /// the path is uppercased.
        /// </summary>
        private string GetDirInterfazMaria()
        {
            string regKey = @"SOFTWARE\SIF America\Swarm\eze-00010000\KITMaria";
            if (Environment.Is64BitOperatingSystem)
            {
                regKey = @"SOFTWARE\WOW6432Node\SIF America\Swarm\eze-00010000\KITMaria";
            }
            using (RegistryKey localMachineKey = Registry.LocalMachine.OpenSubKey(regKey))
            {
                if (localMachineKey == null)
                {
                    return "C:\\";
                }
                string data = localMachineKey.GetValue("DirInterfaz")?.ToString();
                if (String.IsNullOrEmpty(data))
                {
                    return "C:\\";
                }
                else
                {
                    if (!data.EndsWith("\\")) data += "\\";
                    return data.ToUpper();
                }
            }
        }

        /// <summary>
        /// Closes leftover dialogs by title; CloseWindow receives a zero handle for any that are
        /// not open.
        /// </summary>
        private void CloseWindowKit()
        {
            apps.CloseWindow(apps.GetWindowHandle(SeletcDraftTitle, false));
            apps.CloseWindow(apps.GetWindowHandle(RemoveDraftTitle, false));
            apps.CloseWindow(apps.GetWindowHandle(LoginTitle, false));

            apps.CloseWindow(apps.GetWindowHandle(PrGrlCoverPresupTitle, false));

            apps.CloseWindow(apps.GetWindowHandle(ListTitle, false));
            apps.CloseWindow(apps.GetWindowHandle(ItemTitle, false));
        }

        /// <summary>
        /// When the transporter field exists and is enabled, focuses it and tabs out so the screen
        /// checks the value; a dialog raised by that check ends the run through HandleBulkErr.
        /// </summary>
        private void ValidateTransporter(IntPtr bulkHnd)
        {
            IntPtr transIDHnd = apps.GetControlHandle(bulkHnd, TransporterCrlQuery, false);
            if (IntPtr.Zero.Equals(transIDHnd))
            {
                return;
            }
            if (!apps.ControlIsEnabled(bulkHnd, transIDHnd))
            {
                return;
            }
            apps.SetControlFocus(bulkHnd, transIDHnd);
            apps.SendTabWait(bulkHnd, transIDHnd);
            string txt = GetGenericDialogTextAndDismiss(bulkHnd);
            if (!String.IsNullOrEmpty(txt))
            {
                HandleBulkErr(bulkHnd, txt);
            }

        }

        /// <summary>
        /// Finds a window by title, reads its label, dismisses it with DLG_COMMAND_OK and returns
        /// the text. Returns an empty string when no such window exists, so callers test emptiness
        /// to learn whether the dialog appeared.
        /// </summary>
        private string GetDialogTextAndDismiss(string title, string labelClass = StaticTextQuery)
        {
            IntPtr dialogHnd = apps.GetWindowHandle(title, false);
            if (dialogHnd != IntPtr.Zero)
            {
                string text = apps.GetControlText(dialogHnd, labelClass);
                apps.SendCmdWait(dialogHnd, IntPtr.Zero, DLG_COMMAND_OK);
                return text;
            }
            return String.Empty;
        }

        /// <summary>
        /// Accepts a standard dialog only when its parent is the given window and it is visible, so
        /// dialogs of other windows are left alone. Reads the first label, falling back to
        /// StaticTextQuery, dismisses the dialog and returns the text, or an empty string when none
        /// qualifies.
        /// </summary>
        private string GetGenericDialogTextAndDismiss(IntPtr parent)
        {
            IntPtr dialogHnd = apps.GetWindowHandle(GENERAL_DIALOG_CLASS, null);
            if (dialogHnd != IntPtr.Zero &&
                Win32.GetParent(dialogHnd) == parent &&
                apps.ControlIsVisible(parent, dialogHnd))
            {
                string text = apps.GetControlText(dialogHnd, GENERAL_DIALOG_LABEL_CLASS);
                if (String.IsNullOrWhiteSpace(text))
                {
                    text = apps.GetControlText(dialogHnd, StaticTextQuery);
                }
                apps.SendCmdWait(dialogHnd, IntPtr.Zero, DLG_COMMAND_OK);
                return text;
            }
            return String.Empty;
        }

        /// <summary>
        /// Items count as valid when the draft-level responses hold nothing but messages; any other
        /// non-null action, such as an error or missing datum, makes this false. With no
        /// DraftResponses at all the items also count as valid.
        /// </summary>
        private bool HasValidArticles()
        {
            if (Responses.DraftResponses == null)
                return true;

            foreach (var k in Responses.DraftResponses.Keys)
            {
                foreach (var action in Responses.DraftResponses[k])
                {
                    if (action != null && !ArancelActionType.Message.Equals(action.ArancelActionType))
                    {
                        return false;
                    }
                }
            }
            return true;
        }

        /// <summary>
        /// Saves a profile record that holds only the given name.
        /// </summary>
        public void AddProfileName(string profileName)
        {
            arancelActions.SaveProfile(
                new DraftExtras
                {
                    ProfileName = profileName
                }
            );
        }

        public Profiles GetAllProfiles()
        {
            return arancelActions.GetAllProfiles();
        }

        /// <summary>
        /// Returns the first profile whose name matches exactly, or null when there is none or no
        /// profile list.
        /// </summary>
        public Profile GetProfile(string profileName)
        {
            return GetAllProfiles()?.ListOfProfiles?.Find(z => z.ProfileName == profileName);
        }

        /// <summary>
        /// Passes the file bytes to arancelActions for conversion into its profile storage.
        /// </summary>
        public void TransformSolvelixProfiles(byte[] fileByteArray)
        {
            arancelActions.TransformProfilesToJson(fileByteArray);
        }

        private struct PrGrlTabInfo
        {
            public int TitlesOffsetY;
            public int Count;
            public int ControlHeight;
            public int ControlWidth;
        }

        /// <summary>
        /// Entry point for a full validation: resets Responses, takes the caller's extras as the
        /// answer store, runs ProcessDraft and, when item responses were recorded, shows them in a
        /// modal form. Exceptions are logged and not rethrown.
        /// </summary>
        public void ValidateDeclaration(DraftExtras extras)
        {
            try
            {
                Responses = new SIMResponses();
                this.extras = extras;
                ProcessDraft();
                if (Responses.ArticleResponses != null && Responses.ArticleResponses.Count > 0)
                {
                    SIMReponseForm responseForm = new SIMReponseForm(Responses.ArticleResponses);
                    responseForm.ShowDialog();
                }
            }
            catch (Exception ex)
            {
                Logger.LogError(ex, "Error al ejecutar la validación del provisorio.");
            }
        }

        /// <summary>
        /// Returns the cached main handle or looks it up by MainWinTitle. With fail true a missing
        /// window throws WindowNotFoundException; with false zero is returned.
        /// </summary>
        private IntPtr GetMainHandle(bool fail = true)
        {
            if (MainWhnd != IntPtr.Zero)
            {
                return MainWhnd;
            }
            MainWhnd = apps.GetWindowHandle(MainWinTitle, false);
            if (IntPtr.Zero == MainWhnd & fail)
            {
                throw new WindowNotFoundException("No se encuentra la ventana del Kit.");
            }
            return MainWhnd;
        }

        /// <summary>
        /// Runs item validation on a total validation already in progress, without opening it or
        /// touching the cover; recorded answers are shown as in ValidateDeclaration.
        /// </summary>
        public void OnlyValidateArticles(DraftExtras extras)
        {
            try
            {
                Responses = new SIMResponses();
                this.extras = extras;
                Logger.LogInformation("Iniciando el procesamiento del provisorio");
                MainWhnd = GetMainHandle();
                apps.WaitForIdle(MainWhnd);
                Responses.Draft = draftsSrv.GetDraftMetadata(extras.DraftID);
                Logger.LogInformation("Llamando a la validación total de items. Solo procesará items inválidos.");

                if (!ValidateArticles(Responses.Draft, true))
                {
                    Logger.LogError("No se pudo realizar la validación de los items del provisorio '" + Responses.Draft.Iddt + "'");
                    return;
                }
                if (Responses.ArticleResponses != null && Responses.ArticleResponses.Count > 0)
                {
                    SIMReponseForm responseForm = new SIMReponseForm(Responses.ArticleResponses);
                    responseForm.ShowDialog();
                }
            }
            catch (Exception ex)
            {
                Logger.LogError(ex, "Error al ejecutar la validación del provisorio.");
            }
        }

        /// <summary>
        /// Runs the steps in order: draft metadata, cover, gross income when declared and not yet
        /// valid, total item validation when items are invalid, bulks unless excluded, then ends
        /// the treatment. After item validation any non-message draft response ends the treatment
        /// and records a processing error instead of continuing. Known exception types are only
        /// logged; any other exception also stores a generic processing error.
        /// </summary>
        private void ProcessDraft()
        {
            try
            {
                Logger.LogInformation("Iniciando el procesamiento del provisorio");
                MainWhnd = GetMainHandle();
                apps.WaitForIdle(MainWhnd);

                Responses.Draft = draftsSrv.GetDraftMetadata(extras.DraftID);

                Logger.LogInformation("Selecciono el primer provisorio y levanto la carátula para validarlo");
                if (!ValidateDraftCover(Responses.Draft.ValidCover, Responses.Draft.Iddt))
                {
                    Logger.LogError("No se pudo validar el provisorio '" + Responses.Draft.Iddt + "'");
                    return;
                }
                if (Responses.Draft.DeclareIB == true && !Responses.Draft.ValidIB)
                {
                    Logger.LogInformation("Valido pantalla de Ingresos brutos");
                    if (!ValidateIB(Responses.Draft.Iddt))
                    {
                        Logger.LogError("No se pudo validar la pantalla de Ingresos Brutos del provisorio '" + Responses.Draft.Iddt + "'");
                        return;
                    }
                }
                if (Responses.Draft.HasInvalidArticles)
                {
                    Logger.LogInformation("Llamando a la validación total de items. Solo procesará items inválidos.");

                    if (!ValidateArticles(Responses.Draft))
                    {
                        Logger.LogError("No se pudo realizar la validación de los items del provisorio '" + Responses.Draft.Iddt + "'");
                        return;
                    }

                    // HasValidArticles reads the draft-level responses filled during
                    // ValidateArticles.
                    if (!HasValidArticles())
                    {
                        FinishTreatment();
                        AddProcessingError("Items inválidos, no se puede continuar", null, SIMOperationContexts.Articles);
                        return;
                    }
                }
                Logger.LogInformation("Los ítems son válidos, continúa el proceso.");

                // A null extras counts as not excluded, so bulks are validated.
                if (extras?.ExcludeBulkValidation != true)
                {
                    Logger.LogInformation("Valido pantalla de Bultos");
                    if (!ValidateBulk(Responses.Draft, extras))
                    {
                        Logger.LogError("No se pudo validar Bultos del provisorio '" + Responses.Draft.Iddt + "'");
                        return;
                    }
                }
                else
                {
                    Logger.LogDebug("Se excluye la validación de la sección de bultos.");
                }
                Logger.LogInformation("Provisorio validado exitosamente.");
                // Reached only on success; the cover, bulks and gross income error handlers call
                // FinishTreatment themselves before throwing.
                FinishTreatment();
                Logger.LogInformation("Termine el tratamiento.");
            }
            catch (OperationException oe)
            {
                Logger.LogError("Error de operación: '" + oe.Message + "'. Contexto: '" + oe.OperationContext + "'");
            }
            catch (UnexpectedMessageException ume)
            {
                Logger.LogError("Error operando el SIM: '" + ume.Message + "'. Pantalla: '" + ume.Screen + "'");
            }
            catch (OperationCanceledException opce)
            {
                Logger.LogError(opce, opce.Message);
            }
            catch (WindowNotFoundException wnfe)
            {
                Logger.LogError(wnfe, "Verifique problemas de interacción con pantallas del SIM.");
            }
            catch (WindowWaitException wwe)
            {
                Logger.LogError(wwe, wwe.Message);
            }
            catch (Exception e)
            {
                AddProcessingError("Error de procesamiento", null, SIMOperationContexts.NoContext);
                Logger.LogError(e, "Problema inesperado: " + e.Message);
            }
        }
    }
}
