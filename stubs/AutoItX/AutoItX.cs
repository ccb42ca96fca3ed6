// Stand-in for AutoIt's AutoItX (AutoIt.AutoItX), which drives the Kit's windows and controls.
// Only the members that KitWindowManager and WelbeTo call. The Kit does not run here: no window is
// found, and a control only in this process's own forms (a test playing a Kit window); otherwise
// handles are IntPtr.Zero, texts empty, counts 0 and every command fails (0).
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

namespace AutoIt
{
    public static class AutoItX
    {
        public static int WinWait(string title, string text = "", int timeout = 0) => 0;
        public static int WinExists(IntPtr hWnd) => 0;
        public static IntPtr WinGetHandle(string title) => IntPtr.Zero;
        public static string WinGetTitle(string title) => string.Empty;
        public static string WinGetTitle(IntPtr hWnd) => string.Empty;

        /// <summary>
        /// The control of a form of this process whose text and class fit the query ("[TEXT:&amp;Imprimir;CLASS:Button]");
        /// a WinForms control's class is its type's name, and the control must have its window. Otherwise IntPtr.Zero.
        /// </summary>
        public static IntPtr ControlGetHandle(IntPtr hWnd, string control)
        {
            var window = hWnd == IntPtr.Zero ? null : Control.FromHandle(hWnd);
            if (window == null) return IntPtr.Zero;
            var query = control.Trim('[', ']').Split(';').Select(p => p.Split(new[] { ':' }, 2)).ToList();
            var found = Inside(window).FirstOrDefault(c => c.IsHandleCreated &&
                query.All(p => p.Length == 2 && (p[0] == "TEXT" ? c.Text == p[1] : p[0] == "CLASS" && c.GetType().Name == p[1])));
            return found?.Handle ?? IntPtr.Zero;
        }

        private static IEnumerable<Control> Inside(Control parent) => parent.Controls.Cast<Control>().SelectMany(c => new[] { c }.Concat(Inside(c)));

        public static string ControlGetText(IntPtr hWnd, IntPtr hCtrl) => string.Empty;
        public static int ControlFocus(IntPtr hWnd, IntPtr hCtrl) => 0;
        public static int ControlSend(IntPtr hWnd, IntPtr hCtrl, string keys) => 0;
        public static int ControlClick(IntPtr hWnd, IntPtr hCtrl, string button, int clicks, int x, int y) => 0;
        public static int ControlCommand(IntPtr hWnd, IntPtr hCtrl, string command) => 0;

        /// <summary>"GetItemCount" and "GetSubItemCount" of a list view that does not exist: "0".</summary>
        public static string ControlListView(IntPtr hWnd, IntPtr hCtrl, string command, int option1 = 0, int option2 = 0) => "0";
    }
}
