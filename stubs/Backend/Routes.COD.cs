// Routes of the certificates of digital origin service (WelbeTo's CertificateOfDigitalOriginService):
// certificates registered with their XML, sent to AFIP, stopped, listed, viewed and their PDF downloaded.
// AFIP's answers are what the data file holds under "CODResultados" (CertificateID, Estado, FechaEstado,
// Errores, IDTransaccion, FechaHoraPresentacionAFIP and the PDF as Base64 in Archivo). A certificate
// is "SIN ESTADO" until an answer is kept.
using System;
using System.Linq;
using System.Text.Json.Nodes;

static partial class Program
{
    static void CODRoutes()
    {
        const string cod = Core + "CertificadoOrigenDigital/";
        // The program joins the certificates of one request with SharedWords.Pipeline.
        static string[] ids(JsonNode list) => (Text(list) ?? "").Split('|', StringSplitOptions.RemoveEmptyEntries | StringSplitOptions.TrimEntries);
        static JsonObject none(string what) => new JsonObject { ["$status"] = 404, ["Result"] = "ERR", ["messageCode"] = "NotFound", ["ErrorDescription"] = what };

        Keep(cod + "registrarCOD");
        Keep(cod + "enviarCOD");
        // A stopped certificate is no longer kept.
        Keep(cod + "detenerCOD", (q, s) =>
        {
            var gone = ids(q["CertificateID"]);
            if (s.Kept(cod + "registrarCOD") is JsonArray kept)
                foreach (var r in kept.Where(r => gone.Contains(Text(r["CertificateID"]))).ToList()) kept.Remove(r);
            return null;
        });

        Query(cod + "sessionActiveForKitid", (q, s) => Gets[Core + "AFIP/ConsultarLogin"](q, s));

        Query(cod + "consultarTodos", (q, s) => new JsonArray(s.Kept(cod + "registrarCOD")
            .Where(r => Same(r["CUITDespachante"], q["CUITDespachante"]))
            .GroupBy(r => Text(r["CertificateID"])).Select(g => g.Last())
            .Select(r =>
            {
                var row = (JsonObject)r.DeepClone();
                row.Remove("File");
                var result = s.Kept("CODResultados").LastOrDefault(x => Same(x["CertificateID"], r["CertificateID"]));
                row["Estado"] = result?["Estado"]?.DeepClone() ?? "SIN ESTADO";
                foreach (var k in new[] { "FechaEstado", "Errores", "IDTransaccion", "FechaHoraPresentacionAFIP" })
                    row[k] = result?[k]?.DeepClone();
                return (JsonNode)row;
            }).ToArray()));

        // The PDF of the first certificate asked that AFIP gave one for.
        Keep(cod + "visualizarCOD", (q, s) => (q as JsonArray ?? new JsonArray()).Select(c => s.Kept("CODResultados")
                .LastOrDefault(x => Same(x["CertificateID"], c?["CertificateID"]) && x["Archivo"] != null)).FirstOrDefault(x => x != null) is JsonNode r
            ? new JsonObject { ["$file"] = Text(r["Archivo"]) } : none("El certificado no tiene PDF."));

        Keep(cod + "descargarCOD", (q, s) => s.Kept("CODResultados")
            .LastOrDefault(x => Same(x["IDTransaccion"], q["NroTransaccion"]) && x["Archivo"] != null) is JsonNode r
            ? new JsonObject { ["$file"] = Text(r["Archivo"]) } : none("La transacción no tiene PDF."));
    }
}
