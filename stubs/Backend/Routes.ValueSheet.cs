// Routes of the value-sheet service (WelbeTo's ValueSheetService, FormularioValor): a declaration's
// sheets are the last list registered for it, or before any, those the data file holds under
// "HojasValor" (jsonFDVConsultar fields); the broker's list is every declaration's last sheets.
// Deleting drops the declaration's sheets; downloading answers the data file's "Archivo" of the sheet.
// Sending and officializing are kept; the active sessions are those the data file holds under
// "SesionesFDV" (strings), none unless put there.
using System;
using System.Linq;
using System.Text.Json.Nodes;

static partial class Program
{
    static void ValueSheetRoutes()
    {
        const string fdv = Core + "FormularioValor/";

        Keep(fdv + "RegistrarFDV");
        Keep(fdv + "EnviarAFIP");
        Keep(fdv + "OficializarAFIP");
        Keep(fdv + "Detener", (q, s) => RemoveNamed(s, fdv + "RegistrarFDV", q["Iddtext"], r => Text(r.AsArray().FirstOrDefault()?["Iddtext"])));

        // A sheet's file as AFIP gave it (the data file's "Archivo", Base64); none is an error.
        Keep(fdv + "Descargar", (q, s) => Sheets(s, fdv).LastOrDefault(h => Same(h["Iddtext"], q["Iddtext"]) && h["Archivo"] != null) is JsonNode h
            ? new JsonObject { ["$file"] = Text(h["Archivo"]) }
            : new JsonObject { ["$status"] = 404, ["Result"] = "ERR", ["messageCode"] = "NotFound", ["ErrorDescription"] = "La hoja de valor no tiene archivo." });

        Query(fdv + "ConsultarFDVDetalle", (q, s) => new JsonArray(Sheets(s, fdv).Where(h => Same(h["Iddtext"], q["Iddtext"])).Select(h => h.DeepClone()).ToArray()));

        // The list: each sheet with the declaration and the sheet number under the list's names.
        Query(fdv + "ConsultarFDV", (q, s) => new JsonArray(Sheets(s, fdv).Where(h => Same(h["CUITDespachante"], q["CUITDespachante"]))
            .Select(h =>
            {
                var copy = h.DeepClone();
                copy["Declaracion"] = h["Iddtext"]?.DeepClone();
                copy["NumeroHoja"] = h["HojaNumero"]?.DeepClone();
                return copy;
            }).ToArray()));

        Query(fdv + "ConsultarFDVVendedor", (q, s) => Sheets(s, fdv)
            .LastOrDefault(h => Same(h["CUITDespachante"], q["CUITDespachante"]) && Same(h["2Vendedor"] ?? h["Vendedor2"], q["Vendedor"])) is JsonNode h
            ? new JsonObject { ["Domicilio"] = (h["2VendDomicilio"] ?? h["VendDomicilio2"])?.DeepClone(), ["Nivel"] = (h["2VendNivel"] ?? h["VendNivel2"])?.DeepClone() }
            : null);

        Query(fdv + "Login", (q, s) => new JsonArray(s.Kept("SesionesFDV").Select(n => n.DeepClone()).ToArray()));
        Query(fdv + "LoginOficializar", (q, s) => new JsonArray(s.Kept("SesionesFDV").Select(n => n.DeepClone()).ToArray()));
    }

    /// <summary>Every declaration's sheets: the last list registered for it, else those in the data file
    /// that no deletion (Detener) named.</summary>
    static JsonNode[] Sheets(Store s, string fdv)
    {
        var lists = s.Kept(fdv + "RegistrarFDV").OfType<JsonArray>().Reverse()
            .GroupBy(a => Text(a.FirstOrDefault()?["Iddtext"]) ?? "").Select(g => g.First()).ToList();
        var named = lists.Select(a => Text(a.FirstOrDefault()?["Iddtext"])).ToHashSet();
        var deleted = s.Kept(fdv + "Detener").Select(d => Text(d["Iddtext"]) ?? "").ToList();
        return lists.SelectMany(a => a).Concat(s.Kept("HojasValor").Where(h => !named.Contains(Text(h["Iddtext"]))
            && !deleted.Any(d => d.Contains(Text(h["Iddtext"]) ?? "\0")))).ToArray();
    }
}
