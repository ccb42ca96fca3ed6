// Routes of the Reflex service (WelbeTo's ReflexService). Transfers are kept. A declaration's state is the
// entry the data file holds under "ReflexDeclaraciones" (jsonReflexDeclaracion fields), shown transferred
// ("S") to the broker of the last transfer kept for it. The file generated from a declaration is the entry
// the data file holds under "ReflexArchivos" (DeclaracionOriginal, PathArchivo, NombreArchivo and the
// zip's bytes in Base64 under Contenido); the download gives those bytes for the path and name asked.
using System.Linq;
using System.Text.Json.Nodes;

static partial class Program
{
    static void ReflexRoutes()
    {
        const string reflex = Core + "Reflex/";
        JsonNode NotFound(string what) => new JsonObject { ["$status"] = 404, ["Result"] = "ERR", ["messageCode"] = "NotFound", ["ErrorDescription"] = what };

        Keep(reflex + "Transferir");
        Query(reflex + "ConsultarTransferencia", (q, s) => { s.Add(reflex + "ConsultarTransferencia", q); return new JsonObject { ["Result"] = "OK" }; });

        Query(reflex + "ConsultarDeclaracion", (q, s) =>
        {
            if (s.Kept("ReflexDeclaraciones").LastOrDefault(d => Same(d["Iddt"], q["Iddtext"]))?.DeepClone() is not JsonObject declaration)
                return NotFound("La declaración no existe en Reflex.");
            var transfer = s.Kept(reflex + "Transferir").LastOrDefault(t => Same(t["Declaracion"], q["Iddtext"]))?["CUITDestino"]
                ?? s.Kept(reflex + "ConsultarTransferencia").LastOrDefault(t => Same(t["Iddtext"], q["Iddtext"]))?["CUITDestino"];
            if (transfer != null)
            {
                declaration["Transferida"] = "S";
                declaration["CuitDespDst"] = transfer.DeepClone();
            }
            return declaration;
        });

        Keep(reflex + "GenerarArchivo", (q, s) => s.Kept("ReflexArchivos").LastOrDefault(a => Same(a["DeclaracionOriginal"], q["DeclaracionOriginal"])) is JsonNode file
            ? new JsonObject { ["Result"] = "OK", ["PathArchivo"] = file["PathArchivo"]?.DeepClone(), ["NombreArchivo"] = file["NombreArchivo"]?.DeepClone() }
            : NotFound("No hay un archivo generado para la declaración."));

        // A plain form post (not encrypted): path and file name in its fields.
        Keep("/Reflex/Site/Operaciones/Descarga.asp", (q, s) => s.Kept("ReflexArchivos").LastOrDefault(a => Same(a["PathArchivo"], q["path"]) && Same(a["NombreArchivo"], q["file"])) is JsonNode file
            ? new JsonObject { ["$file"] = file["Contenido"]?.DeepClone() }
            : NotFound("El archivo no existe."));
    }
}
