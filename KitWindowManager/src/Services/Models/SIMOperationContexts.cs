/*
 * Lists the Spanish context identifiers used to label SIM operations, as static read-only strings.
 * Each property is expression-bodied and returns the same literal on every read. Several values
 * repeat those in SIMScreens: Bulk, Cover, Login, Articles, DeclarationConversion and
 * ArticlesAutoLiquidation. PACOrigin, GeneralLiquidation and BrutIncome use different text here.
 */
namespace KitWindowManager.Services.Models
{
    public class SIMOperationContexts
    {
        public static string ImportFile => "lecturaDeArchivos";
        public static string PACOrigin => "certificacionPACOrigen";
        public static string Bulk => "bultos";
        public static string Cover => "caratula";
        public static string GeneralLiquidation => "presupuestoGeneral";
        public static string GeneralLiquidationDocuments => "documentosPresupuestoGeneral";
        public static string GeneralLiquidationPayments => "pagosPresupuestoGeneral";
        public static string GeneralLiquidationWarrantyLines => "garantiasPresupuestoGeneral";
        public static string BrutIncome => "ingresosBrutos";
        public static string Login => "conexion";
        public static string Startup => "ejecutandoSIM";
        public static string NoContext => "operandoSIM";
        public static string DraftPrint => "impresion";
        public static string Articles => "validacionTotal";
        public static string Officialize => "oficializacion";
        public static string OfficPrint => "impresionOfic";
        public static string OfficOutputFiles => "archSalidaOfic";
        public static string DeclarationConversion => "conversionDeclaraciones";
        public static string ArticlesAutoLiquidation => "autoliquidacion";
    }
}
