// Stand-in for AutomationLib's WindowAutomation, the Kit's window driver over Windows' user32.
// The Kit is a Windows program that does not run here: every query finds no window (IntPtr.Zero,
// empty text, false) and every message posted to a window is reported as not delivered.
using System;
using System.Collections.Generic;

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

        public static IntPtr FindWindow(string className, string title) => IntPtr.Zero;
        public static IntPtr GetActiveWindow() => IntPtr.Zero;
        public static IntPtr GetDlgItem(IntPtr hWnd, int dlgItem) => IntPtr.Zero;
        public static string GetWindowTitle(IntPtr hWnd) => string.Empty;
        public static string GetWindowClassName(IntPtr hWnd) => string.Empty;
        public static string GetControlText(IntPtr hWnd) => string.Empty;
        public static string ReadTextInControl(IntPtr hWnd) => string.Empty;
        public static bool IsWindow(IntPtr hWnd) => false;
        public static bool IsWindowEnabled(IntPtr hWnd) => false;
        public static bool IsWindowVisible(IntPtr hWnd) => false;
        public static uint GetProcessIdFor(IntPtr hWnd) => 0;

        public static uint GetWindowThreadProcess(IntPtr hWnd, ref uint processId)
        {
            processId = 0;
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

        /// <summary>No top-level window of another program is found here, so the callback is never called.</summary>
        public static bool GetOpenWindows(IntPtr parent, EnumProc callback, IntPtr lParam) => true;
        public static Dictionary<IntPtr, string> GetAllChildHandlesAndNames(IntPtr parent) => new Dictionary<IntPtr, string>();
        public static Dictionary<IntPtr, string> GetAllChildHandlesAndClass(IntPtr parent) => new Dictionary<IntPtr, string>();

        /// <summary>No hook on another process can be set here: IntPtr.Zero, as user32 answers a failed hook.</summary>
        public static IntPtr SubscribeHookForWindowCreation(int processId, WinEventTypes min, WinEventTypes max, WinEventDelegate callback) => IntPtr.Zero;
        public static bool UnhookWinEvent(IntPtr hook) => false;

        public static int ReleaseCapture() => 0;
        public static IntPtr MoveForm(IntPtr hWnd) => IntPtr.Zero;
    }
}
