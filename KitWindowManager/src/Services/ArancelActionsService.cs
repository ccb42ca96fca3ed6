/*
 * Builds and records answers to the dialogs of an external program as AraAction records, and
 * converts exported profile files into lists of such answers. Each action's ID is a salted SHA-1
 * key derived from the question text or option list, so the Add overloads, the Create*Form dialog
 * methods and the profile parser all produce the same key for the same text. While a modal dialog
 * is open, a background thread keeps that dialog aligned with and in front of the external
 * program's window. The stopThreadMoveForm field, set when each dialog closes, ends that thread.
 * Profiles are kept in a binary file and loaded, edited and written back whole.
 */
using KitWindowManager.UI;
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Runtime.InteropServices;
using System.Security.Cryptography;
using System.Text;
using System.Threading;
using System.Windows.Forms;
using KitWindowManager.Models;
using AutomationLib;

using KitWindowManager.Extensions;

namespace KitWindowManager.Services
{
    public class ArancelActionsService
    {
        #region Private Variables

        private KitWindowManager.Models.ILogger logger;
        /// <summary>
        /// Shared between the monitoring thread started by StartThreadActiveWindow, which polls it,
        /// and the Create*Form methods, which set it to true once their modal dialog closes; it is
        /// the only way that thread's loop ends.
        /// </summary>
        private bool stopThreadMoveForm;
        /// <summary>
        /// Prefixed to every source before hashing, so keys depend on it; changing it changes every
        /// key and stops stored keys from matching new ones.
        /// </summary>
        private const string SALT = "MissingInfo";

        /// <summary>
        /// Resolved once, when the instance is built, against the process's current directory;
        /// later changes to the current directory do not move the file.
        /// </summary>
        private readonly string profileFileName = Environment.CurrentDirectory + @"\ProfilesForValidation.bin";
        /// <summary>
        /// Optional transform applied to the complementary-info text parsed from a profile line
        /// before it is hashed; when null the cleaned text is used as is.
        /// </summary>
        private readonly Func<string, string> actionToExtractCOMText;

        #endregion

        public ArancelActionsService(KitWindowManager.Models.ILogger logger, Func<string, string> actionToExtractCOMText = null)
        {
            this.logger = logger;
            this.actionToExtractCOMText = actionToExtractCOMText;
        }

        #region Create Values

        /// <summary>
        /// Equal sources always give equal keys, which lets answers recorded in profiles be matched
        /// with questions asked later.
        /// </summary>
        public string CreateKeyFromString(string source)
        {
            return Hash(SALT + source);
        }

        private string Hash(string input)
        {
            // SHA-1 of the UTF-8 bytes, written as lowercase hex with two digits per byte, giving
            // a 40-character string.
            return string.Concat(new SHA1Managed().ComputeHash(Encoding.UTF8.GetBytes(input)).Select(b => b.ToString("x2")));
        }

        public string CreateKeyFromList(List<string> source)
        {
            // Order matters: ["a","b"] joins to "a~~~b" and ["b","a"] to "b~~~a", which hash to
            // different keys.
            var whole_string = String.Join("~~~", source);
            return CreateKeyFromString(whole_string);
        }

        #endregion

        #region Guardar Respuestas de Preguntas

        /// <summary>
        /// Message holds the JSON form of the source, so a string becomes a quoted JSON string and
        /// a list becomes a JSON array; CreationTime is local time.
        /// </summary>
        private AraAction CreateAction<T>(string ID, T source, Object response, string actionType)
        {
            AraAction referenceAction = new AraAction()
            {
                ID = ID,
                Message = JsonConvert.SerializeObject(source),
                Response = response,
                ArancelActionType = actionType,
                CreationTime = DateTime.Now
            };

            return referenceAction;
        }

        /// <summary>
        /// Keys the action by the whole option list and stores the chosen index, or null, as the
        /// response; failures are logged and rethrown as KitWindowManagerServiceException.
        /// </summary>
        public AraAction Add(List<string> options, int? selectedOption)
        {
            try
            {
                string id = CreateKeyFromList(options);
                return AddAction(id, options, selectedOption, ArancelActionType.Option);
            }
            catch (Exception ex)
            {
                this.logger.LogError(ex, @"Problema para almacenar las preguntas del arancel");
                throw new KitWindowManagerServiceException(@"Problema para almacenar las preguntas del arancel", ex);
            }
        }

