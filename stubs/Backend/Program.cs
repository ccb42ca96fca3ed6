// Stand-in for the maker's backend (the WelbeToCoreEncrypt services, the Posiciones service, the
// licence call and the update file), which can't be had here. A small HTTP server on 127.0.0.1: it
// decrypts what the program sends the way WelbeTo's Encryption encrypts it, keeps every request it is
// sent under its route (in memory, and in the --data JSON file when one is given, read again on each
// request so that what is put there is answered too) and answers the queries from what it keeps.
// It computes nothing it is not sent. The licence call is always refused.
//
//   dotnet Backend.dll --port 5080 [--data backend.json] [--installed path/WelbeTo.exe]
//
// Each route is one line in Routes below: Keep(route) keeps what is posted and answers "OK",
// Keep(route, answer) keeps it and answers otherwise, Query(route, answer) answers a GET from the store.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Reflection;
using System.Security.Cryptography;
using System.Text;
using System.Text.Encodings.Web;
using System.Text.Json;
using System.Text.Json.Nodes;

static partial class Program
{
    const string Passphrase = "YOUR_ENCRYPTION_PASSPHRASE";
    const string Core = "/WelbeToCoreEncrypt/";

    static readonly Dictionary<string, Func<JsonNode, Store, JsonNode>> Posts = new(StringComparer.OrdinalIgnoreCase);
    static readonly Dictionary<string, Func<JsonNode, Store, JsonNode>> Gets = new(StringComparer.OrdinalIgnoreCase);
    static string installedVersion = "0.0.0.0";

    static void Routes()
    {
        // Licence: what is asked is kept, and the answer is always a refusal.
        Keep(Core + "Activacion/Registrar", (q, s) => new JsonObject
        {
            ["Result"] = "False",
            ["errorMessage"] = "Licencia rechazada: el servidor de prueba no otorga licencias."
        });

        // Workstations and uses.
        Keep(Core + "Puestos/Registrar");
        Keep(Core + "Puestos/RegistrarUso");
        Query(Core + "Puestos/ConsultarTodos", (q, s) => new JsonArray(s.Kept(Core + "Puestos/Registrar")
            .Where(p => Same(p["NroClienteSIF"], q["Cliente"]))
            .GroupBy(p => Text(p["IdentPuesto"])).Select(g => g.Last().DeepClone()).ToArray()));

        // Notifications: those put under "Notificaciones" in the data file, for the client and
        // workstation asked, less those marked read.
        Keep(Core + "Notificaciones/MarcarLeida");
        Query(Core + "Notificaciones/Consultar", (q, s) => s.Kept("Notificaciones")
            .FirstOrDefault(n => Same(n["NroCliente"], q["Cliente"]) && Same(n["IdentPuesto"], q["IdentPuesto"])
                && !s.Kept(Core + "Notificaciones/MarcarLeida").Any(m => Same(m["ID"], n["ID"])))?.DeepClone());
        TokenRoutes();
        ClaveFiscalRoutes();
        LNARoutes();
        SIMIRoutes();
        AVCRoutes();
        BULRoutes();
        IMPORoutes();
        ReflexRoutes();
        ResourcesRoutes();
        SufijosRoutes();
        QueriesRoutes();
        RatificacionAutoriaRoutes();
        SenasaRoutes();
        CODRoutes();
        ValueSheetRoutes();
        PosicionesRoutes();
    }

    static void Keep(string route, Func<JsonNode, Store, JsonNode> answer = null) =>
        Posts[route] = (q, s) => { s.Add(route, q); return answer?.Invoke(q, s) ?? new JsonObject { ["Result"] = "OK" }; };

    static void Query(string route, Func<JsonNode, Store, JsonNode> answer) => Gets[route] = answer;

    static string Text(JsonNode n) => n is JsonValue v && v.TryGetValue(out string s) ? s : n?.ToJsonString();

    /// <summary>Equal as numbers when both read as numbers (a client number is sent as "7" and kept
    /// as 7.0), else as text.</summary>
    static bool Same(JsonNode a, JsonNode b) =>
        decimal.TryParse(Text(a), NumberStyles.Number, CultureInfo.InvariantCulture, out var x)
        && decimal.TryParse(Text(b), NumberStyles.Number, CultureInfo.InvariantCulture, out var y) ? x == y : Text(a) == Text(b);

    static int Main(string[] args)
    {
        var options = new Dictionary<string, string>();
        for (int i = 0; i + 1 < args.Length; i += 2) options[args[i].TrimStart('-')] = args[i + 1];
        int port = int.Parse(options.GetValueOrDefault("port", "5080"));
        if (options.TryGetValue("installed", out var exe)) installedVersion = AssemblyName.GetAssemblyName(exe).Version.ToString();
        var store = new Store(options.GetValueOrDefault("data"));
        Routes();

        var listener = new HttpListener();
        listener.Prefixes.Add($"http://127.0.0.1:{port}/");
        listener.Start();
        Console.WriteLine($"Backend stand-in listening on http://127.0.0.1:{port}/");
        while (true)
        {
            var context = listener.GetContext();
            try { Answer(context, store, port); }
            catch (Exception ex) { Console.Error.WriteLine(ex); }
            finally { context.Response.Close(); }
        }
    }

