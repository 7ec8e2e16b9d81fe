// Stand-in for the outside REST services that valrolio.apiEjecutar calls (001_WSAFIPFE/src/
// valrolio.apiEjecutar.vb), answering the calls those cases make:
// - an online store's REST API (case WOOCOMMERCE; the caller sets its address): products under
//   /wp-json/wc/v3/products, listed, read, created, updated and deleted. Every call must carry
//   Basic authentication with a consumer key and secret listed in stubs/data/apirest.json; the
//   body of POST and PUT is the flat JSON object of the product's fields (all strings).
// - the message service at the fixed host servicio.example (cases "http://servicio.example/" and
//   "http://servicio.example/api/"): POST /login takes a user and password (the JSON the library
//   writes, with single-quoted names) and issues a token valid for the seconds set in
//   apirest.json; POST /api/mensajes takes that token as a Bearer header and a list of short
//   messages, and answers each message accepted or refused.
// Products, ids and tokens live in this process's memory.
using System.Globalization;
using System.Security.Cryptography;
using System.Text;
using System.Text.Json;
using System.Text.Json.Nodes;

namespace StandIn;

/// <summary>
/// All state is static, so every request shares one catalogue, one id counter and one token table
/// whatever instance handles it; Gate serializes the work on the catalogue and on the tokens.
/// </summary>
public sealed class ApiRest : IStandInService, IStandInMethods
{
    const string Productos = "/wp-json/wc/v3/products";

    static readonly object Gate = new();
    /// <summary>
    /// Sorted by id, and ids only grow, so a listing comes out in creation order.
    /// </summary>
    static readonly SortedDictionary<int, JsonObject> Catalogo = new();
    static readonly Dictionary<string, DateTimeOffset> Tokens = new(StringComparer.Ordinal);
    /// <summary>
    /// Starts at 0, so the first product created gets id 1; ids are never handed out again after a
    /// delete.
    /// </summary>
    static int ultimoId;
    static JsonElement? data;

    public IEnumerable<string> Paths => [Productos, Productos + "/{id}", "/login", "/api/mensajes"];
    public IEnumerable<string> Methods => ["GET", "POST", "PUT", "DELETE"];

    public async Task<IResult> Handle(HttpRequest request, StandInData d)
    {
        // Loaded on the first request and cloned so the element does not depend on the parsed
        // document; later requests reuse it, so a change to apirest.json takes effect only after a
        // restart.
        data ??= JsonDocument.Parse(File.ReadAllText(Path.Combine(d.Folder, "apirest.json"))).RootElement.Clone();
        string path = request.Path.Value ?? "";
        string body;
        // The whole body is read before dispatch, even for GET and DELETE; disposing the reader
        // also disposes request.Body.
        using (var r = new StreamReader(request.Body, Encoding.UTF8)) body = await r.ReadToEndAsync();
        // Only the two exact message paths are matched here; every other registered path is a
        // product path, and Tienda checks its method.
        IResult res = path switch
        {
            "/login" => request.Method == "POST" ? Login(body) : NoPermitido(),
            "/api/mensajes" => request.Method == "POST" ? Mensajes(request, body) : NoPermitido(),
            _ => Tienda(request, path, body),
        };
        return res;
    }

    static IResult NoPermitido() => Results.Json(new { error = "metodo no permitido" }, statusCode: 405);

    // ---- store ----

