// Stand-in for the tax authority's shipping-note services for meat (wsremcarne, RemCarneService),
// flour (wsremharina, RemHarinaService) and sugar (wsremazucar, RemAzucarService): the operations
// the proxies 001_WSAFIPFE/src/rcAFIPTest, rhAFIPTest and raAFIPTest call to generate a note,
// emit it (number and authorization code), look it up, ask for the last number issued and list
// the voucher types. The three share one flow and differ in namespace, path, login service name
// and the shape of their answers. Each call's authRequest must carry a token and sign issued by
// the stand-in login service for that service and the CUIT of that certificate. Notes, codes and
// numbers come from this process's own state; the voucher types from stubs/data/remitos.json.
using System.Globalization;
using System.Security.Cryptography;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

public sealed class Remitos : IStandInService
{
    enum Kind { Carne, Harina, Azucar }

    sealed record Service(Kind Kind, string Name, XNamespace Ns, string Path);

    static readonly Service[] Services =
    [
        new(Kind.Carne, "wsremcarne", "http://ar.gob.afip.wsremcarne/RemCarneService/", "/wsremcarne/RemCarneService"),
        new(Kind.Harina, "wsremharina", "http://ar.gob.afip.wsremharina/RemHarinaService/", "/wsremharina/RemHarinaService"),
        new(Kind.Azucar, "wsremazucar", "http://ar.gob.afip.wsremazucar/RemAzucarService/", "/wsremazucar/RemAzucarService"),
    ];

    const string PendienteEmision = "PENDIENTE_EMISION";
    const string Emitido = "EMITIDO";

    sealed class Note
    {
        public required long Cod { get; init; }
        public required long Cuit { get; init; }
        public required long IdReq { get; init; }
        public required int Tipo { get; init; }
        public required int PtoEmision { get; init; }
        public required XElement Remito { get; set; }
        public string Estado { get; set; } = PendienteEmision;
        public long Nro { get; set; }
        public long CodAutorizacion { get; set; }
        public DateTime FechaEmision { get; set; }
        public DateTime FechaVencimiento { get; set; }
    }

    static readonly object Gate = new();
    static readonly Dictionary<Kind, List<Note>> Notes = Services.ToDictionary(s => s.Kind, _ => new List<Note>());
    static readonly Dictionary<(Kind, long Cuit, int Tipo, int Pto), long> Last = new();
    static long nextCod = 100000;
    static JsonElement? tables;

    public IEnumerable<string> Paths => Services.Select(s => s.Path);

    public async Task<IResult> Handle(HttpRequest request, StandInData data)
    {
        var svc = Services.First(s => string.Equals(s.Path, request.Path.Value, StringComparison.OrdinalIgnoreCase));
        var q = await Soap.Read(request);
        if (q == null) return Soap.Fault(false, true, "Unable to read the SOAP request");
        var op = q.Operation;
        string name = op.Name.LocalName;
        if (name.EndsWith("Request", StringComparison.Ordinal)) name = name[..^"Request".Length];
        if (op.Name.Namespace != svc.Ns)
            return Soap.Fault(q.Is12, true, $"Unexpected element {op.Name}");
        lock (Gate) tables ??= JsonDocument.Parse(File.ReadAllText(Path.Combine(data.Folder, "remitos.json"))).RootElement.Clone();
        var table = tables.Value.GetProperty(svc.Name);

        if (name == "dummy")
            return Reply(q.Is12, svc, "dummyResponse", null,
                E("dummyReturn", E("appserver", "OK"), E("authserver", "OK"), E("dbserver", "OK")));

        var (cuit, error) = CheckAuth(svc, Soap.Child(op, "authRequest"));
        if (error != null)
        {
            Log.Line($"{svc.Name} {name} -> fault {error}");
            return Soap.Fault(q.Is12, true, error);
        }

        (string Return, object?[] Content)? answer = name switch
        {
            "generarRemito" => ("generarRemitoReturn", Generar(svc, table, op, cuit)),
            "emitirRemito" => ("emitirRemitoReturn", Emitir(svc, table, op, cuit)),
            "consultarRemito" => ("consultarRemitoReturn", Consultar(svc, op, cuit)),
            "consultarUltimoRemitoEmitido" when svc.Kind != Kind.Azucar => ("consultarUltimoRemitoReturn", Ultimo(svc, op, cuit)),
            "consultarTiposComprobante" => (svc.Kind == Kind.Harina ? "codigoDescripcionReturn" : "consultarTiposComprobanteReturn",
                TiposComprobante(svc, table)),
            _ => null,
        };
        if (answer == null)
            return Soap.Fault(q.Is12, true, $"Operacion no soportada: {name}");
        Log.Line($"{svc.Name} {name} cuit {cuit} -> {Summary(answer.Value.Content)}");
        return Reply(q.Is12, svc, name + "Response", answer.Value.Return, answer.Value.Content);
    }

