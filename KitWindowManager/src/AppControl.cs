/*
 * Tracks the top-level windows of one external process, found by executable name, and drives their
 * controls through AutoIt and Win32 calls. A monitor thread polls for the process every 500 ms.
 * When the process appears, a second thread copies in the windows already open, installs a
 * window-event hook for that process, and runs a hidden form's message loop until Dispose closes
 * it. The hook callback keeps the window table current as windows are created, shown, renamed,
 * hidden or destroyed, and the wait and lookup methods poll that table by title. The table, the
 * callback action and the validation title are static, so every instance shares them.
 */
using AutoIt;
using AutomationLib;
using KitWindowManager.Models;
using KitWindowManager.UI;
using Microsoft.VisualBasic.Logging;
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.Diagnostics;
using System.Linq;
using System.Management;
using System.Runtime.InteropServices;
using System.Text;
using System.Threading;
using System.Threading.Tasks;
using System.Windows.Forms;
using static AutomationLib.WindowAutomation;

namespace KitWindowManager
{
    /// <summary>
    /// Holds one list view row as read by GetListViewText. Text is column 0 and SubItemTexts holds
    /// columns 1 onward in order, so a three-column row yields two subitem texts.
    /// </summary>
    public class ListViewItemInfo
    {
        public string Text { get; set; }
        public List<string> SubItemTexts { get; set; }


        public ListViewItemInfo(string Text)
        {
            this.Text = Text;
            this.SubItemTexts = new List<string>();
        }

    }

    /// <summary>
    /// Describes a tab control for TryTabClick. Width and Height are the expected size and are
    /// compared with the live rect only to log a warning. TotalTabs splits the actual width into
    /// equal tab slots, TitlesOffsetY is the y click offset inside the control, and context appears
    /// only in the warning logs.
    /// </summary>
    public class TabCtlInfo
    {
        public IntPtr ParentHnd { get; set; }
        public IntPtr TabCtlhnd { get; set; }
        public int Width { get; set; }
        public int Height { get; set; }
        public int TitlesOffsetY { get; set; }
        public int TotalTabs { get; set; }
        public string context { get; set; }
    }

    /// <summary>
    /// One tracked window; while its entry exists, Title is updated in place by name-change events.
    /// </summary>
    public class WindowInfo
    {
        public IntPtr Handle { get; set; }
        public string ClassName { get; set; }
        public string Title { get; set; }

        public override string ToString()
        {
            return $"'{Title}'= class: {ClassName}, handle: {Handle}";
        }
    }

    public class AppControl : IDisposable
    {
        /// <summary>
        /// Shared by all instances and by the static hook callback, and keyed by window handle.
        /// GetApplicationWindows hands out this same dictionary, so callers see later changes,
        /// including the Clear done by Dispose.
        /// </summary>
        private static IDictionary<IntPtr, WindowInfo> appWindows = new ConcurrentDictionary<IntPtr, WindowInfo>();
        public IDictionary<IntPtr, WindowInfo> GetApplicationWindows()
        {
            return appWindows;
        }

        // Guarda el callback para que no lo elimine el garbage collector
        private static readonly WinEventDelegate callback = SearchAppWindowsCallback;
        /// <summary>
        /// Milliseconds, compared with Stopwatch.ElapsedMilliseconds by the wait methods; a
        /// negative timeout passed to WaitForWindow falls back to this value.
        /// </summary>
        private readonly int defaultTimeout;
        private readonly int defaultPollInterval;
        
        private HiddenForm loopForm;
        private IntPtr messagesHookhndl;
        private readonly ILogger logger;
        private Process AppProcess;
        private string KitExeName;
        private readonly Action cleanMainHandle;
        private Thread kitManifestThread;
        /// <summary>
        /// Written by Dispose from outside the monitor thread and read by that thread's loop on
        /// every pass, hence volatile.
        /// </summary>
        private volatile bool monitorStopped;

        /// <summary>
        /// Static and replaced by every constructor call, so the last instance built decides which
        /// action and title the callback uses. It is called with true when a window titled
        /// ValidationTotalTitle is created and with false when it is destroyed.
        /// </summary>
        private static Action<bool> ActionToExecute;

