// Routes of the token service (WelbeTo's TokenService): virtual and physical tokens registered for a
// CUIT, the physical tokens handed to a workstation, and the AFIP logins sent, all answered from what
// was kept.
using System.Linq;
using System.Text.Json.Nodes;

static partial class Program
{
    static void TokenRoutes()
    {
        const string token = Core + "Token/";

        // Virtual token: the last one registered for the CUIT.
        Keep(token + "RegistrarToken");
        Query(token + "TokenVirtualConsultar", (q, s) => s.Kept(token + "RegistrarToken")
            .LastOrDefault(t => Same(t["TokenCuitHabilitado"], q["CUITDespachante"])) is JsonNode t
            ? new JsonObject { ["CUITDespachante"] = Text(q["CUITDespachante"]), ["Token"] = t["Token"]?.DeepClone() }
            : null);

        // Physical tokens: each batch posted is a list; a token is handed out once, in the order
        // registered, and the hand-out is kept with the workstation that asked.
        Keep(token + "RegistrarTokenFisico");
        Query(token + "TokenFisicoConsultar", (q, s) =>
        {
            var next = FreePhysicalTokens(s, q["CUITDespachante"]).FirstOrDefault();
            if (next == null) return null;
            var given = new JsonObject { ["CUITDespachante"] = Text(q["CUITDespachante"]), ["Token"] = next, ["IdentPuestoUso"] = Text(q["IdentPuestoUso"]) };
            s.Add(token + "TokenFisicoConsultar", given);
            return new JsonObject { ["CUITDespachante"] = Text(q["CUITDespachante"]), ["Token"] = next };
        });
        Query(token + "TokenFisicoConsultarCant", (q, s) => new JsonObject
        {
            ["CUITDespachante"] = Text(q["CUITDespachante"]),
            ["Cantidad"] = FreePhysicalTokens(s, q["CUITDespachante"]).Count()
        });

        // Logins: the sessions of a workstation are the last login kept for each CUIT and kind.
        Keep(token + "LogearEnAFIP");
        Query(token + "ConsultarAfipLogeado", (q, s) => new JsonArray(s.Kept(token + "LogearEnAFIP")
            .Where(l => Same(l["IdentPuesto"], q["IdentPuesto"]))
            .GroupBy(l => Text(l["CUIT"]) + "|" + Text(l["SessionFor"])).Select(g => g.Last())
            .Select(l => (JsonNode)new JsonObject
            {
                ["NroCliente"] = l["Cliente"]?.DeepClone(),
                ["CUITDespachante"] = Text(l["CUIT"]),
                ["IdentPuesto"] = Text(l["IdentPuesto"]),
                ["TipoSesion"] = Text(l["SessionFor"])
            }).ToArray()));
    }

    static System.Collections.Generic.IEnumerable<string> FreePhysicalTokens(Store s, JsonNode cuit)
    {
        var given = s.Kept(Core + "Token/TokenFisicoConsultar").Where(g => Same(g["CUITDespachante"], cuit)).Select(g => Text(g["Token"])).ToList();
        return s.Kept(Core + "Token/RegistrarTokenFisico").SelectMany(b => b is JsonArray a ? a : new JsonArray())
            .Where(t => Same(t["TokenCuitHabilitado"], cuit)).Select(t => Text(t["Token"])).Distinct()
            .Where(t => !given.Contains(t));
    }
}
