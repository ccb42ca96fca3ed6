// Routes of the suffixes service (WelbeTo's SufijosService): the suffixes are what the data file holds
// under "Sufijos" (jsonSufijosConsultarTodos fields).
using System.Linq;
using System.Text.Json.Nodes;

static partial class Program
{
    static void SufijosRoutes()
    {
        Query(Core + "Sufijos/ConsultarSufijos", (q, s) => new JsonArray(s.Kept("Sufijos").Select(d => d.DeepClone()).ToArray()));
    }
}
