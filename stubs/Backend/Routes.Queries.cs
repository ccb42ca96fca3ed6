// Routes of the query services of WelbeTo's query screens: guarantees (GARService), messages
// (MSGService), sub-accounts (SubAccountService), export crossing (CruceExportacionService) and
// exchange rates (CotizationService). Each answers from what the data file holds under its key:
// "Garantias" (jsonGarantiasConsultarTodas fields plus CUITDespachante, Aduana, CUITImportador),
// "Mensajes" (CUITDespachante, Fecha, Exportadores), "SubCuentasDepositos" and
// "SubCuentasAfectaciones" (the fields of each list plus CUITDespachante, Cliente, CUITImportador,
// Subcuenta), "CruceExportacion" (CUITDespachante, Iddtext and the crossing's lists) and
// "Cotizaciones" (CodigoDivisa, FechaReferencia, CotizacionImpo).
using System;
using System.Linq;
using System.Text.Json.Nodes;

static partial class Program
{
    static void QueriesRoutes()
    {
        Query(Core + "Garantias/ConsultarTodas", (q, s) => new JsonArray(s.Kept("Garantias")
            .Where(g => Same(g["CUITDespachante"], q["CUITDespachante"]) && Same(g["Aduana"], q["Aduana"]) && Same(g["CUITImportador"], q["CUITImportador"]))
            .Select(g => g.DeepClone()).ToArray()));

        Query(Core + "Mensajes/ConsultarTodos", (q, s) => s.Kept("Mensajes")
            .LastOrDefault(m => Same(m["CUITDespachante"], q["CUITDespachante"]))?.DeepClone() ?? new JsonObject());

        // The deposits and their allocations of the broker in the dates, matching each filter given;
        // with DepositoSinSaldo "N" a deposit with no balance left is not listed.
        Query(Core + "SubAccount/ConsultarTodas", (q, s) =>
        {
            bool Asked(JsonNode x, string date) => Same(x["CUITDespachante"], q["CUITDespachante"])
                && Filter(x["Cliente"], q["Cliente"]) && Filter(x["CUITImportador"], q["CUITImportador"]) && Filter(x["Subcuenta"], q["Subcuenta"])
                && Day(x[date]) >= Day(q["StartDate"]) && Day(x[date]) <= Day(q["EndDate"]);
            return new JsonObject
            {
                ["Accounts"] = new JsonArray(s.Kept("SubCuentasDepositos").Where(x => Asked(x, "Fecha"))
                    .Where(x => Text(q["DepositoSinSaldo"]) != "N" || Text(x["Saldo"]) != "0").Select(x => x.DeepClone()).ToArray()),
                ["Afectations"] = new JsonArray(s.Kept("SubCuentasAfectaciones").Where(x => Asked(x, "Fecha")).Select(x => x.DeepClone()).ToArray())
            };
        });

        Query(Core + "CruceExportacion/Consultar", (q, s) => s.Kept("CruceExportacion")
            .LastOrDefault(c => Same(c["CUITDespachante"], q["CUITDespachante"]) && Same(c["Iddtext"], q["Iddtext"]))?.DeepClone() ?? new JsonObject());

        Query(Core + "Cotizacion/ConsultarDivisa", (q, s) => s.Kept("Cotizaciones")
            .LastOrDefault(c => Same(c["CodigoDivisa"], q["CodigoDivisa"]) && Day(c["FechaReferencia"]) == Day(q["FechaReferencia"]))?.DeepClone() ?? new JsonObject());
    }
}
