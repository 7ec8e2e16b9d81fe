// Stand-in for SENASA's agrochemical traceability REST API (AGROTRAZA) that pami.senasaEjecutar
// calls in test mode (001_WSAFIPFE/src/pami.senasaEjecutar.vb: the test address test.senasa.gov.ar/agrotraza/src/api
// plus URLMETODO, the PARAMETROS in the query, the DATOS of a POST form-encoded, JSON back). Every
// call carries the query parameters authUser and authPass of a user of the "agrotraza" part of
// stubs/data/trazabilidad.json (else 401) and userTaxId, the CUIT that user acts for (else 403).
// Resource /movimientos: POST registers a movement of a product (datos gtin, lote, cantidad,
// cuitDestino, fecha dd/MM/yyyy) from userTaxId and answers it with its id (rule breaks: 400 with
// the list of errores); GET lists the movements userTaxId sent or receives, with lote as a filter.
// Movements live in this process's memory.
using System.Globalization;
using System.Text.Json;
using System.Text.Json.Nodes;

namespace StandIn;

public sealed class Agrotraza : IStandInService, IStandInMethods
{
    const string Raiz = "/agrotraza/src/api";
    static readonly List<JsonObject> Movimientos = new();
    static int ultimoId = 300_000;

    public IEnumerable<string> Paths => [Raiz + "/{recurso}"];
    public IEnumerable<string> Methods => ["GET", "POST"];

    public async Task<IResult> Handle(HttpRequest request, StandInData d)
    {
        Trazabilidad.Cargar(d);
        var q = request.Query;
        string recurso = request.Path.Value![(Raiz.Length + 1)..], cuit = q["userTaxId"].ToString();
        var usuario = Trazabilidad.Data.GetProperty("agrotraza").GetProperty("usuarios").EnumerateArray().FirstOrDefault(u =>
            u.GetProperty("authUser").GetString() == q["authUser"].ToString() && u.GetProperty("authPass").GetString() == q["authPass"].ToString());
        IResult res;
        if (usuario.ValueKind != JsonValueKind.Object) res = Results.Json(new { error = "usuario o clave invalidos" }, statusCode: 401);
        else if (usuario.GetProperty("cuit").GetString() != cuit) res = Results.Json(new { error = $"el usuario no opera para el CUIT {cuit}" }, statusCode: 403);
        else if (recurso != "movimientos") res = Results.Json(new { error = $"recurso desconocido: {recurso}" }, statusCode: 404);
        else if (request.Method == "GET")
            lock (Movimientos)
            {
                var lista = Movimientos.Where(m => ((string?)m["cuitOrigen"] == cuit || (string?)m["cuitDestino"] == cuit)
                    && (q["lote"].ToString() == "" || (string?)m["lote"] == q["lote"].ToString())).Select(m => m.DeepClone()).ToArray();
                res = Results.Json(new JsonObject { ["userTaxId"] = cuit, ["cantidad"] = lista.Length, ["movimientos"] = new JsonArray(lista) });
            }
        else res = Registrar(cuit, request.HasFormContentType ? await request.ReadFormAsync() : FormCollection.Empty);
        Log.Line($"agrotraza {request.Method} {recurso} {cuit} -> {((IStatusCodeHttpResult)res).StatusCode ?? 200}");
        return res;
    }

    static IResult Registrar(string cuit, IFormCollection datos)
    {
        var errores = new List<string>();
        string gtin = datos["gtin"].ToString(), destino = datos["cuitDestino"].ToString();
        var producto = Trazabilidad.Data.GetProperty("agrotraza").GetProperty("productos").EnumerateArray()
            .FirstOrDefault(p => p.GetProperty("gtin").GetString() == gtin);
        if (producto.ValueKind != JsonValueKind.Object) errores.Add($"producto {gtin} inexistente");
        if (datos["lote"].ToString() == "") errores.Add("falta el lote");
        if (!decimal.TryParse(datos["cantidad"], NumberStyles.Number, CultureInfo.InvariantCulture, out var cantidad) || cantidad <= 0)
            errores.Add("cantidad invalida");
        if (destino.Length != 11 || !destino.All(char.IsDigit) || destino == cuit) errores.Add($"CUIT destino {destino} invalido");
        if (!Trazabilidad.Fecha(datos["fecha"].ToString())) errores.Add("fecha invalida");
        if (errores.Count > 0) return Results.Json(new { errores }, statusCode: 400);
        lock (Movimientos)
        {
            var m = new JsonObject
            {
                ["id"] = ++ultimoId, ["gtin"] = gtin, ["producto"] = producto.GetProperty("nombre").GetString(),
                ["lote"] = datos["lote"].ToString(), ["cantidad"] = cantidad, ["cuitOrigen"] = cuit, ["cuitDestino"] = destino,
                ["fecha"] = datos["fecha"].ToString(), ["estado"] = "REGISTRADO",
            };
            Movimientos.Add(m);
            return Results.Json(m.DeepClone(), statusCode: 201);
        }
    }
}
