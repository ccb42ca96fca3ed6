using KitWindowManager;

namespace KitWindowManager
{
    /// <summary>
    /// Thin static wrappers, so callers depend on this class instead of SolvelixAPI directly.
    /// </summary>
    public static class SolvelixManager
    {
        public static string GetKITIDBySolvelix()
        {
            return SolvelixAPI.SOLVELIX.GetKITID();
        }

        /// <summary>
        /// Window handle is returned as native-sized integer, matching the pointer width of the
        /// process.
        /// </summary>
        public static nint GetSolvelixHwnd()
        {
            return SolvelixAPI.SOLVELIX.GetSolvelixHwnd();
        }

        public static void SelectProfileInSolvelix(string profile)
        {
            SolvelixAPI.SOLVELIX.SelectProfile(profile);
        }
    }
}
