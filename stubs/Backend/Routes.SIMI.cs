// Routes of the SIMI service (WelbeTo's SIMIService): the SIMIs that customs received and their
// interventions are what the data file holds under "SIMIs" (TableITLSIMIs fields, plus Aduana and
// CodigoIntervencion to filter on) and "SIMIIntervenciones"; the queries answer from them.
using System;
using System.Globalization;
using System.Linq;
using System.Text.Json.Nodes;

static partial class Program
{
    static void SIMIRoutes()
    {
        const string simi = Core + "SIMIS/";

        // The broker's SIMIs: those named (ids joined by "|"), else those made official in the dates
        // and matching each filter given.
        Keep(simi + "ConsultarTodasLasSIMIs", (q, s) =>
        {
            var ids = (Text(q["Declaraciones"]) ?? "").Split('|', StringSplitOptions.RemoveEmptyEntries);
            var list = s.Kept("SIMIs").Where(x => Same(x["CuitDespachante"], q["CUITDespachante"])).Where(x => ids.Length > 0
                ? ids.Contains(Text(x["Iddtext"]))
                : Day(x["FechaOficializacion"]) >= Day(q["FechaOficDesde"]) && Day(x["FechaOficializacion"]) <= Day(q["FechaOficHasta"])
                  && Filter(x["Estado"], q["Estado"]) && Filter(x["Aduana"], q["Aduana"])
                  && Filter(x["CuitImpoExpo"], q["CUITImportador"]) && Filter(x["CodigoIntervencion"], q["CodigoIntervencion"]))
                .ToList();
            return new JsonObject
            {
                ["FechaHoraUltimaActualizacion"] = list.Select(x => Text(x["FechaUltimaActualizacion"])).Where(d => d != null).Max(),
                ["Declarations"] = new JsonArray(list.Select(x => x.DeepClone()).ToArray())
            };
        });

        Query(simi + "ConsultarTodasLasIntervencionesSIMI", (q, s) => new JsonArray(s.Kept("SIMIIntervenciones")
            .Where(i => Same(i["Iddtext"], q["Iddtext"])).Select(i => i.DeepClone()).ToArray()));
    }

    static bool Filter(JsonNode value, JsonNode asked) => string.IsNullOrEmpty(Text(asked)) || Same(value, asked);

    /// <summary>A date sent as dd/MM/yyyy or kept as ISO, by its day.</summary>
    static DateTime Day(JsonNode date) =>
        DateTime.TryParseExact(Text(date), "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, out var d) ? d
        : DateTime.TryParse(Text(date), CultureInfo.InvariantCulture, DateTimeStyles.None, out d) ? d.Date : DateTime.MinValue;
}