        private static string ValidationTotalTitle;
        /// <summary>
        /// Runs for each event of the hooked range. The stored handle is the one FindWindow returns
        /// for the window's title, which need not be hwnd itself. Show and name-change events can
        /// add an entry just as create does, while hide and destroy remove it.
        /// </summary>
        static void SearchAppWindowsCallback(IntPtr hWinEventHook, WinEventTypes eventType, IntPtr hwnd, int idObject, int idChild, uint dwEventThread, uint dwmsEventTime)
        {
            if (hwnd == IntPtr.Zero) return;

            var Title = AutomationLib.WindowAutomation.GetWindowTitle(hwnd);
            // Untitled windows are never tracked, since every lookup in this class matches by
            // title. A destroyed window has no title anymore, so it is removed by its handle.
            if (string.IsNullOrEmpty(Title))
            {
                if (eventType == WinEventTypes.EVENT_OBJECT_DESTROY && appWindows != null && appWindows.TryGetValue(hwnd, out var gone))
                {
                    appWindows.Remove(hwnd);
                    if (ActionToExecute != null && gone.Title == ValidationTotalTitle) ActionToExecute(false);
                }
                return;
            }

            // FindWindow searches top-level windows by exact title, so an event whose title
            // matches no top-level window ends here without touching the table.
            var handle = FindWindow(null, Title);
            if (handle == IntPtr.Zero) return;

            var ClassName = GetWindowClassName(handle);

            if (appWindows == null) { appWindows = new Dictionary<IntPtr, WindowInfo>(); }

            switch (eventType)
            {
                case WinEventTypes.EVENT_OBJECT_CREATE:
                    // Create and show events can both arrive for one window; the first one wins
                    // and later ones are ignored. It is stored through the indexer, since another hook
                    // thread can add the same window between the check and the store.
                    if (appWindows.ContainsKey(handle)) return;

                    appWindows[handle] = new WindowInfo() { Handle = handle, Title = Title, ClassName = ClassName };

                    // Conditional used for the creation window using action
                    if (ActionToExecute != null && Title == ValidationTotalTitle)
                    {
                        ActionToExecute(true);
                    }

                    break;
                case WinEventTypes.EVENT_OBJECT_SHOW:
                    if (appWindows.ContainsKey(handle)) return;

                    appWindows[handle] = new WindowInfo() { Handle = handle, Title = Title, ClassName = ClassName };

                    break;
                // The entry removed here is the one found through the title lookup, and the false
                // notification fires even when no entry was present.
                case WinEventTypes.EVENT_OBJECT_DESTROY:
                    if (appWindows.ContainsKey(handle))
                        appWindows.Remove(handle);

                    // Conditional used for the validation lib using action
                    if (ActionToExecute != null && Title == ValidationTotalTitle)
                    {
                        ActionToExecute(false);
                    }

                    break;
                // A hidden window leaves the table; if it is shown again, the show event adds it
                // back.
                case WinEventTypes.EVENT_OBJECT_HIDE:
                    if (!appWindows.ContainsKey(handle)) return;

                    appWindows.Remove(handle);

                    break;
                // A rename updates the stored title in place, so title-based waits see the new
                // name; an unknown window is added as on create.
                case WinEventTypes.EVENT_OBJECT_NAMECHANGE:
                    if (appWindows.ContainsKey(handle))
                    {
                        appWindows[handle].Title = Title;
                    }
                    else
                    {
                        appWindows[handle] = new WindowInfo() { Handle = handle, Title = Title, ClassName = ClassName };
                    }
                    break;
                default:
                    break;
            }



        }


        /// <summary>
        /// Builds a new hidden form and starts the thread that runs it. On that thread, the already
        /// open windows are copied in first, then the hook is installed, and then Application.Run
        /// blocks until Dispose closes the form. It needs AppProcess set, which StartThreadKit does
        /// before calling it.
        /// </summary>
        private void StartThreadHook()
        {
            try
            {
                
                loopForm = new HiddenForm();

                var windowRecognizerThread = new Thread(() =>
                {
                    logger.LogDebug("Intentando agregar ventanas existentes");
                    AddAllOpenKitWindows(AppProcess.Id);

                    logger.LogDebug("Intentando hook para interceptar mensajes");
                    try { AddMessagesHook(AppProcess.Id); }
                    catch (ArgumentException) { /* Already logged; the pump still runs so Dispose can close the form. */ }

                    logger.LogDebug("Iniciando message pump");
                    Application.Run(loopForm);
                });

                logger.LogDebug("Iniciando thread para intercepción de mensajes");
                windowRecognizerThread.Start();
            }
            catch (ThreadAbortException)
            {
                Console.Out.Write("Finalizo loop de mensajes");
            }
        }


        /// <summary>
        /// Every 500 ms the loop looks up the first process named KitExeName. With AppProcess null
        /// and the process running, it attaches and starts the hook thread. When the process later
        /// exits, Dispose resets AppProcess to null. Because Dispose called from this thread leaves
        /// monitorStopped false, the loop keeps polling and attaches to the next launch. An empty
        /// KitExeName makes the loop idle.
        /// </summary>
        private void StartThreadKit()
        {
            try
            {
                
                kitManifestThread = new Thread(() =>
                {
                    // The loop runs until the instance is disposed from outside this thread.
                    while (!monitorStopped)
                    {
                        if (!string.IsNullOrEmpty(KitExeName))
                        {
                            Process proc = Process.GetProcessesByName(KitExeName).FirstOrDefault();

                            if (proc == null)
                            {
                                if (AppProcess != null) { Dispose(); }
                            }
                            else
                            {
                                if (AppProcess == null)
                                {
                                    AppProcess = proc;
                                    StartThreadHook();
                                }
                            }

                        }

                        Thread.Sleep(500);
                    }
                });

                logger.LogDebug("Iniciando thread para monitorear el exe del kit");
                kitManifestThread.Start();

            }
            catch (ThreadAbortException)
            {
                Console.Out.Write("Finalizo monitoreo del exe del kit");
            }
        }

