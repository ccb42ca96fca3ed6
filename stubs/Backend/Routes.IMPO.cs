// Routes of the importers service (WelbeTo's IMPOService): the importers registered by the broker,
// less those stopped, with what the data file holds of each under "Importadores" (CUITImpoExpo,
// RazonSocial, IVAADREDUCCION, GANANEXIMICION ...); the importers the broker has operated for are
// what it holds under "ImportadoresConOperaciones".
using System;
using System.Linq;
using System.Text.Json.Nodes;

static partial class Program
{
    static void IMPORoutes()
    {
        const string impo = Core + "IMPO/";

        Keep(impo + "registrar");
        Keep(impo + "detener", (q, s) => RemoveNamed(s, impo + "registrar", q["Importadores"], r => Same(r["CUITDespachante"], q["CUITDespachante"]) ? Text(r["CUITImportador"]) : null));

        Query(impo + "consultartodos", (q, s) => new JsonArray(s.Kept(impo + "registrar")
            .Where(r => Same(r["CUITDespachante"], q["CUITDespachante"]))
            .GroupBy(r => Text(r["CUITImportador"])).Select(g => g.Last())
            .Select(r =>
            {
                var i = s.Kept("Importadores").LastOrDefault(x => Same(x["CUITImpoExpo"], r["CUITImportador"]))?.DeepClone() ?? new JsonObject();
                i["IdentPuesto"] = r["KitID"]?.DeepClone();
                i["NroClienteSIF"] = r["Cliente"]?.DeepClone();
                i["CUITDespachante"] = r["CUITDespachante"]?.DeepClone();
                i["CUITImpoExpo"] = r["CUITImportador"]?.DeepClone();
                return i;
            }).ToArray()));

        Query(impo + "consultarconoperaciones", (q, s) => new JsonArray(s.Kept("ImportadoresConOperaciones")
            .Where(x => Same(x["CuitDespachante"], q["CUITDespachante"])).Select(x => x.DeepClone()).ToArray()));
    }
}
