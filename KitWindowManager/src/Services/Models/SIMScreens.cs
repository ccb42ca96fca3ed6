/*
 * Lists the Spanish screen identifiers as static read-only strings. Some of them share their text
 * with the matching SIMOperationContexts entries.
 */
namespace KitWindowManager.Services.Models
{
    public class SIMScreens
    {
        public static string PACOrigin => "pac_ori";
        public static string Bulk => "bultos";
        public static string Cover => "caratula";
        public static string GeneralLiquidation => "prgrl_liq";
        public static string BrutIncome => "ingBrutos";
        public static string Login => "conexion";
        public static string Articles => "validacionTotal";
        public static string DeclarationConversion => "conversionDeclaraciones";
        public static string Printing => "impresion";
        public static string ArticlesAutoLiquidation => "autoliquidacion";
    }
}