        /// <summary>
        /// The event range spans CREATE through NAMECHANGE, so every event type between those two
        /// also reaches the callback, where the switch ignores the others. A zero hook handle is
        /// logged and raised as ArgumentException, which StartThreadHook catches so the message
        /// loop still starts.
        /// </summary>
        private void AddMessagesHook(int processId)
        {
            messagesHookhndl = SubscribeHookForWindowCreation(processId, WinEventTypes.EVENT_OBJECT_CREATE, WinEventTypes.EVENT_OBJECT_NAMECHANGE, callback);

            if (IntPtr.Zero == messagesHookhndl)
            {
                logger.LogError($"No se puede acceder a las ventanas del proceso con Id: {processId}.");
                throw new ArgumentException($"No se puede acceder a las ventanas del proceso con Id: {processId}.");
            }

            logger.LogDebug($"Capturando mensajes de creación de ventanas para el proceso '{processId}'. Registrado con handle '{messagesHookhndl}'");
        }

        /// <summary>
        /// Only stores settings and starts the monitor. Windows are tracked only once the monitor
        /// finds the process, up to about 500 ms later, so the table can still be empty when the
        /// constructor returns.
        /// </summary>
        public AppControl(ExecutionParameters executionParatemers, string VTTitle, ILogger logger, Action cleanMainHandle)
        {
            KitExeName = executionParatemers.KitExeName;
            defaultTimeout = executionParatemers.AppConfig.WindowWaitTimeout;
            defaultPollInterval = executionParatemers.AppConfig.WindowPollInterval;
            this.logger = logger;
            this.cleanMainHandle = cleanMainHandle;

            ActionToExecute = executionParatemers.ActionToExecuteWithExistsArticlesValidationWindow;
            ValidationTotalTitle = VTTitle;

            StartThreadKit();
        }

        /// <summary>
        /// Polls the shared table on a thread-pool task while the caller blocks on task.Result. A
        /// match must carry the title (equal to Title, or containing it when exactMatch is false)
        /// and must be an existing, enabled, visible window. The poll interval is a fixed 500 ms
        /// and the timeout is checked before each sleep. With timeout 1200, for example, checks
        /// fall near 0, 500, 1000 and 1500 ms. With fail false, a missing window returns
        /// IntPtr.Zero instead of throwing WindowNotFoundException.
        /// </summary>
        public IntPtr WaitForWindow(string Title, bool fail = true, bool exactMatch = false, int timeout = -1)
        {
            var actualTimeout = timeout < 0 ? defaultTimeout : timeout;
            var task = Task.Factory.StartNew<IntPtr?>(() =>
            {
                var sw = new Stopwatch(); sw.Start();
                Func<KeyValuePair<IntPtr, WindowInfo>, bool> filter;

                if (exactMatch)
                {
                    filter = kvp => kvp.Value.Title.Equals(Title)
                    && AutomationLib.WindowAutomation.IsWindow(kvp.Key)
                    && AutomationLib.WindowAutomation.IsWindowEnabled(kvp.Key)
                    && AutomationLib.WindowAutomation.IsWindowVisible(kvp.Key);
                }
                else
                {
                    filter = kvp => kvp.Value.Title.Contains(Title)
                    && AutomationLib.WindowAutomation.IsWindow(kvp.Key)
                    && AutomationLib.WindowAutomation.IsWindowEnabled(kvp.Key)
                    && AutomationLib.WindowAutomation.IsWindowVisible(kvp.Key);
                }
                // FirstOrDefault on an empty result yields a default pair whose Key is
                // IntPtr.Zero, which the loop treats as not found.
                IntPtr? handle = appWindows?.Where(filter)?.FirstOrDefault().Key;

                while (handle == null || handle == IntPtr.Zero)
                {
                    if (sw.ElapsedMilliseconds >= actualTimeout) break;

                    Thread.Sleep(500);

                    handle = appWindows?.Where(filter)?.FirstOrDefault().Key;
                }

                sw.Stop();

                if (handle == null) return IntPtr.Zero;

                return handle;
            });

            if (fail)
            {
                if (task.Result == null || task.Result == IntPtr.Zero)
                {
                    throw new WindowNotFoundException($"Ventana '{Title}' no encontrada.");
                }
            }

            return task.Result.Value;
        }