    static IResult Reply(bool is12, Service svc, string response, string? returnName, params object?[] content) =>
        Soap.Reply(is12, new XElement(svc.Ns + response, returnName == null ? content : E(returnName, content)));

    /// <summary>An unqualified element, as the services' types write their members.</summary>
    static XElement E(string name, params object?[] content) => new(name, content);

    static string Summary(object?[] content)
    {
        var xs = content.OfType<XElement>().ToList();
        var err = xs.FirstOrDefault(x => x.Name.LocalName == "arrayErrores");
        if (err != null) return "errores " + string.Join(",", err.Descendants("codigo").Select(c => c.Value));
        return string.Join(" ", xs.Select(x => x.Name.LocalName));
    }

    /// <summary>Token and sign issued for this service, and the CUIT they represent.</summary>
    static (long Cuit, string? Error) CheckAuth(Service svc, XElement? auth)
    {
        string token = Soap.Text(auth, "token"), sign = Soap.Text(auth, "sign");
        if (token == "" || sign == "") return (0, "Token y sign son obligatorios");
        var t = Wsaa.Find(token, sign);
        if (t == null) return (0, "Token o sign invalidos");
        if (t.Expires <= DateTimeOffset.Now) return (0, "El token ha expirado");
        if (t.Service != svc.Name) return (0, $"El token no fue emitido para el servicio {svc.Name}");
        if (Long(auth, "cuitRepresentada") != t.Cuit) return (0, "La CUIT representada no esta incluida en el token");
        return (t.Cuit, null);
    }

    static long Long(XElement? p, string name) =>
        long.TryParse(Soap.Text(p, name), NumberStyles.Integer, CultureInfo.InvariantCulture, out var v) ? v : 0;

    static int Int(XElement? p, string name) => (int)Long(p, name);

    static bool Given(XElement? p, string name) => Soap.Child(p, name) != null;

    /// <summary>rc and rh take codigo as a short, ra as a long; both read a number.</summary>
    static XElement Errores(int code, string message) =>
        E("arrayErrores", E("codigoDescripcion", E("codigo", code), E("descripcion", message)));

    /// <summary>A refusal; answers whose type has no resultado ignore that element.</summary>
    static object?[] Error(int code, string message) => [E("resultado", "R"), Errores(code, message)];

    /// <summary>A copy with no namespaces and no attributes.</summary>
    static XElement Plain(XElement e) =>
        new(e.Name.LocalName,
            e.Nodes().Select<XNode, object?>(n => n is XElement c ? Plain(c) : n is XText t ? new XText(t.Value) : null));

    static bool ParseDate(string s, out DateTime d)
    {
        // xsd:date, perhaps with a zone offset after the day; the day written is the one meant.
        return DateTime.TryParseExact(s.Length >= 10 ? s[..10] : s, "yyyy-MM-dd", CultureInfo.InvariantCulture,
            DateTimeStyles.None, out d);
    }

