// Stand-in for AutoIt's AutoItX (AutoIt.AutoItX), which drives the Kit's windows and controls.
// Only the members that KitWindowManager and WelbeTo call. The Kit does not run here, so no window
// or control is found: handles are IntPtr.Zero, texts empty, counts 0 and every command fails (0).
using System;

namespace AutoIt
{
    public static class AutoItX
    {
        public static int WinWait(string title, string text = "", int timeout = 0) => 0;
        public static int WinExists(IntPtr hWnd) => 0;
        public static IntPtr WinGetHandle(string title) => IntPtr.Zero;
        public static string WinGetTitle(string title) => string.Empty;
        public static string WinGetTitle(IntPtr hWnd) => string.Empty;
        public static IntPtr ControlGetHandle(IntPtr hWnd, string control) => IntPtr.Zero;
        public static string ControlGetText(IntPtr hWnd, IntPtr hCtrl) => string.Empty;
        public static int ControlFocus(IntPtr hWnd, IntPtr hCtrl) => 0;
        public static int ControlSend(IntPtr hWnd, IntPtr hCtrl, string keys) => 0;
        public static int ControlClick(IntPtr hWnd, IntPtr hCtrl, string button, int clicks, int x, int y) => 0;
        public static int ControlCommand(IntPtr hWnd, IntPtr hCtrl, string command) => 0;

        /// <summary>"GetItemCount" and "GetSubItemCount" of a list view that does not exist: "0".</summary>
        public static string ControlListView(IntPtr hWnd, IntPtr hCtrl, string command, int option1 = 0, int option2 = 0) => "0";
    }
}