        /// <summary>
        /// Checks once, then again every defaultPollInterval until the control is visible or
        /// defaultTimeout elapses, and returns the last result. False therefore means the timeout
        /// ran out. A zero handle never counts as visible, so it waits the whole timeout.
        /// </summary>
        public bool WaitForControlVisible(IntPtr wHnd, IntPtr ctrlHnd)
        {
            var timer = new Stopwatch();
            timer.Start();

            bool isVisible = ControlIsVisible(wHnd, ctrlHnd);

            while (!isVisible)
            {
                if (timer.ElapsedMilliseconds >= defaultTimeout) break;
                Thread.Sleep(defaultPollInterval);

                isVisible = ControlIsVisible(wHnd, ctrlHnd);
            }

            timer.Stop();
            return isVisible;
        }

        /// <summary>
        /// Unlike WaitForWindow, fail defaults to false here, so a missing window gives
        /// IntPtr.Zero. The extra visibility check also returns zero if the window was hidden
        /// between the wait and this call.
        /// </summary>
        public IntPtr WaitWindowVisible(string title, bool fail = false, bool exactMatch = false, int timeout = -1)
        {
            var handle = WaitForWindow(title, fail, exactMatch, timeout);
            var isVisible = false;

            if (handle != IntPtr.Zero)
                isVisible = AutomationLib.WindowAutomation.IsWindowVisible(handle);

            if (!isVisible) return IntPtr.Zero;
            return handle;
        }


        /// <summary>
        /// Returns the handle unchanged while IsWindow reports that it exists, otherwise
        /// IntPtr.Zero.
        /// </summary>
        public IntPtr ExistingWindow(IntPtr whnd)
        {
            if (!IsWindow(whnd)) return IntPtr.Zero;
            return whnd;
        }

        public IntPtr ExistingWindow(string title, bool partialMatch = false)
        {
            var hnd = GetWindowHandle(title, partialMatch);
            return ExistingWindow(hnd);
        }

        /// <summary>
        /// A partial match searches only tracked windows whose title contains Title. An exact match
        /// asks FindWindow first for a top-level window with exactly that title, then falls back to
        /// tracked windows whose title starts with Title; for example, "Orders" would match a
        /// tracked "Orders - 12". Tracked matches must exist and be visible, and no match yields
        /// IntPtr.Zero.
        /// </summary>
        public IntPtr GetWindowHandle(string Title, bool partialMatch = false)
        {
            IntPtr handle = IntPtr.Zero;

            if (partialMatch)
            {
                if (appWindows != null && appWindows.Count > 0)
                {
                    handle = appWindows.FirstOrDefault(z => z.Value.Title.Contains(Title) 
                    && AutomationLib.WindowAutomation.IsWindow(z.Key) 
                    && AutomationLib.WindowAutomation.IsWindowVisible(z.Key))
                        .Key;
                }
            }
            else
            {
                handle = FindWindow(null, Title);
                if (handle == IntPtr.Zero)
                {
                    if (appWindows != null && appWindows.Count > 0)
                    {
                        handle = appWindows.FirstOrDefault(z => z.Value.Title.StartsWith(Title) 
                        && AutomationLib.WindowAutomation.IsWindow(z.Key) 
                        && AutomationLib.WindowAutomation.IsWindowVisible(z.Key))
                            .Key;
                    }
                }
            }

            return handle;
        }

        /// <summary>
        /// Matches exact class and title through FindWindow only, without consulting the tracked
        /// table.
        /// </summary>
        public IntPtr GetWindowHandle(string ClassName, string Title)
        {
            return FindWindow(ClassName, Title);
        }

        public void ActivateWindow(IntPtr hnd)
        {
            ForceForegroundWindow(hnd);
        }

        public List<ListViewItemInfo> GetListViewText(IntPtr winHnd, string ctrlQuery)
        {
            var listHnd = GetControlHandle(winHnd, ctrlQuery);            
            return GetListViewText(winHnd, listHnd);
        }

        /// <summary>
        /// Item and column counts come from AutoIt, and each cell is read through the attached
        /// process's handle, so AppProcess must be set; with it null this throws
        /// NullReferenceException. For example, 2 rows and 3 columns give two items, each with Text
        /// from column 0 and subitem texts from columns 1 and 2.
        /// </summary>
        public List<ListViewItemInfo> GetListViewText(IntPtr winHnd, IntPtr ctlhnd)
        {
            var listItemsCount = Convert.ToInt32(AutoItX.ControlListView(winHnd, ctlhnd, "GetItemCount"));
            var Cols = Convert.ToInt32(AutoItX.ControlListView(winHnd, ctlhnd, "GetSubItemCount"));

            var items = new List<ListViewItemInfo>();

            for (int i = 0; i < listItemsCount; i++)
            {
                var txt = ListViewAutomation.GetText(AppProcess.Handle, ctlhnd, i , 0);
                var lvi = new ListViewItemInfo(txt);

                for (int j = 1; j < Cols; j++)
                {
                    txt = ListViewAutomation.GetText(AppProcess.Handle, ctlhnd, i , j);
                    lvi.SubItemTexts.Add(txt);
                }

                items.Add(lvi);
            }

            return items;
        }