    /// <summary>The three services write their dates as xsd:date.</summary>
    static string DateText(Service svc, DateTime d) => d.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture);

    static IEnumerable<JsonElement> Tipos(JsonElement table) => table.GetProperty("tiposComprobante").EnumerateArray();

    static object?[] TiposComprobante(Service svc, JsonElement table)
    {
        var items = Tipos(table).Select(t => E("codigoDescripcion",
            E("codigo", t.GetProperty("codigo").GetInt32()), E("descripcion", t.GetProperty("descripcion").GetString())));
        return [E(svc.Kind == Kind.Harina ? "arrayCodigoDescripcion" : "arrayTiposComprobante", items)];
    }

    // ---- generarRemito ----------------------------------------------------------------------

    static object?[] Generar(Service svc, JsonElement table, XElement op, long cuit)
    {
        var remito = Soap.Child(op, "remito");
        string idName = svc.Kind == Kind.Carne ? "idReq" : "idReqCliente";
        long idReq = Long(op, idName);
        if (remito == null) return Error(100, "El remito es obligatorio");
        remito = Plain(remito);

        int tipo = svc.Kind switch
        {
            Kind.Carne => Int(remito, "tipoComprobante"),
            Kind.Harina => Int(remito, "tipoCmp"),
            _ => Tipos(table).First().GetProperty("codigo").GetInt32(),
        };
        int pto = Int(remito, "puntoEmision");
        var mercaderias = Soap.Child(remito, svc.Kind == Kind.Harina ? "arrayMercaderia" : "arrayMercaderias")?.Elements().ToList() ?? [];

        if (!Tipos(table).Any(t => t.GetProperty("codigo").GetInt32() == tipo))
            return Error(101, $"El tipo de comprobante {tipo} no es valido. Consultar consultarTiposComprobante.");
        if (pto < 1 || pto > 99999)
            return Error(102, "El punto de emision debe estar entre 1 y 99999");
        if (mercaderias.Count == 0)
            return Error(103, "El remito debe informar al menos una mercaderia");
        for (int i = 0; i < mercaderias.Count; i++)
            if (Int(mercaderias[i], "orden") != i + 1)
                return Error(104, "Las mercaderias deben numerarse en orden correlativo desde 1");

        lock (Gate)
        {
            var notes = Notes[svc.Kind];
            if (idReq != 0 && notes.Any(n => n.Cuit == cuit && n.IdReq == idReq))
                return Error(105, $"El identificador de pedido {idReq} ya fue utilizado");
            var note = new Note { Cod = ++nextCod, Cuit = cuit, IdReq = idReq, Tipo = tipo, PtoEmision = pto, Remito = remito };
            notes.Add(note);
            return Result(svc, note);
        }
    }

    // ---- emitirRemito -----------------------------------------------------------------------

    static object?[] Emitir(Service svc, JsonElement table, XElement op, long cuit)
    {
        long cod;
        XElement? viaje = null;
        string fecha;
        if (svc.Kind == Kind.Azucar)
        {
            var req = Soap.Child(op, "emitirRemito");
            cod = Long(req, "codigoRemito");
            fecha = Soap.Text(req, "fechaInicioViaje");
        }
        else
        {
            cod = Long(op, "codRemito");
            viaje = Soap.Child(op, "viaje");
            if (viaje == null) return Error(110, "Los datos del viaje son obligatorios para emitir el remito");
            viaje = Plain(viaje);
            fecha = Soap.Text(viaje, "fechaInicioViaje");
        }
        if (!ParseDate(fecha, out var inicio))
            return Error(111, "La fecha de inicio del viaje es obligatoria");
        if (inicio < DateTime.Today)
            return Error(112, "La fecha de inicio del viaje no puede ser anterior a la fecha actual");

        lock (Gate)
        {
            var note = Notes[svc.Kind].FirstOrDefault(n => n.Cod == cod && n.Cuit == cuit);
            if (note == null) return Error(113, $"No existe el remito {cod} para la CUIT {cuit}");
            if (note.Estado != PendienteEmision)
                return Error(114, $"El remito {cod} esta en estado {note.Estado}; solo puede emitirse en estado {PendienteEmision}");
            if (viaje != null)
            {
                note.Remito.Element("viaje")?.Remove();
                note.Remito.Add(viaje);
            }
            var key = (svc.Kind, cuit, note.Tipo, note.PtoEmision);
            Last.TryGetValue(key, out long last);
            Last[key] = note.Nro = last + 1;
            note.CodAutorizacion = NewCode();
            note.FechaEmision = DateTime.Now;
            note.FechaVencimiento = inicio.AddDays(table.GetProperty("diasVigencia").GetInt32());
            note.Estado = Emitido;
            return Result(svc, note);
        }
    }

    static long NewCode() =>
        RandomNumberGenerator.GetInt32(1, 10) * 10_000_000_000_000L
        + RandomNumberGenerator.GetInt32(0, 1_000_000) * 10_000_000L
        + RandomNumberGenerator.GetInt32(0, 10_000_000);

    /// <summary>What generarRemito and emitirRemito answer for a note.</summary>
    static object?[] Result(Service svc, Note n) => svc.Kind switch
    {
        Kind.Carne => [E("codRemito", n.Cod), E("resultado", "A"), n.Nro > 0 ? DatosEmision(svc, n, "datosEmision") : null],
        Kind.Harina => [Output(svc, n), E("resultado", "A")],
        _ => [E("resultado", "A"), E("remitoDatosAutorizacion", E("codigoRemito", n.Cod),
                n.Nro > 0 ? new object[] { E("nroComprobante", n.Nro), E("idTipoComprobante", n.Tipo),
                    E("codigoAutorizacion", n.CodAutorizacion), E("fechaEmision", DateText(svc, n.FechaEmision)),
                    E("fechaVencimiento", DateText(svc, n.FechaVencimiento)) } : null,
                E("estado", n.Estado))],
    };

    static XElement DatosEmision(Service svc, Note n, string name) =>
        E(name, E("nroRemito", n.Nro), E("codAutorizacion", n.CodAutorizacion),
            E("fechaEmision", DateText(svc, n.FechaEmision)), E("fechaVencimiento", DateText(svc, n.FechaVencimiento)));

    /// <summary>The note as a query answers it: rc RemitoType, rh RemitoOutputType, ra RemitoOutputType.</summary>
    static XElement Output(Service svc, Note n)
    {
        switch (svc.Kind)
        {
            case Kind.Carne:
                return E("remito", E("codRemito", n.Cod), n.Remito.Elements().Where(x => x.Name.LocalName != "codRemito").Select(Plain),
                    E("estado", n.Estado), n.Nro > 0 ? DatosEmision(svc, n, "datosEmision") : null);
            case Kind.Harina:
                return E("remitoOutput", E("codRemito", n.Cod), E("idReqCliente", n.IdReq), E("cuitEmisor", n.Cuit),
                    new XElement(Plain(n.Remito)) { Name = "remito" },
                    n.Nro > 0 ? DatosEmision(svc, n, "datosAutAFIP") : null, E("estadoRemito", n.Estado));
            default:
                var fields = n.Remito.Elements().Select(Plain).ToList();
                foreach (var m in fields.Where(x => x.Name.LocalName == "arrayMercaderias").Elements())
                    m.Element("cantidad")?.ReplaceWith(new XElement("cantidadEnviada", m.Element("cantidad")!.Value));
                return E("remito", E("codRemito", n.Cod), E("idRequest", n.IdReq), E("estado", n.Estado), E("cuitEmisor", n.Cuit),
                    fields,
                    n.Nro > 0 ? E("datosAutorizacion", E("nroComprobante", n.Nro), E("idTipoComprobante", n.Tipo),
                        E("codigoAutorizacion", n.CodAutorizacion), E("fechaEmision", DateText(svc, n.FechaEmision)),
                        E("fechaVencimiento", DateText(svc, n.FechaVencimiento))) : null);
        }
    }

    // ---- consultarRemito / consultarUltimoRemitoEmitido -----------------------------------------

    static object?[] Consultar(Service svc, XElement op, long cuit)
    {
        long emisor = Given(op, "cuitEmisor") ? Long(op, "cuitEmisor") : cuit;
        string idName = svc.Kind == Kind.Carne ? "idReq" : "idReqCliente";
        Func<Note, bool>? match = null;
        if (Given(op, "codRemito"))
        {
            long cod = Long(op, "codRemito");
            match = n => n.Cod == cod;
        }
        else if (Given(op, "nroComprobante") && Given(op, "puntoEmision") && Given(op, "tipoComprobante"))
        {
            long nro = Long(op, "nroComprobante");
            int pto = Int(op, "puntoEmision"), tipo = Int(op, "tipoComprobante");
            match = n => n.Cuit == emisor && n.Nro == nro && n.PtoEmision == pto && n.Tipo == tipo;
        }
        else if (Given(op, idName))
        {
            long id = Long(op, idName);
            match = n => n.Cuit == emisor && n.IdReq == id;
        }
        if (match == null)
            return Error(120, "Debe informar el codigo de remito, el identificador de pedido o tipo, punto de emision y numero");
        lock (Gate)
        {
            var note = Notes[svc.Kind].FirstOrDefault(n => match(n) && n.Cuit == cuit);
            if (note == null) return Error(121, "No existe un remito para los datos informados");
            return Consulta(svc, note);
        }
    }

    static object?[] Consulta(Service svc, Note n) => svc.Kind switch
    {
        Kind.Carne => [E("idReq", n.IdReq), Output(svc, n)],
        Kind.Harina => [Output(svc, n)],
        _ => [E("resultado", "A"), Output(svc, n)],
    };

    static object?[] Ultimo(Service svc, XElement op, long cuit)
    {
        int tipo = Int(op, "tipoComprobante"), pto = Int(op, "puntoEmision");
        lock (Gate)
        {
            var note = Notes[svc.Kind].Where(n => n.Cuit == cuit && n.Tipo == tipo && n.PtoEmision == pto && n.Nro > 0)
                .MaxBy(n => n.Nro);
            // No note issued yet for this type and point of issue: an answer with no note.
            return note == null ? [] : Consulta(svc, note);
        }
    }
}
