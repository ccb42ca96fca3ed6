// Routes of the transport-document service (WelbeTo's BULService): the documents registered by the
// broker, with what their last update sent and when it came, less those stopped.
using System;
using System.Linq;
using System.Text.Json.Nodes;

static partial class Program
{
    static void BULRoutes()
    {
        const string bul = Core + "BUL/";
        static string Title(JsonNode t) => $"{Text(t["PrefDocTransporte"])},{Text(t["NumTituloTransporte"])}";

        Keep(bul + "registrar");
        Keep(bul + "actualizar", (q, s) => { q["Recibido"] = DateTime.Now.ToString("s"); return null; });

        Query(bul + "consultartodos", (q, s) => new JsonArray(s.Kept(bul + "registrar")
            .Where(r => Same(r["CUITDesp"], q["CUITDespachante"]))
            .GroupBy(Title).Select(g => g.Last())
            .Select(r =>
            {
                var u = s.Kept(bul + "actualizar").LastOrDefault(a => Title(a) == Title(r)) ?? r;
                return (JsonNode)new JsonObject
                {
                    ["DocumentoTransporte"] = r["PrefDocTransporte"]?.DeepClone(),
                    ["NumeroTransporte"] = r["NumTituloTransporte"]?.DeepClone(),
                    ["ITITDECPER"] = u["DecSumaria"]?.DeepClone(),
                    ["Aduana"] = u["Aduana"]?.DeepClone(),
                    ["FechaHoraUltimaActualizacionBUL"] = u["Recibido"]?.DeepClone()
                };
            }).ToArray()));

        // The titles sent are "document,number" lines; a stopped document is no longer kept.
        Keep(bul + "detener", (q, s) =>
        {
            RemoveNamed(s, bul + "actualizar", q["Titulos"], Title);
            return RemoveNamed(s, bul + "registrar", q["Titulos"], Title);
        });
    }
}