        /// <summary>
        /// Same as the overload above but with no response; failures are rethrown as
        /// ApplicationException without being logged.
        /// </summary>
        public AraAction Add(List<string> options)
        {
            try
            {
                string id = CreateKeyFromList(options);
                return AddAction(id, options, null, ArancelActionType.Option);
            }
            catch (Exception ex)
            {
                throw new ApplicationException("Problema para almacenar las preguntas del arancel", ex);
            }
        }

        /// <summary>
        /// Only returns the built action; nothing is stored here.
        /// </summary>
        private AraAction AddAction<T>(string ID, T question, object response, string actionType)
        {
            AraAction action = CreateAction(ID, question, response, actionType);

            return action;
        }

        /// <summary>
        /// Keyed by the text itself with a null response; the profile parser uses it for messages,
        /// questions and complementary info.
        /// </summary>
        public AraAction Add(string source, string actionType)
        {
            try
            {
                string id = CreateKeyFromString(source);
                AraAction action = AddAction(id, source, null, actionType);

                return action;
            }
            catch (Exception ex)
            {
                throw new ApplicationException("Problema para almacenar las preguntas del arancel", ex);
            }
        }

        /// <summary>
        /// Like the overload above, but stores the given response, and logs failures before
        /// rethrowing.
        /// </summary>
        public AraAction Add(string source, object response, string actionType)
        {
            try
            {
                string id = CreateKeyFromString(source);
                AraAction action = AddAction(id, source, response, actionType);

                return action;
            }
            catch (Exception ex)
            {
                this.logger.LogError(ex, @"Problema para almacenar las preguntas del arancel");
                throw new KitWindowManagerServiceException(@"Problema para almacenar las preguntas del arancel", ex);
            }
        }

        /// <summary>
        /// The key comes from BzId alone, while Message also carries the description and
        /// presentation moment, so two documents with the same BzId share a key.
        /// </summary>
        public AraAction Add(SIMDocument document)
        {
            try
            {
                string id = CreateKeyFromString(document.BzId);
                AraAction action = AddAction(id, $"{document.BzId} - {document.Description} ({document.PresentationMoment})", null, ArancelActionType.Document);

                return action;
            }
            catch (Exception ex)
            {
                this.logger.LogError(ex, @"Problema para almacenar las preguntas del arancel");
                throw new KitWindowManagerDataException(@"Problema para almacenar las preguntas del arancel", ex);
            }
        }

        #endregion

        #region ThreadMoveWindows

        /// <summary>
        /// Must be called before one of the Create*Form methods; the loop it starts keeps running
        /// until such a method sets stopThreadMoveForm after its dialog closes.
        /// </summary>
        public void StartThreadActiveWindow(string exeName, IntPtr hndMainWindowMessage, IntPtr hndWindowArancelMessage, string titleFormCreated)
        {
            try
            {
                // Reset before starting, otherwise a flag left true by an earlier dialog would end
                // the new loop on its first check.
                this.stopThreadMoveForm = false;
                Thread thrMonitorante = new Thread(
                () =>
                {
                    WindowAutomation.ForceForegroundWindow(hndMainWindowMessage);

                    while (true)
                    {
                        if (this.stopThreadMoveForm)
                        {
                            break;
                        }

                        // The dialog is looked up by title on every pass, so the handle is zero
                        // until the form with that title exists.
                        var windowHandle = WindowAutomation.FindWindow(null, titleFormCreated);

                        MoveArancelFormToNewLocation(hndWindowArancelMessage, windowHandle);
                        // When the user activates any window of the external program other than
                        // the dialog, the main message window and then the dialog are pushed back
                        // to the foreground.
                        if (ApplicationIsActivated(exeName, windowHandle))
                        {
                            WindowAutomation.ForceForegroundWindow(hndMainWindowMessage);
                            WindowAutomation.ForceForegroundWindow(windowHandle);
                        }
                    }
                });
                thrMonitorante.Start();
            }
            catch (ThreadAbortException)
            {
                Console.Out.Write("Finalizo monitoreo del exe del kit");
            }
        }