    static void Answer(HttpListenerContext context, Store store, int port)
    {
        var request = context.Request;
        string route = request.Url.AbsolutePath;
        Console.WriteLine($"{request.HttpMethod} {route}");

        // The update file that AutoUpdater reads names the installed version, so no update is offered.
        if (request.HttpMethod == "GET" && route.EndsWith(".xml", StringComparison.OrdinalIgnoreCase))
        {
            Write(context, 200, "text/xml", "<?xml version=\"1.0\" encoding=\"UTF-8\"?>\n<item>\n" +
                $"  <version>{installedVersion}</version>\n  <url>http://127.0.0.1:{port}/WelbeTo/WelbeTo.zip</url>\n" +
                "  <mandatory>false</mandatory>\n</item>\n");
            return;
        }

        var routes = request.HttpMethod == "POST" ? Posts : Gets;
        if (!routes.TryGetValue(route, out var handler))
        {
            Write(context, 404, "text/plain", "Not Found");
            return;
        }

        JsonNode sent;
        try
        {
            // A form post (the Reflex download) sends its fields plainly, not encrypted.
            if (request.HttpMethod == "POST" && request.ContentType?.StartsWith("application/x-www-form-urlencoded") == true)
                sent = new JsonObject(request.QueryString.AllKeys.Where(k => k != null).Select(k => KeyValuePair.Create(k, (JsonNode)request.QueryString[k])));
            else
            {
                string data = request.HttpMethod == "POST"
                    ? JsonNode.Parse(new StreamReader(request.InputStream, Encoding.UTF8).ReadToEnd())["Data"].GetValue<string>()
                    : request.QueryString["data"];
                // A query that sends nothing (the suffixes, Posiciones) is an empty query.
                sent = data == null ? new JsonObject() : JsonNode.Parse(Decrypt(data));
            }
        }
        catch (Exception ex)
        {
            Console.Error.WriteLine(ex.Message);
            Write(context, 400, "application/json", new JsonObject
            {
                ["Result"] = "ERR",
                ["messageCode"] = "SerializationError",
                ["ErrorDescription"] = "El servidor no pudo leer la solicitud."
            }.ToJsonString());
            return;
        }

        lock (store)
        {
            store.Load();
            var answer = handler(sent, store);
            store.Save();
            // A download's answer {"$file": Base64} goes out as those bytes; {"$status": n, ...} with that status.
            if (answer is JsonObject o && o["$file"] is JsonNode file)
                Write(context, 200, "application/octet-stream", Convert.FromBase64String(Text(file)));
            else if (answer is JsonObject e && e["$status"] is JsonNode status)
                Write(context, (int)status, "application/json", e.ToJsonString());
            else
                Write(context, 200, "application/json", answer?.ToJsonString() ?? "null");
        }
    }

    /// <summary>The reverse of WelbeTo's Encryption: Base64 of the IV then the AES-256-CBC bytes,
    /// the key being the SHA-256 of the passphrase.</summary>
    static string Decrypt(string data)
    {
        byte[] all = Convert.FromBase64String(data);
        using var aes = Aes.Create();
        aes.Key = SHA256.HashData(Encoding.UTF8.GetBytes(Passphrase));
        aes.IV = all.Take(16).ToArray();
        return Encoding.UTF8.GetString(aes.DecryptCbc(all.Skip(16).ToArray(), aes.IV));
    }

    static void Write(HttpListenerContext context, int status, string type, string body) =>
        Write(context, status, type + "; charset=utf-8", Encoding.UTF8.GetBytes(body));

    static void Write(HttpListenerContext context, int status, string type, byte[] bytes)
    {
        context.Response.StatusCode = status;
        context.Response.ContentType = type;
        context.Response.ContentLength64 = bytes.Length;
        context.Response.OutputStream.Write(bytes, 0, bytes.Length);
    }

    /// <summary>What the stand-in keeps: for each route (or name put in the data file) the list of
    /// what was sent to it.</summary>
    sealed class Store
    {
        readonly string file;
        JsonObject data = new();

        public Store(string file) { this.file = file; }

        public void Load()
        {
            if (file != null && File.Exists(file)) data = JsonNode.Parse(File.ReadAllText(file))?.AsObject() ?? new JsonObject();
        }

        public void Save()
        {
            if (file != null) File.WriteAllText(file, data.ToJsonString(new JsonSerializerOptions
            {
                WriteIndented = true,
                Encoder = JavaScriptEncoder.UnsafeRelaxedJsonEscaping
            }));
        }

        public IEnumerable<JsonNode> Kept(string name) => data[name] is JsonArray list ? list : Enumerable.Empty<JsonNode>();

        public void Add(string name, JsonNode item)
        {
            if (data[name] is not JsonArray list) data[name] = list = new JsonArray();
            list.Add(item);
        }
    }
}