    static IResult Tienda(HttpRequest request, string path, string body)
    {
        // Credentials are checked before the id is parsed, so bad credentials give 401 even on a
        // path that would otherwise be 404.
        if (!ClaveTienda(request))
        {
            Log.Line($"apirest {request.Method} {path} -> 401");
            return Error("woocommerce_rest_cannot_view", "Sorry, you cannot list resources.", 401);
        }
        // The text after "/products/" is the id: ".../products/42" gives "42", and the bare
        // collection path gives "".
        string rest = path.Length > Productos.Length ? path[(Productos.Length + 1)..] : "";
        int? id = null;
        if (rest != "")
        {
            // NumberStyles.None accepts digits only: "42" gives 42, while "-1", "+3", " 7" or a
            // value too large for int give 404.
            if (!int.TryParse(rest, NumberStyles.None, CultureInfo.InvariantCulture, out int n))
                return Error("rest_no_route", "No route was found matching the URL and request method.", 404);
            id = n;
        }
        JsonObject? campos = null;
        // A blank body counts as no fields and becomes an empty object below; a body that is JSON
        // but not an object, such as an array, gets 400.
        if (request.Method is "POST" or "PUT" && body.Trim() != "")
        {
            try { campos = JsonNode.Parse(body) as JsonObject; } catch (JsonException) { }
            if (campos == null) return Error("rest_invalid_json", "Invalid JSON body passed.", 400);
        }
        lock (Gate)
        {
            // Combinations left over, such as POST with an id or PUT and DELETE without one, fall
            // to the 404 case.
            IResult res = (request.Method, id) switch
            {
                ("GET", null) => Listar(request.Query),
                ("POST", null) => Crear(campos ?? new JsonObject()),
                ("GET", int i) => Catalogo.TryGetValue(i, out var p) ? Results.Json(p) : SinProducto(),
                ("PUT", int i) => Actualizar(i, campos ?? new JsonObject()),
                ("DELETE", int i) => Borrar(i),
                _ => Error("rest_no_route", "No route was found matching the URL and request method.", 404),
            };
            // Logged inside the lock, so the count is the one right after this operation.
            Log.Line($"apirest {request.Method} {path} -> {Catalogo.Count} productos");
            return res;
        }
    }

    static bool ClaveTienda(HttpRequest request)
    {
        // Expects "Basic " followed by base64 of "key:secret"; the split is at the first colon, so
        // a secret may itself contain colons.
        string auth = request.Headers.Authorization.ToString();
        if (!auth.StartsWith("Basic ", StringComparison.OrdinalIgnoreCase)) return false;
        string par;
        // Text that is not valid base64 counts as no credentials.
        try { par = Encoding.UTF8.GetString(Convert.FromBase64String(auth[6..].Trim())); } catch (FormatException) { return false; }
        int c = par.IndexOf(':');
        if (c < 0) return false;
        string key = par[..c], secret = par[(c + 1)..];
        return data!.Value.GetProperty("tienda").GetProperty("claves").EnumerateArray()
            .Any(k => k.GetProperty("key").GetString() == key && k.GetProperty("secret").GetString() == secret);
    }

    static IResult Listar(IQueryCollection q)
    {
        string buscar = q["search"].ToString(), sku = q["sku"].ToString();
        // search is a case-insensitive substring of name and sku an exact match; an empty
        // parameter does not filter, so with neither every product is listed.
        var lista = Catalogo.Values
            .Where(p => buscar == "" || Texto(p, "name").Contains(buscar, StringComparison.OrdinalIgnoreCase))
            .Where(p => sku == "" || Texto(p, "sku") == sku)
            .Select(p => (JsonNode)p.DeepClone()).ToArray();
        return Results.Json(new JsonArray(lista));
    }