        /// <summary>
        /// Moves the given window to the top-left corner of the found dialog and sends it to the
        /// bottom of the z-order; does nothing while the dialog is not found.
        /// </summary>
        private void MoveArancelFormToNewLocation(IntPtr hndWindowArancelMessage, IntPtr windowHandle)
        {
            if (windowHandle != IntPtr.Zero)
            {
                Win32.Rect winPosition = WindowAutomation.GetWindowLocation(windowHandle);
                // SWP_NOSIZE makes the 0, 0 width and height arguments ignored, so only position
                // and z-order change.
                WindowAutomation.SetWindowPosition(hndWindowArancelMessage, WindowAutomation.SpecialWindowHandles.HWND_BOTTOM, winPosition.Left, winPosition.Top, 0, 0,
                    WindowAutomation.SetWindowPosFlags.SWP_SHOWWINDOW | WindowAutomation.SetWindowPosFlags.SWP_NOSIZE);
            }
        }

        /// <summary>
        /// True only when some window is active, it is not the dialog itself, and its owning
        /// process is the first process found under exeName.
        /// </summary>
        private bool ApplicationIsActivated(string exeName, IntPtr windowHandle)
        {
            var activatedHandle = WindowAutomation.GetActiveWindow();
            if (activatedHandle == IntPtr.Zero)
            {
                return false;
            }

            if (windowHandle == activatedHandle)
            {
                return false;
            }

            // If several processes share that name, only the first one returned is compared.
            var process = Process.GetProcessesByName(exeName).FirstOrDefault();
            if (process == null)
            {
                return false;
            }

            return ((uint)WindowAutomation.GetProcessIdFor(activatedHandle)) == process.Id;
        }

        #endregion

        #region DisplayMSGForm & WinnerDialog

        /// <summary>
        /// Yes maps to true and No to false; any other result, such as closing the form, gives
        /// null.
        /// </summary>
        public bool? QuestionIfAddResponseToAllItems()
        {
            var res = new QuestionMessageForm("Desea que esta respuesta se guarde para todos los items?", true);

            DialogResult dl = res.ShowDialog();

            if (dl == DialogResult.Yes)
            {
                return true;
            }
            else if (dl == DialogResult.No)
            {
                return false;
            }

            return null;
        }

        /// <summary>
        /// The returned action always records true as the response, whatever button closed the
        /// form, and is keyed by the message text just as Add(string, ...) would key it.
        /// </summary>
        public (bool? AddToAllItems, AraAction refArancelAction) CreateDMSGForm(ArancelActionsService ara, string exeName, IntPtr hndMainWindowMessage, IntPtr hndWindowMessage, string title, string text)
        {
            string complementaryKey = Guid.NewGuid().ToString();

            var form = new MSGOrTXTForm(ara, exeName, hndMainWindowMessage, hndWindowMessage, title, text, complementaryKey, MSGType: false);

            form.ShowDialog();
            // Ends the monitoring loop once the modal form closes; the form's dialog result is not
            // read here.
            this.stopThreadMoveForm = true;

            return (form.AddToAllItems, new AraAction
            {
                ID = ara.CreateKeyFromString(text),
                Response = true,
                ArancelActionType = ArancelActionType.Message,
                Message = text,
                CreationTime = DateTime.Now
            });
        }

        /// <summary>
        /// Unlike CreateDMSGForm, the response is true only when the form closed with Yes; any
        /// other result records false.
        /// </summary>
        public (bool? AddToAllItems, AraAction refArancelAction) CreateTXTForm(ArancelActionsService ara, string exeName, IntPtr hndMainWindowMessage, IntPtr hndWindowMessage, string title, string text)
        {
            string complementaryKey = Guid.NewGuid().ToString();

            var form = new MSGOrTXTForm(ara, exeName, hndMainWindowMessage, hndWindowMessage, title, text, complementaryKey, MSGType: true);

            var result = form.ShowDialog();
            this.stopThreadMoveForm = true;

            return (form.AddToAllItems, new AraAction
            {
                ID = ara.CreateKeyFromString(text),
                Response = result == DialogResult.Yes,
                ArancelActionType = ArancelActionType.Question,
                Message = text,
                CreationTime = DateTime.Now
            });
        }

