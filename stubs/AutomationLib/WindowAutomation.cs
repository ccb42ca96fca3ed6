// Stand-in for AutomationLib's WindowAutomation, the Kit's window driver over Windows' user32.
// The Kit is a Windows program that does not run here. What user32 tells of top-level windows
// (FindWindow, IsWindow, IsWindowVisible, GetWindowTitle, GetWindowThreadProcess, GetOpenWindows and
// the window-event hook) is answered for the windows of this process only, its WinForms forms, as
// user32 would; no other program's window is seen, so no Kit window is found unless this process
// shows one (as a test playing the Kit does). Every other query finds no window (IntPtr.Zero, empty
// text, false) and every message posted to a window is reported as not delivered.
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace AutomationLib
{
    public delegate void WinEventDelegate(IntPtr hWinEventHook, WindowAutomation.WinEventTypes eventType, IntPtr hwnd, int idObject, int idChild, uint dwEventThread, uint dwmsEventTime);

    public static class WindowAutomation
    {
        public delegate bool EnumProc(IntPtr hWnd, IntPtr lParam);

        public enum WinEventTypes : uint
        {
            EVENT_OBJECT_CREATE = 0x8000,
            EVENT_OBJECT_DESTROY = 0x8001,
            EVENT_OBJECT_SHOW = 0x8002,
            EVENT_OBJECT_HIDE = 0x8003,
            EVENT_OBJECT_NAMECHANGE = 0x800C
        }

        public enum SpecialWindowHandles { HWND_TOP = 0, HWND_BOTTOM = 1, HWND_TOPMOST = -1, HWND_NOTOPMOST = -2 }

        [Flags]
        public enum SetWindowPosFlags : uint { SWP_NOSIZE = 0x0001, SWP_SHOWWINDOW = 0x0040 }

        private static readonly FieldInfo NativeWindowOf = typeof(Control).GetField("window", BindingFlags.NonPublic | BindingFlags.Instance);

        /// <summary>
        /// This process's forms that have a window, by handle, read from any thread. The handle is read from
        /// the form's NativeWindow: Control.Handle would create a missing one on the calling thread.
        /// </summary>
        private static Dictionary<IntPtr, Form> OwnWindows()
        {
            while (true)
            {
                try
                {
                    return Application.OpenForms.Cast<Form>().Select(f => (Handle: (NativeWindowOf.GetValue(f) as NativeWindow)?.Handle ?? IntPtr.Zero, Form: f))
                        .Where(w => w.Handle != IntPtr.Zero).ToDictionary(w => w.Handle, w => w.Form);
                }
                catch (InvalidOperationException) { } // the forms' thread changed the list meanwhile
            }
        }

        private static Control Own(IntPtr hWnd) => hWnd == IntPtr.Zero ? null : Control.FromHandle(hWnd);

        /// <summary>No window here has a class name, so only a search by title alone finds one.</summary>
        public static IntPtr FindWindow(string className, string title) =>
            className != null ? IntPtr.Zero : OwnWindows().FirstOrDefault(w => w.Value.Text == title).Key;
        public static IntPtr GetActiveWindow() => IntPtr.Zero;
        public static IntPtr GetDlgItem(IntPtr hWnd, int dlgItem) => IntPtr.Zero;
        public static string GetWindowTitle(IntPtr hWnd) => Own(hWnd)?.Text ?? string.Empty;
        public static string GetWindowClassName(IntPtr hWnd) => string.Empty;
        public static string GetControlText(IntPtr hWnd) => string.Empty;
        public static string ReadTextInControl(IntPtr hWnd) => string.Empty;
        public static bool IsWindow(IntPtr hWnd) => Own(hWnd) != null;
        public static bool IsWindowEnabled(IntPtr hWnd) => false;
        public static bool IsWindowVisible(IntPtr hWnd) => Own(hWnd)?.Visible == true;
        public static uint GetProcessIdFor(IntPtr hWnd) => 0;

        /// <summary>Sets the process of a window of this process; the creating thread is not known here (0).</summary>
        public static uint GetWindowThreadProcess(IntPtr hWnd, ref uint processId)
        {
            processId = Own(hWnd) == null ? 0 : (uint)Process.GetCurrentProcess().Id;
            return 0;
        }

        public static Win32.Rect GetWindowLocation(IntPtr hWnd) => new Win32.Rect();
        public static bool SetWindowPosition(IntPtr hWnd, SpecialWindowHandles after, int x, int y, int cx, int cy, SetWindowPosFlags flags) => false;
        public static bool ForceForegroundWindow(IntPtr hWnd) => false;
        public static bool PostClickMessage(IntPtr hWnd) => false;
        public static bool PostCommandMessage(IntPtr hWnd, int commandId, IntPtr ctrlHnd) => false;
        public static bool SendNextDlgMessage(IntPtr hWnd, IntPtr ctrlHnd) => false;
        public static bool SendTextToControl(IntPtr hWnd, string text) => false;
        public static bool CloseWindow(IntPtr hWnd) => false;

        /// <summary>Calls back for each top-level window of this process (parent IntPtr.Zero) until the callback returns false.</summary>
        public static bool GetOpenWindows(IntPtr parent, EnumProc callback, IntPtr lParam) =>
            parent != IntPtr.Zero || OwnWindows().Keys.All(hWnd => callback(hWnd, lParam));
        public static Dictionary<IntPtr, string> GetAllChildHandlesAndNames(IntPtr parent) => new Dictionary<IntPtr, string>();
        public static Dictionary<IntPtr, string> GetAllChildHandlesAndClass(IntPtr parent) => new Dictionary<IntPtr, string>();

        /// <summary>
        /// Hooks the window events of this process: a timer of the calling thread compares its windows every
        /// 100 ms and reports through that thread's message loop which were created, shown, hidden, renamed
        /// or destroyed. No hook on another process can be set here: IntPtr.Zero, as user32 answers a failed hook.
        /// </summary>
        public static IntPtr SubscribeHookForWindowCreation(int processId, WinEventTypes min, WinEventTypes max, WinEventDelegate callback)
        {
            if (processId != Process.GetCurrentProcess().Id) return IntPtr.Zero;
            var timer = new Timer { Interval = 100 };
            var hook = GCHandle.ToIntPtr(GCHandle.Alloc(timer));
            Func<Dictionary<IntPtr, (string Title, bool Visible)>> windows = () => OwnWindows().ToDictionary(w => w.Key, w => (w.Value.Text, w.Value.Visible));
            var seen = windows();
            timer.Tick += (s, e) =>
            {
                var now = windows();
                var events = seen.Keys.Except(now.Keys).Select(h => (WinEventTypes.EVENT_OBJECT_DESTROY, h))
                    .Concat(now.Keys.Except(seen.Keys).Select(h => (WinEventTypes.EVENT_OBJECT_CREATE, h)))
                    .Concat(now.Where(w => w.Value.Visible != (seen.TryGetValue(w.Key, out var was) ? was.Visible : false))
                        .Select(w => (w.Value.Visible ? WinEventTypes.EVENT_OBJECT_SHOW : WinEventTypes.EVENT_OBJECT_HIDE, w.Key)))
                    .Concat(now.Where(w => seen.TryGetValue(w.Key, out var was) && was.Title != w.Value.Title).Select(w => (WinEventTypes.EVENT_OBJECT_NAMECHANGE, w.Key)))
                    .ToList();
                seen = now;
                foreach (var (type, hWnd) in events.Where(x => x.Item1 >= min && x.Item1 <= max))
                    callback(hook, type, hWnd, 0, 0, 0, (uint)Environment.TickCount);
            };
            timer.Start();
            return hook;
        }

        public static bool UnhookWinEvent(IntPtr hook)
        {
            if (hook == IntPtr.Zero) return false;
            var handle = GCHandle.FromIntPtr(hook);
            ((Timer)handle.Target).Dispose();
            handle.Free();
            return true;
        }

        public static int ReleaseCapture() => 0;
        public static IntPtr MoveForm(IntPtr hWnd) => IntPtr.Zero;
    }
}
