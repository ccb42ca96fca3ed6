// Stand-in for AutomationLib's WinAPI and Win32 (user32 declarations), ListViewAutomation,
// ListBoxAutomation and AutomationException.
// No Kit window exists here: messages reach no window and queries about windows fail.
using System;
using System.Drawing;
using System.Text;

namespace AutomationLib
{
    public static class WinAPI
    {
        public enum WindowMessages : uint { WM_SETTEXT = 0x000C }

        public enum DblClickFlags { LeftButton, RightButton }

        public static IntPtr SendMessage(IntPtr hWnd, uint msg, int wParam, StringBuilder lParam) => IntPtr.Zero;
        public static int SendMessage(int hWnd, int msg, int wParam, int lParam) => 0;
    }

    public static class Win32
    {
        public struct Rect
        {
            public int Left, Top, Right, Bottom;
        }

        public struct GUITHREADINFO
        {
            public IntPtr hwndFocus;

            public GUITHREADINFO(bool init) { hwndFocus = IntPtr.Zero; }
        }

        public static bool GetGUIThreadInfo(uint threadId, ref GUITHREADINFO info) => false;
        public static IntPtr GetWindowRect(IntPtr hWnd, ref Rect rect) => IntPtr.Zero;
        public static Rectangle GetRectangle(Rect rect) => Rectangle.FromLTRB(rect.Left, rect.Top, rect.Right, rect.Bottom);
        public static int GetDlgCtrlID(IntPtr hWnd) => 0;
        public static IntPtr GetParent(IntPtr hWnd) => IntPtr.Zero;
    }

    public class AutomationException : Exception
    {
        public AutomationException(string message, Exception inner = null) : base(message, inner) { }
    }

    /// <summary>List views of the Kit: none exists here, so no item has text or is selected.</summary>
    public static class ListViewAutomation
    {
        public static string GetText(IntPtr processHandle, IntPtr listView, int item, int subItem) => string.Empty;
        public static string GetText(IntPtr listView, int item, int subItem) => string.Empty;
        public static IntPtr GetSelectedItem(IntPtr listView, int item) => IntPtr.Zero;
        public static bool SelectItem(IntPtr listView, int item) => false;
        public static bool DoubleClick(IntPtr listView, int item, WinAPI.DblClickFlags button) => false;
    }

    public static class ListBoxAutomation
    {
        public static System.Collections.Generic.List<string> GetListBoxText(IntPtr listBox) => new System.Collections.Generic.List<string>();
        public static bool SelectItem(IntPtr listBox, int index) => false;
    }
}
