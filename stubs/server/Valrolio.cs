// Stand-in for the valrolio SOAP service (NoneBinding, namespace
// http://localhost:8000/valrolio/servicio/call/soap, document/literal wrapped): the operations that
// valrolio's test proxy 001_WSAFIPFE/src/wtestvalrolio/Reference.vb (NoneService) is called with by
// mdIniciarConexion, mdIniciarConexion3, prueba and prueba2. The answers are JSON texts, as the
// callers read them. The accounts (the two keys a caller gives to valrolio.iniciar) and the MariaDB
// connection each is handed come from stubs/data/valrolio.json; stubs/mariadb makes that database.
// - iniciarconexion3(cusuario, cdatos): cdatos is the base64 MD5 of the second key; answers
//   resultado "ok" with servidor, puerto, base, usuario, clave and a fresh token and id, else
//   resultado "error" with resultadovalor.
// - abrirconexion(cusuario, cdatos): the two keys as given; resultadovalor is the server.
// - abrirconexion3(cusuario, cdatos): cdatos is a text encrypted with AES-CBC, key and IV the first
//   key padded with "x" to 16 bytes; resultadovalor is that text read back.
// - miacceso(a, b): the sum, as text.
using System.Security.Cryptography;
using System.Text;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

public sealed class Valrolio : IStandInService
{
    static readonly XNamespace N = "http://localhost:8000/valrolio/servicio/call/soap";
    static JsonElement? table;
    /// <summary>The id of the last connection handed out by iniciarconexion3.</summary>
    static int lastId;
    static readonly object Gate = new();

    public IEnumerable<string> Paths => ["/valrolio/servicio/call/soap"];

    public async Task<IResult> Handle(HttpRequest request, StandInData data)
    {
        var q = await Soap.Read(request);
        if (q == null) return Soap.Fault(false, true, "Server was unable to read request.");
        var op = q.Operation;
        string name = op.Name.LocalName;
        if (!string.IsNullOrEmpty(q.Action) && q.Action != N.NamespaceName + name)
            return Soap.Fault(q.Is12, true, $"Server did not recognize the value of HTTP Header SOAPAction: {q.Action}.");
        string usuario = Soap.Text(op, "cusuario"), datos = Soap.Text(op, "cdatos");
        (string element, string? answer) = op.Name.Namespace != N ? ("", null) : name switch
        {
            "iniciarconexion3" => ("resultado", IniciarConexion3(data, usuario, datos)),
            "abrirconexion" => ("resulto", AbrirConexion(data, usuario, datos)),
            "abrirconexion3" => ("resulto", AbrirConexion3(data, usuario, datos)),
            "miacceso" => ("resulto", Sum(op)),
            _ => ("", null),
        };
        if (answer == null)
            return Soap.Fault(q.Is12, true, $"Server did not recognize the value of HTTP Header SOAPAction: {q.Action ?? name}.");
        Log.Line($"valrolio {name} {usuario} -> {(answer.Contains("\"error\"") ? "error" : "ok")}");
        return Soap.Reply(q.Is12, new XElement(N + (name + "Response"), new XElement(N + element, answer)));
    }

    static string Json(params (string Key, string Value)[] fields) =>
        JsonSerializer.Serialize(fields.ToDictionary(f => f.Key, f => f.Value));

    static string Error(string message) => Json(("resultado", "error"), ("resultadovalor", message));

    static JsonElement? Account(StandInData data, string usuario)
    {
        lock (Gate)
            table ??= JsonDocument.Parse(File.ReadAllText(Path.Combine(data.Folder, "valrolio.json"))).RootElement.Clone();
        foreach (var c in table.Value.GetProperty("cuentas").EnumerateArray())
            if (c.GetProperty("usuario").GetString() == usuario) return c;
        return null;
    }

    static string S(JsonElement e, string name) =>
        e.GetProperty(name).ValueKind == JsonValueKind.String ? e.GetProperty(name).GetString()! : e.GetProperty(name).GetRawText();

    static string IniciarConexion3(StandInData data, string usuario, string hash)
    {
        if (usuario == "") return Error("usuario no informado");
        var c = Account(data, usuario);
        if (c == null) return Error("usuario inexistente");
        string esperado = Convert.ToBase64String(MD5.HashData(Encoding.UTF8.GetBytes(S(c.Value, "clave"))));
        if (hash != esperado) return Error("clave incorrecta");
        var sql = c.Value.GetProperty("sql");
        string token = Convert.ToHexString(RandomNumberGenerator.GetBytes(16)).ToLowerInvariant();
        int id = Interlocked.Increment(ref lastId);
        return Json(("resultado", "ok"), ("servidor", S(sql, "servidor")), ("puerto", S(sql, "puerto")),
            ("base", S(sql, "base")), ("usuario", S(sql, "usuario")), ("clave", S(sql, "clave")),
            ("token", token), ("id", id.ToString()));
    }

    static string AbrirConexion(StandInData data, string usuario, string clave)
    {
        var c = Account(data, usuario);
        if (c == null) return Error("usuario inexistente");
        if (clave != S(c.Value, "clave")) return Error("clave incorrecta");
        return Json(("resultado", "ok"), ("resultadovalor", S(c.Value.GetProperty("sql"), "servidor")));
    }

    static string AbrirConexion3(StandInData data, string usuario, string cifrado)
    {
        if (Account(data, usuario) == null) return Error("usuario inexistente");
        try
        {
            using var aes = Aes.Create();
            var key = Encoding.ASCII.GetBytes(usuario.Trim().PadRight(16, 'x'));
            aes.Key = key;
            var plain = aes.DecryptCbc(Convert.FromBase64String(cifrado), key);
            return Json(("resultado", "ok"), ("resultadovalor", Encoding.UTF8.GetString(plain)));
        }
        catch (Exception e) when (e is FormatException or CryptographicException)
        {
            return Error("datos ilegibles");
        }
    }

    static string? Sum(XElement op) =>
        long.TryParse(Soap.Text(op, "a"), out var a) && long.TryParse(Soap.Text(op, "b"), out var b)
            ? (a + b).ToString() : null;
}