    static IResult Crear(JsonObject campos)
    {
        // Id 0 is never given, so every existing product counts when looking for a duplicate SKU.
        if (SkuRepetido(campos, 0)) return Error("product_invalid_sku", "Invalid or duplicated SKU.", 400);
        if (PrecioInvalido(campos)) return Error("rest_invalid_param", "Invalid parameter(s): regular_price", 400);
        // Both checks run before the counter moves, so a refused creation uses up no id.
        var p = new JsonObject { ["id"] = ++ultimoId };
        Copiar(campos, p);
        if (!p.ContainsKey("name")) p["name"] = "";
        // Local time with no zone; any date_created sent in the body is dropped by Copiar.
        p["date_created"] = DateTime.Now.ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture);
        Catalogo[ultimoId] = p;
        return Results.Json(p, statusCode: 201);
    }

    static IResult Actualizar(int id, JsonObject campos)
    {
        // An unknown id gives 404 before the body is checked.
        if (!Catalogo.TryGetValue(id, out var p)) return SinProducto();
        // The product's own id is excluded, so an update may keep its current SKU.
        if (SkuRepetido(campos, id)) return Error("product_invalid_sku", "Invalid or duplicated SKU.", 400);
        if (PrecioInvalido(campos)) return Error("rest_invalid_param", "Invalid parameter(s): regular_price", 400);
        // A merge: fields absent from the body keep their old values.
        Copiar(campos, p);
        return Results.Json(p);
    }

    static IResult Borrar(int id)
    {
        // The answer carries the removed product.
        if (!Catalogo.Remove(id, out var p)) return SinProducto();
        return Results.Json(p);
    }

    static void Copiar(JsonObject de, JsonObject a)
    {
        foreach (var kv in de)
            if (kv.Key is not ("id" or "date_created")) a[kv.Key] = kv.Value?.DeepClone();
        // price mirrors regular_price as text: "12.50" gives "12.50" and the number 12.5 gives
        // "12.5".
        if (a["regular_price"] != null) a["price"] = Texto(a, "regular_price");
    }

    static bool SkuRepetido(JsonObject campos, int id)
    {
        string sku = Texto(campos, "sku");
        // A missing or empty SKU never counts as a duplicate.
        return sku != "" && Catalogo.Any(p => p.Key != id && Texto(p.Value, "sku") == sku);
    }

    /// <summary>
    /// A missing, null or empty regular_price passes; otherwise only digits with a decimal point
    /// parse, so "12.50" passes while "-5", "1,000" and " 5" are refused.
    /// </summary>
    static bool PrecioInvalido(JsonObject campos) =>
        campos["regular_price"] != null && Texto(campos, "regular_price") != ""
        && !decimal.TryParse(Texto(campos, "regular_price"), NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, out _);

    /// <summary>
    /// A string value is returned as is, any other JSON value as its JSON text (7 gives "7", true
    /// gives "true"), and an object, array or missing field gives "".
    /// </summary>
    static string Texto(JsonObject o, string k) =>
        o[k] is JsonValue v ? (v.TryGetValue(out string? s) ? s : v.ToJsonString()) : "";

    static IResult SinProducto() => Error("woocommerce_rest_product_invalid_id", "Invalid ID.", 404);

    /// <summary>
    /// Every store error has the shape {code, message, data: {status}}, with status repeated as the
    /// HTTP status.
    /// </summary>
    static IResult Error(string code, string message, int status) =>
        Results.Json(new { code, message, data = new { status } }, statusCode: status);

    // ---- messages ----

    static IResult Login(string body)
    {
        // A body Leer cannot read gives null, and Campo then yields "" for both fields.
        var o = Leer(body);
        string usuario = Campo(o, "username"), clave = Campo(o, "password");
        var m = data!.Value.GetProperty("mensajeria");
        bool ok = m.GetProperty("usuarios").EnumerateArray()
            .Any(u => u.GetProperty("usuario").GetString() == usuario && u.GetProperty("clave").GetString() == clave);
        Log.Line($"apirest login {usuario} -> {(ok ? "token" : "401")}");
        if (!ok) return Results.Json(new { error = "usuario o clave incorrectos" }, statusCode: 401);
        // 24 random bytes give a 48-character lowercase hex token.
        string token = Convert.ToHexString(RandomNumberGenerator.GetBytes(24)).ToLowerInvariant();
        int segundos = m.GetProperty("segundosToken").GetInt32();
        // The token is valid until now plus segundosToken seconds from apirest.json.
        lock (Gate) Tokens[token] = DateTimeOffset.UtcNow.AddSeconds(segundos);
        // expira is the lifetime in seconds, not a point in time.
        return Results.Json(new { token, expira = segundos });
    }

    static IResult Mensajes(HttpRequest request, string body)
    {
        string auth = request.Headers.Authorization.ToString();
        // A missing or non-Bearer header gives an empty token, which is never issued and so fails
        // the lookup.
        string token = auth.StartsWith("Bearer ", StringComparison.OrdinalIgnoreCase) ? auth[7..].Trim() : "";
        bool vigente;
        // Valid only while the expiry is strictly later than now.
        lock (Gate) vigente = Tokens.TryGetValue(token, out var vence) && vence > DateTimeOffset.UtcNow;
        if (!vigente)
        {
            Log.Line("apirest mensajes -> 401");
            return Results.Json(new { error = "token invalido o vencido" }, statusCode: 401);
        }
        var o = Leer(body);
        // The body must be an object whose mensajes is an array; items in that array that are not
        // objects are skipped without an entry in the answer.
        if (o == null || o["mensajes"] is not JsonArray lista)
            return Results.Json(new { error = "solicitud sin mensajes" }, statusCode: 400);
        string origen = Campo(o, "origen");
        // largoMaximo only applies when origen is "SMS_CORTO".
        int largo = data!.Value.GetProperty("mensajeria").GetProperty("largoMaximo").GetInt32();
        var resultado = new JsonArray();
        foreach (var item in lista.OfType<JsonObject>())
        {
            string id = Campo(item, "identificador"), tel = Campo(item, "telefono"), texto = Campo(item, "mensaje");
            // The first failing check wins: the phone must be 8 to 15 ASCII digits, so
            // "+5491112345678" is refused for its '+'; then the text must not be empty; then, with
            // largoMaximo 160, a 161-character SMS_CORTO text is refused.
            string? motivo = tel.Length is < 8 or > 15 || !tel.All(char.IsAsciiDigit) ? "telefono invalido"
                : texto == "" ? "mensaje vacio"
                : origen == "SMS_CORTO" && texto.Length > largo ? $"mensaje de mas de {largo} caracteres"
                : null;
            resultado.Add(new JsonObject
            {
                ["identificador"] = id,
                ["telefono"] = tel,
                ["estado"] = motivo == null ? "ACEPTADO" : "RECHAZADO",
                ["detalle"] = motivo ?? "",
            });
        }
        Log.Line($"apirest mensajes {resultado.Count} -> {string.Join(",", resultado.Select(r => r!["estado"]))}");
        return Results.Json(new JsonObject { ["origen"] = origen, ["mensajes"] = resultado });
    }

    /// <summary>
    /// Same reading as Texto, but a null object gives "".
    /// </summary>
    static string Campo(JsonObject? o, string k) =>
        o?[k] is JsonValue v ? (v.TryGetValue(out string? s) ? s : v.ToJsonString()) : "";

    // The library writes these bodies with single-quoted names and values; they are read after
    // turning each quoted text, single- or double-quoted, into a JSON string.
    static JsonObject? Leer(string body)
    {
        var sb = new StringBuilder();
        // q holds the quote character that opened the current text, or '\0' outside any quoted
        // text.
        char q = '\0';
        for (int i = 0; i < body.Length; i++)
        {
            char c = body[i];
            if (q == '\0')
            {
                if (c is '\'' or '"') { q = c; sb.Append('"'); }
                else sb.Append(c);
            }
            else if (c == '\\' && i + 1 < body.Length) sb.Append(c).Append(body[++i]);
            else if (c == q) { q = '\0'; sb.Append('"'); }
            else if (c == '"') sb.Append("\\\"");
            else sb.Append(c);
        }
        // Text that still is not valid JSON, or is JSON but not an object, gives null.
        try { return JsonNode.Parse(sb.ToString()) as JsonObject; } catch (JsonException) { return null; }
    }
}
