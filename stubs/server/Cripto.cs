// Stand-in for the crypto exchange's REST API at api.binance.com (mapped to 127.0.0.1 by
// stubs/start), answering the GET calls valrolio.crptMetodo makes (001_WSAFIPFE/src/valrolio.crptMetodoEpson.vb):
// - /api/v3/ticker/price?symbol=XY: the last price of a symbol (public);
// - /api/v3/exchangeInfo: the symbols traded, with their base and quote assets (public);
// - /api/v3/account?timestamp=..&signature=..: the balances of the account whose API key comes in
//   the X-MBX-APIKEY header (signed). The signature must be the lower- or upper-case hex
//   HMAC-SHA256, keyed with that account's secret, of the query string without the signature
//   parameter, and the millisecond timestamp must fall within recvWindow (default from the data
//   file) before the server's clock and at most one second after it.
// Symbols, prices and the test accounts come from stubs/data/cripto.json. Errors carry the
// exchange's JSON form {"code":..,"msg":..} and HTTP status.
using System.Globalization;
using System.Security.Cryptography;
using System.Text;
using System.Text.Json;

namespace StandIn;

public sealed class Cripto : IStandInService, IStandInMethods
{
    static JsonElement? data;

    public IEnumerable<string> Paths => ["/api/v3/ticker/price", "/api/v3/exchangeInfo", "/api/v3/account"];
    public IEnumerable<string> Methods => ["GET"];

    public Task<IResult> Handle(HttpRequest request, StandInData d)
    {
        data ??= JsonDocument.Parse(File.ReadAllText(Path.Combine(d.Folder, "cripto.json"))).RootElement.Clone();
        var simbolos = data.Value.GetProperty("simbolos").EnumerateArray().ToList();
        string path = request.Path.Value ?? "";
        IResult res;
        if (path == "/api/v3/ticker/price")
        {
            string symbol = request.Query["symbol"].ToString();
            if (symbol == "")
                res = Results.Json(simbolos.Select(s => new { symbol = Txt(s, "symbol"), price = Txt(s, "price") }));
            else
            {
                var s = simbolos.FirstOrDefault(x => Txt(x, "symbol") == symbol);
                res = s.ValueKind == JsonValueKind.Undefined ? Error(-1121, "Invalid symbol.", 400)
                    : Results.Json(new { symbol, price = Txt(s, "price") });
            }
        }
        else if (path == "/api/v3/exchangeInfo")
        {
            res = Results.Json(new
            {
                timezone = "UTC",
                serverTime = Ahora(),
                symbols = simbolos.Select(s => new
                {
                    symbol = Txt(s, "symbol"),
                    status = "TRADING",
                    baseAsset = Txt(s, "baseAsset"),
                    quoteAsset = Txt(s, "quoteAsset"),
                }),
            });
        }
        else res = Cuenta(request);
        Log.Line($"cripto {path}{request.QueryString.Value} -> {res switch { IStatusCodeHttpResult r => r.StatusCode ?? 200, _ => 200 }}");
        return Task.FromResult(res);
    }

    static IResult Cuenta(HttpRequest request)
    {
        string apiKey = request.Headers["X-MBX-APIKEY"].ToString();
        if (apiKey == "") return Error(-2014, "API-key format invalid.", 401);
        var cuenta = data!.Value.GetProperty("cuentas").EnumerateArray().FirstOrDefault(c => Txt(c, "apiKey") == apiKey);
        if (cuenta.ValueKind == JsonValueKind.Undefined) return Error(-2015, "Invalid API-key, IP, or permissions for action.", 401);

        string query = (request.QueryString.Value ?? "").TrimStart('?');
        var partes = query.Split('&', StringSplitOptions.RemoveEmptyEntries);
        string? firma = partes.Where(p => p.StartsWith("signature=")).Select(p => p["signature=".Length..]).FirstOrDefault();
        if (string.IsNullOrEmpty(firma))
            return Error(-1102, "Mandatory parameter 'signature' was not sent, was empty/null, or malformed.", 400);
        string timestampTxt = request.Query["timestamp"].ToString();
        if (!long.TryParse(timestampTxt, NumberStyles.None, CultureInfo.InvariantCulture, out long timestamp))
            return Error(-1102, "Mandatory parameter 'timestamp' was not sent, was empty/null, or malformed.", 400);
        long ventana = data.Value.GetProperty("recvWindow").GetInt64();
        if (request.Query["recvWindow"].ToString() is string rw && rw != ""
            && (!long.TryParse(rw, NumberStyles.None, CultureInfo.InvariantCulture, out ventana) || ventana > 60000))
            return Error(-1131, "recvWindow must be less than 60000", 400);

        string firmado = string.Join('&', partes.Where(p => !p.StartsWith("signature=")));
        byte[] esperada = HMACSHA256.HashData(Encoding.UTF8.GetBytes(Txt(cuenta, "secret")), Encoding.UTF8.GetBytes(firmado));
        byte[] recibida;
        try { recibida = Convert.FromHexString(firma); } catch (FormatException) { recibida = []; }
        if (!CryptographicOperations.FixedTimeEquals(esperada, recibida))
            return Error(-1022, "Signature for this request is not valid.", 400);

        long ahora = Ahora();
        if (timestamp < ahora - ventana || timestamp > ahora + 1000)
            return Error(-1021, "Timestamp for this request is outside of the recvWindow.", 400);

        return Results.Json(new
        {
            canTrade = true,
            canWithdraw = true,
            canDeposit = true,
            updateTime = ahora,
            accountType = "SPOT",
            balances = cuenta.GetProperty("balances").EnumerateArray()
                .Select(b => new { asset = Txt(b, "asset"), free = Txt(b, "free"), locked = Txt(b, "locked") }),
            permissions = new[] { "SPOT" },
        });
    }

    static long Ahora() => DateTimeOffset.UtcNow.ToUnixTimeMilliseconds();

    static string Txt(JsonElement e, string k) => e.TryGetProperty(k, out var v) ? v.GetString() ?? "" : "";

    static IResult Error(int code, string msg, int status) => Results.Json(new { code, msg }, statusCode: status);
}