        /// <summary>
        /// Returns a null action when the form is cancelled; otherwise the action is keyed by
        /// complementaryKey rather than by the texts shown, and records the form's COMValue.
        /// </summary>
        public (bool? AddToAllItems, AraAction refArancelAction) CreateCOMForm(ArancelActionsService ara, string exeName, IntPtr hndMainWindowMessage, IntPtr hndWindowMessage, string title, string firstText, string secondtext, string complementaryKey)
        {
            string id = Guid.NewGuid().ToString();

            var form = new COMForm(ara, exeName, hndMainWindowMessage, hndWindowMessage, title, firstText, secondtext, id);

            var result = form.ShowDialog();
            this.stopThreadMoveForm = true;

            if (result == DialogResult.Cancel)
            {
                return (form.AddToAllItems, null);
            }

            return (form.AddToAllItems, new AraAction
            {
                ID = ara.CreateKeyFromString(complementaryKey),
                Response = form.COMValue,
                ArancelActionType = ArancelActionType.ComplementaryInfo,
                Message = complementaryKey,
                CreationTime = DateTime.Now
            });
        }

        /// <summary>
        /// The action is keyed by the option list exactly as Add(List&lt;string&gt;) keys it, and
        /// stores the form's OptionSelected.
        /// </summary>
        public (bool? AddToAllItems, AraAction refArancelAction) CreateAOPTForm(ArancelActionsService ara, string exeName, IntPtr hndMainWindowMessage, IntPtr hndWindowMessage, string title, List<string> options)
        {
            string id = Guid.NewGuid().ToString();

            var form = new OPTForm(ara, exeName, hndMainWindowMessage, hndWindowMessage, title, options, id);

            form.ShowDialog();
            this.stopThreadMoveForm = true;

            return (form.AddToAllItems, new AraAction
            {
                ID = ara.CreateKeyFromList(options),
                Response = form.OptionSelected,
                ArancelActionType = ArancelActionType.Option,
                Message = JsonConvert.SerializeObject(options),
                CreationTime = DateTime.Now
            });
        }
        #endregion

        #region ValidateScreenForProfiles

        /// <summary>
        /// Replaces a profile by name: every stored profile with that name is removed before the
        /// new one is appended, and the whole set is written back.
        /// </summary>
        public void SaveProfile(DraftExtras extras)
        {
            var profiles = BinarySource<Profiles>.Load(this.profileFileName);

            profiles.ListOfProfiles
                .RemoveAll(z => z.ProfileName == extras.ProfileName);

            profiles.ListOfProfiles
                .Add(new Profile()
                {
                    ProfileName = extras.ProfileName,
                    Responses = extras.TemplateInteractions
                });

            UpdateProfiles(profiles);
        }

        public void UpdateProfiles(Profiles profiles)
        {
            profiles.SaveToDisk(this.profileFileName);
        }

        /// <summary>
        /// Drops profiles with a null or empty name and sorts the rest by name; the file itself is
        /// not changed.
        /// </summary>
        public Profiles GetAllProfiles()
        {
            Profiles profiles = BinarySource<Profiles>.Load(this.profileFileName);
            profiles.ListOfProfiles = profiles.ListOfProfiles
                .Where(it => !String.IsNullOrEmpty(it.ProfileName))
                .OrderBy(z => z.ProfileName).ToList();

            return profiles;
        }
        #endregion

        #region Transform Solvelix To Json

