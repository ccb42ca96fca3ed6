// Routes of the load-notice service (WelbeTo's AVCService): the broker's declarations are what the data
// file holds under "Declaraciones" (jsonDeclarationsResponse and jsonAVCConsultar fields, plus
// CUITDespachante and Aduana to filter on); the notices are those registered and not stopped.
using System;
using System.Linq;
using System.Text.Json.Nodes;

static partial class Program
{
    static void AVCRoutes()
    {
        const string avc = Core + "AVC/";

        // Declarations of the broker in the office, made official in the dates, of the importer when one
        // is asked; with the date and identifier of their active notice.
        Query(avc + "declaraciones", (q, s) => new JsonArray(s.Kept("Declaraciones")
            .Where(d => Same(d["CUITDespachante"], q["CUITDesp"]) && Same(d["Aduana"], q["BUR"]) && Filter(d["CuitImportador"], q["CUITImpo"])
                && Day(d["FechaOficializacion"]) >= Day(q["dateINI"]) && Day(d["FechaOficializacion"]) <= Day(q["dateFIN"]))
            .Select(d =>
            {
                var copy = d.DeepClone();
                if (s.Kept(avc + "registrarAVC").LastOrDefault(r => Same(r["Iddtext"], d["Declaracion"])) is JsonNode r)
                {
                    copy["FechaAVC"] = r["FechaAvisoCarga"]?.DeepClone();
                    copy["IdentificadorAVC"] = r["IdentificadorAVC"]?.DeepClone();
                }
                return copy;
            }).ToArray()));

        Query(avc + "infoiddt", (q, s) => s.Kept("Declaraciones")
            .LastOrDefault(d => Same(d["Declaracion"], q["Iddtext"]) && Same(d["Aduana"], q["Aduana"]) && Same(d["CUITDespachante"], q["CUITDespachante"]))?.DeepClone()
            ?? new JsonObject { ["$status"] = 404, ["Result"] = "ERR", ["messageCode"] = "NotFound", ["ErrorDescription"] = "La declaración no existe para el despachante en la aduana." });

        // The notice is numbered after those kept.
        Keep(avc + "registrarAVC", (q, s) =>
        {
            q["IdentificadorAVC"] = (s.Kept(avc + "registrarAVC").Select(r => int.TryParse(Text(r["IdentificadorAVC"]), out var n) ? n : 0).Max() + 1).ToString();
            return new JsonObject { ["IdentificadorAVC"] = q["IdentificadorAVC"].DeepClone() };
        });

        Query(avc + "consultaravctodos", (q, s) => new JsonArray(s.Kept(avc + "registrarAVC")
            .Where(r => Same(r["CUITDespachante"], q["CUITDespachante"]))
            .Select(r => (JsonNode)new JsonObject
            {
                ["Iddtext"] = r["Iddtext"]?.DeepClone(),
                ["CUITImpoExpo"] = r["CUITImportador"]?.DeepClone(),
                ["FechaOficializacion"] = r["FechaOficializacion"]?.DeepClone(),
                ["Estado"] = r["Estado"]?.DeepClone(),
                ["Canal"] = r["Canal"]?.DeepClone(),
                ["Aduana"] = r["Aduana"]?.DeepClone(),
                ["Deposito"] = r["Deposito"]?.DeepClone(),
                ["IdentificadorAVC"] = r["IdentificadorAVC"]?.DeepClone(),
                ["FechaHoraAVC"] = $"{Text(r["FechaAvisoCarga"])} {Text(r["HoraAvisoCarga"])}",
                ["Calle"] = r["Calle"]?.DeepClone(),
                ["NroPuerta"] = r["Puerta"]?.DeepClone(),
                ["Localidad"] = r["Localidad"]?.DeepClone(),
                ["Telefono"] = r["Telefono"]?.DeepClone(),
                ["Observaciones"] = r["Observaciones"]?.DeepClone()
            }).ToArray()));

        // A stopped notice is no longer kept: those whose declaration is named in what is sent.
        Keep(avc + "DetenerAVC", (q, s) => RemoveNamed(s, avc + "registrarAVC", q["Iddtext"], r => Text(r["Iddtext"])));
    }

    /// <summary>Takes out of the kept list those whose key the sent text names (whatever joins the names
    /// there); answers nothing, so the route answers "OK".</summary>
    static JsonNode RemoveNamed(Store s, string route, JsonNode named, Func<JsonNode, string> key)
    {
        string text = Text(named) ?? "";
        if (s.Kept(route) is JsonArray kept)
            foreach (var r in kept.Where(r => !string.IsNullOrEmpty(key(r)) && text.Contains(key(r))).ToList()) kept.Remove(r);
        return null;
    }
}