        /// <summary>
        /// Uses the exact-title lookup. With fail true, a missing control throws
        /// WindowNotFoundException; with fail false, it yields a zero handle and therefore false.
        /// </summary>
        public bool CheckIfControlIsVisible(string name, string buttonText, string ctrlClass, bool fail)
        {
            var winHnd = GetWindowHandle(name, partialMatch: false);
            var btnHnd = GetControlHandle(winHnd, buttonText, ctrlClass, fail);

            return ControlIsVisible(winHnd, btnHnd);
        }

        public void ListViewDoubleClick(IntPtr lvHnd, int itemId)
        {
            ListViewAutomation.DoubleClick(lvHnd, itemId, WinAPI.DblClickFlags.LeftButton);
        }

        public List<string> GetListBoxTexts(IntPtr lbHnd)
        {
            return ListBoxAutomation.GetListBoxText(lbHnd);
        }

        public void SelectListBoxItem(IntPtr lbHnd, int index)
        {
            ListBoxAutomation.SelectItem(lbHnd, index);
        }

        /// <summary>
        /// IndexOf is an exact, case-sensitive match on the whole item text, and returns -1 when
        /// nothing matches.
        /// </summary>
        public int SearchListBox(IntPtr lbHnd, string search)
        {
            var items = GetListBoxTexts(lbHnd);
            var idx = items.IndexOf(search);
            return idx;
        }

        public void ListViewSelect(IntPtr listViewHnd, int itemId)
        {
            ListViewAutomation.SelectItem(listViewHnd, itemId);
        }

        /// <summary>
        /// subItmId is the column searched: 0 the main text, 1 the second column (SubItemTexts[0]),
        /// and so on. The first containing match is selected and its index
        /// returned; -1 when none matches. Any failure is rethrown as WindowNotFoundException.
        /// </summary>
        public int ListViewFind(IntPtr winHnd, IntPtr ctlhnd, string text, int subItmId = 0)
        {
            try
            {
                var items = GetListViewText(winHnd, ctlhnd);
                var itmId = 0;

                foreach (var item in items)
                {
                    if (subItmId == 0)
                    {
                        if (item.Text.Contains(text))
                        {
                            ListViewAutomation.SelectItem(ctlhnd, itmId);
                            return itmId;
                        }
                    }
                    else
                    {
                        // subItmId 2 reads SubItemTexts[1] and needs at least two subitems; rows
                        // with fewer are skipped rather than raising an index error.
                        if (subItmId <= item.SubItemTexts.Count)
                        {
                            if (item.SubItemTexts[subItmId - 1].Contains(text))
                            {
                                ListViewAutomation.SelectItem(ctlhnd, itmId);
                                return itmId;
                            }
                        }
                    }


                    itmId += 1;

                }

                return -1;
            }
            catch (Exception ex)
            {
                logger.LogError(ex, $"Problema para encontrar '{text}' en el ListView");
                throw new WindowNotFoundException($"Problema para encontrar '{text}' en el ListView", ex);
            }
        }

        /// <summary>
        /// A zero handle returns an empty string without calling into the window library.
        /// </summary>
        public string GetWindowTitle(IntPtr winHnd)
        {
            if (IntPtr.Zero == winHnd)
                return string.Empty;

            return AutomationLib.WindowAutomation.GetWindowTitle(winHnd);
        }

        /// <summary>
        /// Asks for GUI thread info with thread id 0 and returns the focused window only when it
        /// belongs to ProcessId. A failed call, no focus, or focus in another process all give
        /// IntPtr.Zero.
        /// </summary>
        public IntPtr ControlInFocus(int ProcessId)
        {
            Win32.GUITHREADINFO inf = new Win32.GUITHREADINFO(true);
            bool b = Win32.GetGUIThreadInfo(0, ref inf);

            if (!b) return IntPtr.Zero;

            if (inf.hwndFocus == IntPtr.Zero) return IntPtr.Zero;

            var ctrl = inf.hwndFocus;
            var processId = (long)WindowAutomation.GetProcessIdFor(ctrl);
            
            if (processId != ProcessId) return IntPtr.Zero;
            return ctrl;
        }

        /// <summary>
        /// Queries WMI for printers whose name ends in "Print to PDF", and the first one with a
        /// numeric PrinterStatus decides the answer. No such printer, no parsable status, or a
        /// logged query error all return false.
        /// </summary>
        public bool IsPrinting()
        {


            try
            {
                var objectSearcher = new ManagementObjectSearcher(@"SELECT * from Win32_Printer WHERE Name LIKE '%Print to PDF'");

                foreach (var printer in objectSearcher.Get())
                {
                    if (int.TryParse(((ManagementObject)printer)["PrinterStatus"]?.ToString(), out int prStat))
                    {
                        // Esperando me devuelva un 4 donde esta imprimiendo sino 3 ready 
                        return prStat == 4;
                    }
                }
                
            }
            catch (Exception ex)
            {
                logger.LogError(ex, "Error para determinar si la impresora está siendo utilizada");
            }

            return false;
        }

