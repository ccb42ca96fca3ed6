// Stand-in for SolvelixAPI.SOLVELIX, the API of Solvelix, a third-party program that works beside
// the Kit. Solvelix (a Windows program) does not run here: it has no KIT id and no window, and a
// profile selection reaches no window.
using System;

namespace SolvelixAPI
{
    public static class SOLVELIX
    {
        public static string GetKITID() => null;

        public static IntPtr GetSolvelixHwnd() => IntPtr.Zero;

        /// <summary>Selecting a profile goes to Solvelix's window; with none open nothing is selected.</summary>
        public static void SelectProfile(string profile) { }
    }
}