        /// <summary>
        /// Reads a text profile export line by line. A header line is skipped, a line without "|"
        /// starts a new profile, a "class ..." line creates a pending action, and the next line is
        /// parsed as that action's answer and added to the current profile. Errors in one line are
        /// logged and the loop moves on.
        /// </summary>
        public List<Profile> TransformProfilesToJson(byte[] rtkFile)
        {
            List<Profile> profiles = new List<Profile>();

            using (MemoryStream decompressedFileStream = new MemoryStream(rtkFile))
            {
                using (StreamReader reader = new StreamReader(decompressedFileStream, Encoding.UTF7))
                {
                    Profile profileForList = null;
                    AraAction actionResponse = null;
                    bool firstLine = true;

                    while (!reader.EndOfStream)
                    {
                        try
                        {
                            string line = reader.ReadLine();

                            // The first line of the file is never parsed.
                            if (firstLine)
                            {
                                firstLine = false;
                                continue;
                            }

                            // A non-empty line with no "|" names a new profile; the previous one,
                            // if any, is added to the result first.
                            if (!line.Contains("|") && !string.IsNullOrEmpty(line))
                            {
                                if (profileForList != null)
                                {
                                    profiles.Add(profileForList);
                                }

                                profileForList = new Profile()
                                {
                                    ProfileName = line,
                                    Responses = new List<AraAction>()
                                };

                                continue;
                            }
                            
                            // Each window-type line replaces any action still pending, so an
                            // action whose answer line never parsed is dropped.
                            if (line.StartsWith("class CDynWindow"))
                            {
                                actionResponse = ProcessMessageOrYesNoQuestion(line);

                                continue;
                            }

                            if (line.StartsWith("class CDataInputWindow"))
                            {
                                actionResponse = ProcessComplementaryInfo(line);

                                continue;
                            }

                            if (line.StartsWith("class CItemSelectionWindow"))
                            {
                                actionResponse = ProcessOptions(line);

                                continue;
                            }

                            // Any other line while an action is pending is taken as its answer;
                            // the action is cleared only after it is added, so if parsing throws,
                            // the action stays pending and the next line is tried instead.
                            if (!string.IsNullOrEmpty(actionResponse?.ArancelActionType))
                            {
                                actionResponse.Response = GetResponse(line, actionResponse?.ArancelActionType);

                                profileForList.Responses.Add(actionResponse);
                                actionResponse = null;
                            }
                                
                        }
                        catch (Exception ex)
                        {
                            // Catching per line keeps one bad line from aborting the whole file.
                            this.logger.LogError(ex, "Error Transformando Perfiles Solvelix a Json");
                        }
                    }

                    // The last profile has no following name line to flush it, so it is added
                    // here.
                    if (profileForList != null)
                    {
                        profiles.Add(profileForList);
                    }
                }
            }                

            return profiles;
        }

        /// <summary>
        /// Example: "class CDynWindow|2|«...»|" splits, with empty entries removed, into ["class
        /// CDynWindow", "2", "«...»"]; field 1 gives the action type and the last field, cleaned,
        /// is the text that is hashed.
        /// </summary>
        private AraAction ProcessMessageOrYesNoQuestion(string line)
        {
            // class CDynWindow|2|«Der Meldung liegt keine Datenübertragung zugrunde. Ist das beabsichtigt?»|

            try
            {
                if (line.Contains("|") && !string.IsNullOrEmpty(line))
                {
                    var values = line.Split(new string[] { "|" }, StringSplitOptions.RemoveEmptyEntries);
                    string question = values[values.Length - 1].CleanQuestion();

                    var action = Add(question, ArancelActionType.GetActionType(values[1].CleanAraType()));

                    return action;
                }
            }
            catch(Exception ex)
            {
                this.logger.LogError(ex, $"Error en Parseo de tipos");
            }

            return null;
        }

        /// <summary>
        /// Options are fields 17 up to but not including the third-to-last field; with 25 non-empty
        /// fields that is indexes 17 to 21, five options. Exceptions here are not caught locally
        /// and reach the loop's handler.
        /// </summary>
        private AraAction ProcessOptions(string line)
        {
            /*  CItemSelectionWindow|966|Seleccione una opción|Operación en la página anterior no posible.|
             *      |Introducir una nueva rectificación de la declaración original.|
             *      Rectificaciones manuales ya están previstas para la presente partida de mercancía.|
             *      |Renunciar a la posibilidad de rectificación previamente reservada.|Aborto|
             */ 
            if (line.Contains("|") && !string.IsNullOrEmpty(line))
            {
                var splitter = line.Split(new string[] { "|" }, StringSplitOptions.RemoveEmptyEntries);

                var options = new List<string>();
                for (var i = 17; i < splitter.Length - 3; i++)
                {
                    options.Add(splitter[i].CleanQuestion());
                }

                return Add(options);
            }
            return null;
        }

