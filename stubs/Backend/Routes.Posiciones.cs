// Routes of DraftReader's PosicionesService (the tariff positions service, not encrypted): the
// stamps are the positions the data file holds under "PosicionesEstampillas" (Posicion, Digito,
// Rubro of JsonGetEstampillas.Positions).
using System.Linq;
using System.Text.Json.Nodes;

static partial class Program
{
    static void PosicionesRoutes()
    {
        Query("/WelbeToCore/Posiciones/PosicionesEstampillas", (q, s) => new JsonObject
        {
            ["Result"] = "OK",
            ["Posiciones"] = new JsonArray(s.Kept("PosicionesEstampillas").Select(p => p.DeepClone()).ToArray())
        });
    }
}