        /// <summary>
        /// Builds an id path for the focused control by walking up its parents to parentHwnd,
        /// collecting nonzero control IDs innermost first; parentHwnd's own ID is left out. For
        /// example, a focused control with ID 1001 inside a panel with ID 12 directly under
        /// parentHwnd gives preffix + ":1001.12". If the chain reaches the top without meeting
        /// parentHwnd, or nothing in the process has focus, the result is (null, "").
        /// </summary>
        public (IntPtr? handle, string controlId) GetInFocusControlInfo(string preffix, IntPtr parentHwnd)
        {
            var ctrl = ControlInFocus(AppProcess.Id);

            if (ctrl == IntPtr.Zero) return (null, string.Empty);

            var idParts = new List<string>();
            IntPtr aux = ctrl;

            do
            {
                var dlgCtrlID = Win32.GetDlgCtrlID(aux);
                if (dlgCtrlID != 0) idParts.Add(dlgCtrlID.ToString());

                aux = Win32.GetParent(aux);

                if (IntPtr.Zero == aux)
                {
                    return (null, string.Empty);
                }

            } while (aux != parentHwnd);


            var idPartsStr = string.Join(".", idParts);
            return (ctrl, preffix + ":" + idPartsStr);
        }

        /// <summary>
        /// winHnd is only checked for zero; visibility comes from the control handle alone.
        /// </summary>
        public bool ControlIsVisible(IntPtr winHnd, IntPtr ctrlHnd)
        {
            if (winHnd == IntPtr.Zero || ctrlHnd == IntPtr.Zero) return false;

            return AutomationLib.WindowAutomation.IsWindowVisible(ctrlHnd);
        }

        public bool ControlIsEnabled(IntPtr winHnd, IntPtr ctrlHnd)
        {
            if (winHnd == IntPtr.Zero || ctrlHnd == IntPtr.Zero) return false;

            return AutomationLib.WindowAutomation.IsWindowEnabled(ctrlHnd);
        }

        public void NavigateNextCtl(IntPtr wHnd, IntPtr ctrlHnd)
        {
            SendNextDlgMessage(wHnd, ctrlHnd);
            WaitForIdle(wHnd);
        }

        public void SendTabTo(IntPtr wHnd, IntPtr ctlHnd)
        {
            AutoItX.ControlSend(wHnd, ctlHnd, "{TAB}");

            WaitForIdle(wHnd);
        }

        /// <summary>
        /// WM_SETTEXT replaces the control's text directly without sending keystrokes, so the
        /// target receives no key messages for this text.
        /// </summary>
        public void SendText(IntPtr wHnd, IntPtr ctrlHnd, string text)
        {
            WinAPI.SendMessage(ctrlHnd, (uint)WinAPI.WindowMessages.WM_SETTEXT, 0, new StringBuilder(text));
        }

        public void SendTextWait(IntPtr wHnd, IntPtr ctrlHnd, string text)
        {
            SendText(wHnd, ctrlHnd, text);
            WaitForIdle(wHnd);
        }

        /// <summary>
        /// Makes up to 10 attempts, each preceded by an optional activation and a 500 ms sleep, and
        /// stops at the first post that succeeds. For example, if the first two posts fail and the
        /// third succeeds, two retry messages are logged and the method returns after about 1.5 s.
        /// Ten failures log an error and return without throwing.
        /// </summary>
        public void SendClick(IntPtr wHnd, IntPtr ctrlHnd, bool activateWindow = false)
        {
            bool sent;
            int maxTries = 10, tries = 0;

            do
            {
                if (tries == maxTries)
                {
                    logger.LogError("Click fallido.");
                    return;
                }

                if (tries > 0)
                {
                    logger.LogDebug("Click fallido. Reintentando.");
                }

                if (activateWindow)
                    ActivateWindow(wHnd);

                Thread.Sleep(500);

                logger.LogDebug($"Click sobre ventana {ctrlHnd}");
                sent = AutomationLib.WindowAutomation.PostClickMessage(ctrlHnd);

                if (sent) break;
                
                tries += 1;
            }
            while (!sent);
        }

        public void SendClickWait(IntPtr wHnd, IntPtr ctrlHnd, bool activateWindow = false)
        {
            SendClick(wHnd, ctrlHnd, activateWindow);
            WaitForIdle(wHnd);
        }

        /// <summary>
        /// Posts the command and returns at once; SendCmdWait adds the idle wait afterward.
        /// </summary>
        public void SendCmd(IntPtr wHnd, IntPtr ctrlHnd, int buttonId)
        {
            AutomationLib.WindowAutomation.PostCommandMessage(wHnd, buttonId, ctrlHnd);
        }

        public void SendCmdWait(IntPtr wHnd, IntPtr ctrlHnd, int buttonId)
        {
            AutomationLib.WindowAutomation.PostCommandMessage(wHnd, buttonId, ctrlHnd);
            WaitForIdle(wHnd);
        }

