// Routes of the SENASA packaging links service (WelbeTo's SIGEmbalajeService): declarations linked to
// SENASA packaging statements, sent to AFIP, deleted, listed and their statement's PDF downloaded. The
// declarations looked up are what the data file holds under "SenasaDeclaraciones" (Iddtext,
// CUITDespachante, CUITImportador, RazonSocialImportador, FechaOficializacion, Manifiesto,
// TituloPuertoCompAerea, TituloNroGuia); SENASA's answers are what it holds under "SenasaResultados"
// (Iddtext, Estado, FechaEstado, Resultado and the statement's PDF as Base64 in Archivo). A link is
// "PENDIENTE" until an answer is kept.
using System.Linq;
using System.Text.Json.Nodes;

static partial class Program
{
    static void SenasaRoutes()
    {
        const string senasa = Core + "Senasa/";

        Keep(senasa + "RegistrarVinc");
        Keep(senasa + "EnviarVinc");
        // A deleted link is no longer kept.
        Keep(senasa + "DetenerVinculacion", (q, s) =>
        {
            var ids = Ids(q["Iddtext"]);
            if (s.Kept(senasa + "RegistrarVinc") is JsonArray kept)
                foreach (var r in kept.Where(r => ids.Contains(Text(r["Iddtext"]))).ToList()) kept.Remove(r);
            return null;
        });

        // Active AFIP sessions of the workstation, as AFIP/ConsultarLogin answers them.
        Query(senasa + "ConsultarAfipLogeado", (q, s) => Gets[Core + "AFIP/ConsultarLogin"](q, s));

        // One declaration of the broker; none is an error.
        Query(senasa + "ConsultarVinc", (q, s) => s.Kept("SenasaDeclaraciones")
            .LastOrDefault(d => Same(d["Iddtext"], q["Iddtext"]) && Same(d["CUITDespachante"], q["CUITDespachante"]))?.DeepClone()
            ?? new JsonObject { ["$status"] = 404, ["Result"] = "ERR", ["messageCode"] = "NotFound", ["ErrorDescription"] = "La declaración no existe." });

        Query(senasa + "ConsultarAllDeclaraciones", (q, s) => new JsonArray(s.Kept(senasa + "RegistrarVinc")
            .Where(r => Same(r["CUITDespachante"], q["CUITDespachante"]))
            .GroupBy(r => Text(r["Iddtext"])).Select(g => g.Last())
            .Select(r =>
            {
                var row = (JsonObject)r.DeepClone();
                var result = s.Kept("SenasaResultados").LastOrDefault(x => Same(x["Iddtext"], r["Iddtext"]));
                row["Cliente"] = r["NroCliente"]?.DeepClone();
                row["Estado"] = result?["Estado"]?.DeepClone() ?? "PENDIENTE";
                row["FechaEstado"] = result?["FechaEstado"]?.DeepClone();
                row["Resultado"] = result?["Resultado"]?.DeepClone();
                return (JsonNode)row;
            }).ToArray()));

        // The statement's PDF, as SENASA gave it; none yet is an error.
        Keep(senasa + "DownloadPDF", (q, s) => s.Kept("SenasaResultados")
            .LastOrDefault(x => Same(x["Iddtext"], q["Iddtext"]) && x["Archivo"] != null) is JsonNode r
            ? new JsonObject { ["$file"] = Text(r["Archivo"]) }
            : new JsonObject { ["$status"] = 404, ["Result"] = "ERR", ["messageCode"] = "NotFound", ["ErrorDescription"] = "La vinculación no tiene DDJJ." });
    }
}
