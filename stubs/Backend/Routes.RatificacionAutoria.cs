// Routes of the authorship ratification service (WelbeTo's RatifyAuthorshipService): declarations
// registered to ratify, sent to AFIP, deleted and listed. The declarations looked up are what the data
// file holds under "Declaraciones" (Declaracion, CUITDespachante, Importador, FechaOficializacion,
// Estado); AFIP's answers are what it holds under "RatificacionResultados" (Iddtext, Estado, FechaEstado,
// Resultado, RazonSocialImpoExpo, FechaSolRatificacion). A declaration is "REGISTRADA" until it is sent,
// then "ENVIADA" until a result is kept.
using System;
using System.Linq;
using System.Text.Json.Nodes;

static partial class Program
{
    static void RatificacionAutoriaRoutes()
    {
        const string ra = Core + "RatificacionAutoria/";
        // The program joins the declarations of one request with Constantes.COMMA_STRING.
        static string[] ids(JsonNode list) => (Text(list) ?? "").Split(',', StringSplitOptions.RemoveEmptyEntries | StringSplitOptions.TrimEntries);

        Keep(ra + "Registrar");
        Keep(ra + "Enviar");
        // A deleted declaration is no longer kept.
        Keep(ra + "Detener", (q, s) =>
        {
            var gone = ids(q["Iddtext"]);
            if (s.Kept(ra + "Registrar") is JsonArray kept)
                foreach (var r in kept.Where(r => gone.Contains(Text(r["Iddtext"]))).ToList()) kept.Remove(r);
            return null;
        });

        Query(ra + "Consultar", (q, s) => new JsonArray(s.Kept("Declaraciones")
            .Where(d => Same(d["Declaracion"], q["Iddtext"]) && Same(d["CUITDespachante"], q["CUITDespachante"])).Select(d => d.DeepClone()).ToArray()));

        // The registered declarations of the broker (the broker is the declaration's).
        Query(ra + "ConsultarTodas", (q, s) => new JsonArray(s.Kept(ra + "Registrar")
            .GroupBy(r => Text(r["Iddtext"])).Select(g => g.Last())
            .Select(r => (r, d: s.Kept("Declaraciones").LastOrDefault(d => Same(d["Declaracion"], r["Iddtext"]))))
            .Where(x => x.d != null && Same(x.d["CUITDespachante"], q["CUITDespachante"]))
            .Select(x =>
            {
                var id = Text(x.r["Iddtext"]);
                var result = s.Kept("RatificacionResultados").LastOrDefault(e => Same(e["Iddtext"], id));
                bool sent = s.Kept(ra + "Enviar").Any(e => ids(e["Iddtext"]).Contains(id));
                var row = new JsonObject
                {
                    ["Iddtext"] = id,
                    ["IdentPuesto"] = x.r["IdentPuesto"]?.DeepClone(),
                    ["NroClienteSIF"] = x.r["Cliente"]?.DeepClone(),
                    ["CUITDespachante"] = x.d["CUITDespachante"]?.DeepClone(),
                    ["FechaOficializacion"] = x.d["FechaOficializacion"]?.DeepClone(),
                    ["CUITImpoExpo"] = x.d["Importador"]?.DeepClone(),
                    ["RazonSocialImpoExpo"] = result?["RazonSocialImpoExpo"]?.DeepClone(),
                    ["Estado"] = result?["Estado"]?.DeepClone() ?? (sent ? "ENVIADA" : "REGISTRADA"),
                    ["FechaEstado"] = result?["FechaEstado"]?.DeepClone(),
                    ["Resultado"] = result?["Resultado"]?.DeepClone()
                };
                // Not a nullable date in the program: left out when AFIP gave none.
                if (result?["FechaSolRatificacion"] is JsonNode asked) row["FechaSolRatificacion"] = asked.DeepClone();
                return (JsonNode)row;
            }).ToArray()));
    }
}