        /// <summary>
        /// Sends message 0 with no parameters ten times, 10 ms apart. SendMessage returns only
        /// after the window's thread has processed each one, so the loop blocks while that thread
        /// is busy and then gives it roughly 100 ms more.
        /// </summary>
        public void WaitForIdle(IntPtr wHndl)
        {
            for (int i = 0; i < 10; i++)
            {
                AutomationLib.WinAPI.SendMessage((int)wHndl, 0x0000, 0x0000, 0x0000);
                Thread.Sleep(10);
            }
        }

        /// <summary>
        /// Relies on GetControlHandle's default fail of true, so a missing control throws
        /// WindowNotFoundException before any click; no window activation is requested.
        /// </summary>
        public void SendClick(IntPtr wHnd, string controlText, string controlClass = null)
        {
            var ctrlHnd = GetControlHandle(wHnd, controlText, controlClass);
            SendClick(wHnd, ctrlHnd);
        }

        public void SendClickWait(IntPtr wHnd, string controlText, string controlClass = null, bool activateWindow = false)
        {
            var ctrlHnd = GetControlHandle(wHnd, controlText, controlClass);
            SendClickWait(wHnd, ctrlHnd, activateWindow);
        }

        /// <summary>
        /// A null text or class is left out of the query. For example, text "OK" with class
        /// "Button" gives "[TEXT:OK;CLASS:Button]", and a null class gives "[TEXT:OK]".
        /// </summary>
        public IntPtr GetControlHandle(IntPtr wHnd, string controlText, string controlClass, bool fail = true)
        {
            var properties = new Dictionary<string, string>()
            {
                {"TEXT", controlText },
                {"CLASS", controlClass }
            };
            var query = GetControlQuery(properties);
            var handle = AutoItX.ControlGetHandle(wHnd, query);

            if (fail && handle == IntPtr.Zero)
            {
                throw new WindowNotFoundException($"Control '{controlText}' - clase '{controlClass}' no encontrado.");
            }

            return handle;
        }

        public IntPtr GetControlHandle(IntPtr wHnd, string controlQuery, bool fail = true)
        {
            var hnl = AutoItX.ControlGetHandle(wHnd, controlQuery);

            if (fail && hnl == IntPtr.Zero)
            {
                throw new WindowNotFoundException($"'{controlQuery}' no encontrado");
            }

            return hnl;
        }

        public string GetControlText(IntPtr wHndl)
        {
            return WindowAutomation.GetControlText(wHndl);
        }

        /// <summary>
        /// Unlike GetControlHandle, there is no failure check here: a control that is not found
        /// passes a zero handle on to the text read.
        /// </summary>
        public string GetControlText(IntPtr wHnd, string controlQuery)
        {
            var ctrlHwnd = AutoItX.ControlGetHandle(wHnd, controlQuery);

            return GetControlText(ctrlHwnd);
        }

        /// <summary>
        /// Separators go only between included entries, so a null first value leaves no leading
        /// semicolon; all-null input gives "[]".
        /// </summary>
        private string GetControlQuery(IDictionary<string, string> properties)
        {
            StringBuilder builder = new StringBuilder();
            bool firstProp = true;

            builder.Append("[");
            foreach (var item in properties)
            {
                if (item.Value != null)
                {
                    if (!firstProp)
                        builder.Append(";");
                    builder.Append(item.Key).Append(":").Append(item.Value);
                    firstProp = false;
                }
            }

            builder.Append("]");
            return builder.ToString();
        }

        /// <summary>
        /// GetDlgItem looks up a child of hnd by its dialog control ID.
        /// </summary>
        public IntPtr DialogControlHandle(IntPtr hnd, int dlgItem)
        {
            return GetDlgItem(hnd, dlgItem);
        }

        /// <summary>
        /// Splits the control's actual width into TotalTabs equal slots and clicks the middle of
        /// the slot at index, at height TitlesOffsetY. For example, width 300 with 3 tabs gives 100
        /// per tab, so index 1 clicks at x = 150. A size mismatch only logs warnings. False comes
        /// only from a failed rect read, and TotalTabs 0 throws DivideByZeroException.
        /// </summary>
        public bool TryTabClick(TabCtlInfo info, int index)
        {
            Win32.Rect rect = new Win32.Rect();

            if (Win32.GetWindowRect(info.TabCtlhnd, ref rect) == IntPtr.Zero)
            {
                logger.LogWarning("No se pudo obtener el rect correspondiente al SSTabControl");
                return false;
            }

            System.Drawing.Rectangle rectangle = Win32.GetRectangle(rect);
        
            if (rectangle.Width != info.Width || rectangle.Height != info.Height)
            {
                logger.LogWarning($"Dimensiones del rect del SSTabControl inesperadas. Contexto: '{info.context}'");
                logger.LogWarning($"Esperadas, alto: {info.Height} y ancho: {info.Width}. Obtenidas, alto: {rectangle.Height} y ancho: {rectangle.Width} ");
            }

            var width = rectangle.Width / info.TotalTabs;
            var sum = (int)((index + 0.5) * width);
            var y = info.TitlesOffsetY;

            AutoItX.ControlClick(info.ParentHnd, info.TabCtlhnd, "left", 1, sum, y);
            return true;
        }

