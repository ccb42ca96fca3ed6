// Routes of the fiscal keys service (WelbeTo's ClaveFiscalService): the keys registered for a broker's
// CUIT, less those deleted after, answered from what was kept.
using System.Linq;
using System.Text.Json.Nodes;

static partial class Program
{
    static void ClaveFiscalRoutes()
    {
        const string clave = Core + "ClaveFiscal/";
        // Registrations and deletions are also kept together, in the order sent.
        Keep(clave + "Registrar", (q, s) => Event(s, clave + "Eventos", q, "Registrar"));
        Keep(clave + "Borrar", (q, s) => Event(s, clave + "Eventos", q, "Borrar"));
        Query(clave + "ConsultarTodas", (q, s) => new JsonArray(s.Kept(clave + "Eventos")
            .Where(e => Same(e["CUITDespachante"], q["CUITDespachante"]))
            .GroupBy(e => Text(e["CUITAConectar"])).Where(g => Text(g.Last()["Evento"]) == "Registrar")
            .Select(g => (JsonNode)new JsonObject { ["CUITDespachante"] = Text(q["CUITDespachante"]), ["CuitAConectar"] = g.Key })
            .ToArray()));
    }

    static JsonNode Event(Store s, string name, JsonNode sent, string kind)
    {
        var e = sent.DeepClone();
        e["Evento"] = kind;
        s.Add(name, e);
        return new JsonObject { ["Result"] = "OK" };
    }
}
