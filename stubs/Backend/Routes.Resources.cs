// Routes of the shared resources service (WelbeTo's SharedResourcesService): provisional declarations
// shared from one workstation to another (or, with no destination, to every workstation of the
// client), listed, renamed, removed and downloaded. A resource is what was registered under its
// RecursoIDExt, with the time it was received, the note of its last update and, where the data file
// holds the importer under "Importadores" (CUITImpoExpo, RazonSocial), the importer's name. Where its
// origin workstation is registered (Puestos/Registrar), only that client lists it.
using System;
using System.Linq;
using System.Text.Json.Nodes;

static partial class Program
{
    static void ResourcesRoutes()
    {
        const string res = Core + "Resources/";

        Keep(res + "RegistrarProvisorio", (q, s) => { q["FechaHoraAlta"] = DateTime.Now.ToString("s"); return null; });
        Keep(res + "ActualizarInformacionProvisorio");
        Keep(res + "Borrar", (q, s) => RemoveNamed(s, res + "RegistrarProvisorio", q["RecursoIDExt"], r => Text(r["RecursoIDExt"])));

        JsonObject Resource(JsonNode r, Store s)
        {
            var id = Text(r["RecursoIDExt"]);
            var info = s.Kept(res + "ActualizarInformacionProvisorio").LastOrDefault(u => Same(u["RecursoIDExt"], id));
            return new JsonObject
            {
                ["TipoDeRecurso"] = "PROVISORIO",
                ["RecursoIDExt"] = id,
                ["IdentPuestoOrigen"] = r["IdentPuestoOrigen"]?.DeepClone(),
                ["IdentPuestoDestino"] = r["IdentPuestoDestino"]?.DeepClone(),
                ["InfoComplementaria"] = (info ?? r)["InfoComplementaria"]?.DeepClone(),
                ["FechaHoraAlta"] = r["FechaHoraAlta"]?.DeepClone(),
                ["CuitImportador"] = r["CuitImportador"]?.DeepClone(),
                ["NombreImportador"] = s.Kept("Importadores").LastOrDefault(i => Same(i["CUITImpoExpo"], r["CuitImportador"]))?["RazonSocial"]?.DeepClone()
            };
        }

        JsonNode[] Listed(JsonNode q, Store s) => s.Kept(res + "RegistrarProvisorio")
            .Where(r => string.IsNullOrEmpty(Text(r["IdentPuestoDestino"])) || Same(r["IdentPuestoDestino"], q["IdentPuestoDestino"]))
            .Where(r => s.Kept(Core + "Puestos/Registrar").LastOrDefault(p => Same(p["IdentPuesto"], r["IdentPuestoOrigen"])) is not JsonNode p || Same(p["NroClienteSIF"], q["Cliente"]))
            .GroupBy(r => Text(r["RecursoIDExt"])).Select(g => g.Last()).ToArray();

        Query(res + "ConsultarTodos", (q, s) => new JsonArray(Listed(q, s).Select(r => (JsonNode)Resource(r, s)).ToArray()));

        // One resource with its DataSet; none (an empty answer) when it is not kept.
        Query(res + "DescargarProvisorio", (q, s) =>
        {
            if (s.Kept(res + "RegistrarProvisorio").LastOrDefault(r => Same(r["RecursoIDExt"], q["RecursoIDExt"])) is not JsonNode r) return new JsonObject();
            var found = Resource(r, s);
            found["ObjetoSerializado"] = r["ObjetoSerializado"]?.DeepClone();
            return found;
        });
    }
}