        /// <summary>
        /// AutoIt ControlClick returns 1 on success, so this reports true when the click succeeded.
        /// </summary>
        public bool TryTabClick(IntPtr parent, IntPtr tabCtlHnd, int x, int y)
        {
            int result = AutoItX.ControlClick(parent, tabCtlHnd, "left", 1, x, y);
            // The idle wait runs whatever the click result was.
            WaitForIdle(parent);

            return result == 1;
        }

        /// <summary>
        /// Called by users and also by the monitor thread when the process exits; in that second
        /// case monitorStopped stays false, so monitoring continues. Without a hook form, at most
        /// the stop flag is set. Otherwise it runs cleanMainHandle, resets the attachment state and
        /// clears the shared table. It then unhooks and closes the form on the message-loop thread
        /// through Invoke, which blocks until done and lets Application.Run return. Any failure is
        /// logged and rethrown as ObjectDisposedException.
        /// </summary>
        public void Dispose()
        {
            try
            {
                if (Thread.CurrentThread != kitManifestThread) monitorStopped = true;
                if (loopForm == null) return;

                if (cleanMainHandle != null) { cleanMainHandle();  }

                Action action = () =>
                {
                    AutomationLib.WindowAutomation.UnhookWinEvent(messagesHookhndl);
                    loopForm.Close();

                };

                // Setting AppProcess to null makes the monitor thread treat the next running
                // process as a new launch and start a fresh hook thread.
                AppProcess = null;
                messagesHookhndl = IntPtr.Zero;
                appWindows.Clear();

                loopForm.Invoke(action);

                logger.LogDebug("Loop de mensajes terminado");
            }
            catch (Exception ex)
            {
                logger.LogError(ex, "Problema para liberar recursos del loop de mensajes");
                throw new ObjectDisposedException("Problema liberando hook de ventanas", ex);
            }
            
        }

        public void SetControlFocus(IntPtr wndHnd, IntPtr ctrlHnd)
        {
            AutoItX.ControlFocus(wndHnd, ctrlHnd);
        }

        public void SendTabWait(IntPtr wndHnd, IntPtr ctrlHnd)
        {
            AutoItX.ControlSend(wndHnd, ctrlHnd, "{TAB}");

            WaitForIdle(wndHnd);

        }

     
        /// <summary>
        /// Enumeration callback, where lParam carries a GCHandle to the Dictionary filled by
        /// AddAllOpenKitWindows. It keeps visible windows with a non-empty title other than "SIM",
        /// and returns true so enumeration continues.
        /// </summary>
        private bool EnumWindows(IntPtr hWnd, IntPtr lParam)
        {
            GCHandle resultHandle = GCHandle.FromIntPtr(lParam);

            if (resultHandle.Target == null) return false;

            var classname = AutomationLib.WindowAutomation.GetWindowClassName(hWnd);
            var title = AutomationLib.WindowAutomation.GetWindowTitle(hWnd);

            var winList = resultHandle.Target as Dictionary<IntPtr, WindowInfo>;

            if (WindowAutomation.IsWindowVisible(hWnd) && !string.IsNullOrEmpty(title) && title != "SIM" && !winList.ContainsKey(hWnd))
            { 
                winList.Add(hWnd, new WindowInfo() {ClassName=classname, Handle = hWnd, Title = title }); 
            }
            return true;
        }

        
        /// <summary>
        /// Collects qualifying windows of every process into a local table. It then copies into the
        /// shared table only those owned by processId that the hook has not already added. The
        /// GCHandle is freed in finally, after the enumeration call has returned.
        /// </summary>
        private void AddAllOpenKitWindows(int processId)
        {
            var windows = new Dictionary<IntPtr, WindowInfo>();
            GCHandle listHandle = GCHandle.Alloc(windows);

            IntPtr pointerToWinList = GCHandle.ToIntPtr(listHandle);
            try
            {
                EnumProc enumCallback = new EnumProc(EnumWindows);
                GetOpenWindows(IntPtr.Zero, enumCallback, pointerToWinList);
            }
            finally
            {
                listHandle.Free();
            }

            if (windows.Count > 0)
            {
                foreach (var v in windows)
                {
                    uint winProcId = 0;
                    WindowAutomation.GetWindowThreadProcess(v.Key, ref winProcId);

                    if (winProcId == processId && !appWindows.ContainsKey(v.Key))
                    {
                        appWindows[v.Key] = v.Value;
                    }
                }
            }
        }

        /// <summary>
        /// "[active]" is AutoIt's selector for the currently active window.
        /// </summary>
        public string GetTitleOfActiveWindow()
        {
            return AutoItX.WinGetTitle("[active]");
        }

        public void CloseWindow(IntPtr handle)
        {
            WindowAutomation.CloseWindow(handle);
        }
    }
}
