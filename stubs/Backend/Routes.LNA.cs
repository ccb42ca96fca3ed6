// Routes of the LNA service (WelbeTo's LNAService): LNA requests registered with their files, sent to
// AFIP, deleted, listed and their result downloaded. The declarations looked up and the results that
// AFIP gives are what the data file holds under "Declaraciones" and "LNAResultados" (Iddtext, Estado,
// FechaEstado, Resultado, FechaPresentacionLNA, CUITImpoExpo, RazonSocialImpoExpo and the result zip as
// Base64 in Archivo); a request is "REGISTRADA" until it is sent, then "ENVIADA" until a result is kept.
using System;
using System.Linq;
using System.Text.Json.Nodes;

static partial class Program
{
    static void LNARoutes()
    {
        const string lna = Core + "LNA/";

        Keep(lna + "Registrar");
        Keep(lna + "Enviar");
        // A deleted request is no longer kept.
        Keep(lna + "Detener", (q, s) =>
        {
            var ids = Ids(q["Iddtext"]);
            if (s.Kept(lna + "Registrar") is JsonArray kept)
                foreach (var r in kept.Where(r => ids.Contains(Text(r["Iddtext"]))).ToList()) kept.Remove(r);
            return null;
        });

        // Active AFIP sessions of the workstation: the CUITs of the logins sent from it.
        Query(Core + "AFIP/ConsultarLogin", (q, s) => new JsonArray(s.Kept(Core + "Token/LogearEnAFIP")
            .Where(l => Same(l["IdentPuesto"], q["IdentPuesto"])).Select(l => Text(l["CUIT"])).Distinct()
            .Select(c => (JsonNode)c).ToArray()));

        Query(lna + "Consultar", (q, s) => new JsonArray(s.Kept("Declaraciones")
            .Where(d => Same(d["Declaracion"], q["Iddtext"]) && Same(d["CUITDespachante"], q["CUITDespachante"])).Select(d => d.DeepClone()).ToArray()));

        Query(lna + "ConsultarTodas", (q, s) => new JsonArray(s.Kept(lna + "Registrar")
            .Where(r => Same(r["CUITDespachante"], q["CUITDespachante"]))
            .GroupBy(r => Text(r["Iddtext"])).Select(g => g.Last())
            .Select(r =>
            {
                var id = Text(r["Iddtext"]);
                var result = s.Kept("LNAResultados").LastOrDefault(x => Same(x["Iddtext"], id));
                bool sent = s.Kept(lna + "Enviar").Any(e => Ids(e["Iddtext"]).Contains(id));
                return (JsonNode)new JsonObject
                {
                    ["Iddtext"] = id,
                    ["IdentPuesto"] = r["IdentPuesto"]?.DeepClone(),
                    ["NroCliente"] = r["NroCliente"]?.DeepClone(),
                    ["CUITDespachante"] = r["CUITDespachante"]?.DeepClone(),
                    ["CUITImpoExpo"] = result?["CUITImpoExpo"]?.DeepClone(),
                    ["RazonSocialImpoExpo"] = result?["RazonSocialImpoExpo"]?.DeepClone(),
                    ["FechaOficializacion"] = r["FechaOficializacion"]?.DeepClone(),
                    ["Observaciones"] = r["Observaciones"]?.DeepClone(),
                    ["Estado"] = result?["Estado"]?.DeepClone() ?? (sent ? "ENVIADA" : "REGISTRADA"),
                    ["FechaEstado"] = result?["FechaEstado"]?.DeepClone(),
                    ["Resultado"] = result?["Resultado"]?.DeepClone(),
                    ["FechaPresentacionLNA"] = result?["FechaPresentacionLNA"]?.DeepClone()
                };
            }).ToArray()));

        // The result zip of a request, as AFIP gave it; none yet is an error.
        Keep(lna + "Descarga", (q, s) => s.Kept("LNAResultados")
            .LastOrDefault(x => Same(x["Iddtext"], q["Iddtext"]) && x["Archivo"] != null) is JsonNode r
            ? new JsonObject { ["$file"] = Text(r["Archivo"]) }
            : new JsonObject { ["$status"] = 404, ["Result"] = "ERR", ["messageCode"] = "NotFound", ["ErrorDescription"] = "La LNA no tiene resultado." });
    }

    /// <summary>The declarations of one request, joined by ";" (the program's C_SCOMMA).</summary>
    static string[] Ids(JsonNode list) => (Text(list) ?? "").Split(';', StringSplitOptions.RemoveEmptyEntries | StringSplitOptions.TrimEntries);
}