        /// <summary>
        /// The question text is field 20 after empty entries are removed, and the action type comes
        /// from field 1, as for dialog lines.
        /// </summary>
        private AraAction ProcessComplementaryInfo(string line)
        {
            // CDataInputWindow|981|Información complementaria - Dato suplementario|19|3| |CPA|Tipo de selección aduanera|AAA04|AA10|AA99|

            try
            {
                if (line.Contains("|") && !string.IsNullOrEmpty(line))
                {
                    var values = line.Split(new string[] { "|" }, StringSplitOptions.RemoveEmptyEntries);
                    var question = values[20].CleanQuestion();

                    if (this.actionToExtractCOMText != null)
                    {
                        question = this.actionToExtractCOMText(question);
                    }

                    var action = Add(question, ArancelActionType.GetActionType(values[1].CleanAraType()));

                    return action;
                }
            }
            catch (Exception ex)
            {
                this.logger.LogError(ex, $"Error en Parseo de tipos");
            }

            return null;
        }
        #endregion

        /// <summary>
        /// Turns an answer line into the response for the pending action type, and throws when the
        /// line's leading code does not fit that type.
        /// </summary>
        private object GetResponse(string line, string action)
        {
            if (ArancelActionType.Question == action)
            {
                // 4|CPressButton|CPressButton||1|
                if (!line.StartsWith("4"))
                {
                    throw new ApplicationException("La linea '" + line + "' no contienue una respuesta valida a una pregunta del arancel");
                }

                // For "4|CPressButton|CPressButton||1|", field 1 already contains CPressButton, so
                // the result is true; false is returned only when field 1 lacks it and field 2 has
                // it.
                var splitter = line.Split(new char[] { '|' });

                // Retorno True
                if (splitter[1].Contains("CPressButton"))
                {
                    return true;
                }

                // Retorno False
                if (splitter[2].Contains("CPressButton"))
                {
                    return false;
                }

                throw new ApplicationException("La linea '" + line + "' no contienue una respuesta valida a una pregunta del arancel");
            }

            // A message answer only needs to start with "3"; its response is always true.
            if (ArancelActionType.Message == action)
            {
                // 3|CPressButton|6|
                if (!line.StartsWith("3"))
                {
                    throw new ApplicationException("La linea '" + line + "' no contienue una respuesta valida a un mensaje al despachante");
                }
                return true;
            }

            if (ArancelActionType.Option == action)
            {
                // 4|CButton|CButton|-1||
                // 4|CButton|CButton|-2|7|
                if (!line.StartsWith("4"))
                {
                    throw new ApplicationException("La linea '" + line + "' no contienue una respuesta valida a una seleccion de opcion");
                }

                var splitter = line.Split(new char[] { '|' });

                if (splitter[1].Contains("CPressButton"))
                {
                   return -1;
                }

                // For "4|CButton|CButton|-2|7|", field 1 lacks CPressButton, so field 4 is parsed
                // and the response is 7; a CPressButton in field 1 gives -1.
                return Int32.Parse(splitter[4]);
            }

            if (ArancelActionType.ComplementaryInfo == action)
            {
                // 5|1||
                if (!line.StartsWith("5"))
                {
                    throw new ApplicationException("La linea '" + line + "' no contienue una respuesta valida a un dato complementario");
                }

                var splitter = line.Split(new char[] { '|' });

                // Field 2 is split without removing empty entries, so its position counts empty
                // fields too.
                return splitter[2].CleanResponse();
            }

            // Reached for a null action type or any type not handled above.
            throw new ApplicationException("La linea '" + line + "' no contienue una respuesta valida");
        }
    }
}
