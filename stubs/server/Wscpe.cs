// Stand-in for the tax authority's electronic waybill service wscpe, first generation
// (namespace https://serviciosjava.afip.gob.ar/wscpe/, document/literal wrapped, answered on
// fwshomo's /wscpe/services/soap): the operations the proxy 002_WSAFIPFEC/src/CPETest sends for
// a truck waybill: consultarUltNroOrden, autorizarCPEAutomotor, consultarCPEAutomotor,
// confirmarArriboCPE, desvioCPEAutomotor, anularCPE and the list consultarProvincias.
// Each call's auth must carry a token and sign issued by the stand-in login service for "wscpe"
// and that certificate's CUIT. Waybills live in this process's memory and follow one state
// machine: authorized AC (active) -> CF (arrival confirmed by the destination) or AN (annulled
// by the issuer); a diversion keeps AC and changes the destination. Lookup lists (provinces,
// grain types) come from wscpe.json.
using System.Globalization;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

public sealed class Wscpe : IStandInService
{
    static readonly XNamespace N = "https://serviciosjava.afip.gob.ar/wscpe/";
    const string Service = "wscpe";
    const short TipoAutomotor = 74;

    sealed class CartaPorte
    {
        public long Emisor;
        public short Tipo;
        public int Sucursal;
        public long NroOrden, Ctg;
        public string Estado = "AC";
        public DateTime Emision, InicioEstado, Vencimiento;
        public long? AnulacionMotivo;
        public string? AnulacionObservaciones;
        public required XElement Solicitud;   // the authorization request, destination and transport updated by a diversion
    }

    static readonly object Gate = new();
    static readonly Dictionary<(long Cuit, int Sucursal, short Tipo), long> Last = new();
    static readonly Dictionary<long, CartaPorte> ByCtg = new();
    static long nextCtg = 10_100_000_000;
    static JsonElement? lists;

    public IEnumerable<string> Paths => ["/wscpe/services/soap"];

    public async Task<IResult> Handle(HttpRequest request, StandInData data)
    {
        var q = await Soap.Read(request);
        if (q == null) return Soap.Fault(false, true, "No se ha podido interpretar el mensaje SOAP");
        var op = q.Operation;
        string req = op.Name.LocalName;
        string name = req.EndsWith("Req") ? char.ToLowerInvariant(req[0]) + req[1..^3] : req;
        if (op.Name.Namespace != N || (!string.IsNullOrEmpty(q.Action) && q.Action != N.NamespaceName + name))
            return Soap.Fault(q.Is12, true, $"Operación desconocida: {q.Action ?? req}");
        lock (Gate)
            lists ??= JsonDocument.Parse(File.ReadAllText(Path.Combine(data.Folder, "wscpe.json"))).RootElement.Clone();
        var s = Soap.Child(op, "solicitud");
        object?[]? result = name switch
        {
            "consultarUltNroOrden" => WithAuth(op, cuit => UltNroOrden(s, cuit)),
            "autorizarCPEAutomotor" => WithAuth(op, cuit => Autorizar(s, cuit)),
            "consultarCPEAutomotor" => WithAuth(op, cuit => Consultar(s, cuit)),
            "confirmarArriboCPE" => WithAuth(op, cuit => ConfirmarArribo(s, cuit)),
            "desvioCPEAutomotor" => WithAuth(op, cuit => Desvio(s, cuit)),
            "anularCPE" => WithAuth(op, cuit => Anular(s, cuit)),
            "consultarProvincias" => WithAuth(op, _ => [List("provincias").Select(p => E("provincia", E("codigo", p.Codigo), E("descripcion", p.Descripcion)))]),
            _ => null,
        };
        if (result == null) return Soap.Fault(q.Is12, true, $"Operación desconocida: {name}");
        var errors = result.OfType<XElement>().FirstOrDefault(e => e.Name.LocalName == "errores");
        Log.Line($"wscpe {name} -> " + (errors != null ? "errores " + string.Join(",", errors.Descendants("codigo").Select(c => c.Value)) : "ok"));
        return Soap.Reply(q.Is12, new XElement(N + (req.EndsWith("Req") ? req[..^3] + "Resp" : req + "Response"),
            E("respuesta", result, E("metadata", E("servidor", "standin"), E("fechaHora", Time(DateTime.Now))))));
    }

    static XElement E(string name, params object?[] content) => new(name, content);

    static object?[] Error(string code, string text) => [E("errores", E("error", E("codigo", code), E("descripcion", text)))];

    static string Time(DateTime d) => d.ToString("yyyy-MM-dd'T'HH:mm:sszzz", CultureInfo.InvariantCulture);

    static long Long(XElement? p, string name) =>
        long.TryParse(Soap.Text(p, name), NumberStyles.Integer, CultureInfo.InvariantCulture, out var v) ? v : 0;

    static bool Bool(XElement? p, string name) => Soap.Text(p, name) is "true" or "1";

    static IEnumerable<(string Codigo, string Descripcion)> List(string name) =>
        lists!.Value.GetProperty(name).EnumerateArray()
            .Select(e => (e.GetProperty("codigo").GetRawText().Trim('"'), e.GetProperty("descripcion").GetString()!));

    static bool Listed(string list, long code) =>
        List(list).Any(x => x.Codigo == code.ToString(CultureInfo.InvariantCulture));

    /// <summary>Checks auth; a failure is answered as errores, as the service does.</summary>
    static object?[] WithAuth(XElement op, Func<long, object?[]> body)
    {
        var a = Soap.Child(op, "auth");
        string token = Soap.Text(a, "token"), sign = Soap.Text(a, "sign");
        var t = token == "" || sign == "" ? null : Wsaa.Find(token, sign);
        if (t == null) return Error("1", "Token y sign no válidos");
        if (t.Expires <= DateTimeOffset.Now) return Error("2", "El token ha expirado");
        if (t.Service != Service) return Error("3", $"El token no fue emitido para el servicio {Service}");
        if (Long(a, "cuitRepresentada") != t.Cuit) return Error("4", "La CUIT representada no es la del token");
        return body(t.Cuit);
    }

    static object?[] UltNroOrden(XElement? s, long cuit)
    {
        short tipo = (short)Long(s, "tipoCPE");
        if (tipo != TipoAutomotor) return Error("1010", "tipoCPE no válido");
        Last.TryGetValue((cuit, (int)Long(s, "sucursal"), tipo), out long last);
        return [E("nroOrden", last)];
    }

    static object?[] Autorizar(XElement? s, long cuit)
    {
        var cab = Soap.Child(s, "cabecera");
        var origen = Soap.Child(s, "origen");
        var carga = Soap.Child(s, "datosCarga");
        var destino = Soap.Child(s, "destino");
        var transporte = Soap.Child(s, "transporte");
        short tipo = (short)Long(cab, "tipoCP");
        int sucursal = (int)Long(cab, "sucursal");
        long nro = Long(cab, "nroOrden");
        var origenUbic = Soap.Child(origen, "operador") ?? Soap.Child(origen, "productor");
        DateTime.TryParse(Soap.Text(transporte, "fechaHoraPartida"), CultureInfo.InvariantCulture, DateTimeStyles.None, out var partida);

        var errs = new List<(string, string)>();
        if (cab == null || tipo != TipoAutomotor) errs.Add(("1010", "cabecera.tipoCP debe ser 74 (automotor)"));
        if (cab != null && Long(cab, "cuitSolicitante") != cuit) errs.Add(("1011", "cuitSolicitante debe ser la CUIT representada"));
        Last.TryGetValue((cuit, sucursal, tipo), out long last);
        if (cab != null && nro != last + 1) errs.Add(("1012", $"nroOrden debe ser el siguiente al último autorizado ({last + 1})"));
        if (origenUbic == null || !Listed("provincias", Long(origenUbic, "codProvincia")))
            errs.Add(("1020", "origen: codProvincia no válido"));
        if (carga == null || !Listed("granos", Long(carga, "codGrano"))) errs.Add(("1030", "datosCarga.codGrano no válido"));
        else if (Long(carga, "pesoBruto") <= Long(carga, "pesoTara")) errs.Add(("1031", "pesoBruto debe superar a pesoTara"));
        if (destino == null || Long(destino, "cuit") == 0 || !Listed("provincias", Long(destino, "codProvincia")))
            errs.Add(("1040", "destino: cuit y codProvincia son obligatorios y válidos"));
        if (Long(Soap.Child(s, "destinatario"), "cuit") == 0) errs.Add(("1041", "destinatario.cuit es obligatorio"));
        if (transporte == null || Long(transporte, "cuitTransportista") == 0 || Soap.Text(transporte, "dominio") == "")
            errs.Add(("1050", "transporte: cuitTransportista y dominio son obligatorios"));
        else if (partida == default || Long(transporte, "kmRecorrer") <= 0)
            errs.Add(("1051", "transporte: fechaHoraPartida y kmRecorrer son obligatorios"));
        if (errs.Count > 0) return [E("errores", errs.Select(e => E("error", E("codigo", e.Item1), E("descripcion", e.Item2))))];

        var now = DateTime.Now;
        var cp = new CartaPorte
        {
            Emisor = cuit, Tipo = tipo, Sucursal = sucursal, NroOrden = nro, Ctg = nextCtg++,
            Emision = now, InicioEstado = now,
            // Valid for the trip: one day every 500 km started, from the departure.
            Vencimiento = partida.AddDays(1 + (Long(transporte, "kmRecorrer") - 1) / 500),
            Solicitud = new XElement(s!),
        };
        Last[(cuit, sucursal, tipo)] = nro;
        ByCtg[cp.Ctg] = cp;
        return Detalle(cp);
    }

    /// <summary>The waybill by its CTG, or by type, branch and order number of its issuer (the
    /// request's cuitSolicitante, else the represented CUIT).</summary>
    static CartaPorte? Find(XElement? s, long cuit)
    {
        long ctg = Long(s, "nroCTG");
        if (ctg != 0) return ByCtg.GetValueOrDefault(ctg);
        var c = Soap.Child(s, "cartaPorte");
        long emisor = Long(s, "cuitSolicitante") is long pedido and not 0 ? pedido : cuit;
        return ByCtg.Values.FirstOrDefault(x => x.Emisor == emisor && x.Tipo == Long(c, "tipoCPE")
            && x.Sucursal == Long(c, "sucursal") && x.NroOrden == Long(c, "nroOrden"));
    }

    static long Destino(CartaPorte cp) => Long(Soap.Child(cp.Solicitud, "destino"), "cuit");
    static long Destinatario(CartaPorte cp) => Long(Soap.Child(cp.Solicitud, "destinatario"), "cuit");

    static object?[] Consultar(XElement? s, long cuit)
    {
        var cp = Find(s, cuit);
        if (cp == null) return Error("2000", "No existe la carta de porte solicitada");
        if (cuit != cp.Emisor && cuit != Destino(cp) && cuit != Destinatario(cp)
            && cuit != Long(Soap.Child(cp.Solicitud, "transporte"), "cuitTransportista"))
            return Error("2001", "La CUIT representada no interviene en la carta de porte");
        return Detalle(cp);
    }

    static object?[] ConfirmarArribo(XElement? s, long cuit)
    {
        var cp = Find(s, cuit);
        if (cp == null) return Error("2000", "No existe la carta de porte solicitada");
        if (cuit != Destino(cp) && cuit != Destinatario(cp))
            return Error("3001", "Solo el destino o el destinatario pueden confirmar el arribo");
        if (cp.Estado != "AC") return Error("3002", $"La carta de porte no está activa (estado {cp.Estado})");
        if (DateTime.Now > cp.Vencimiento) return Error("3003", "La carta de porte está vencida");
        Move(cp, "CF");
        return Cabecera(cp);
    }

    static object?[] Desvio(XElement? s, long cuit)
    {
        var cp = Find(s, cuit);
        if (cp == null) return Error("2000", "No existe la carta de porte solicitada");
        if (cuit != cp.Emisor && cuit != Destino(cp))
            return Error("4001", "Solo el emisor o el destino pueden desviar la carta de porte");
        if (cp.Estado != "AC") return Error("3002", $"La carta de porte no está activa (estado {cp.Estado})");
        var destino = Soap.Child(s, "destino");
        if (destino == null || Long(destino, "cuit") == 0 || !Listed("provincias", Long(destino, "codProvincia")))
            return Error("1040", "destino: cuit y codProvincia son obligatorios y válidos");
        var old = Soap.Child(cp.Solicitud, "destino")!;
        old.ReplaceNodes(destino.Elements().Select(e => new XElement(e.Name.LocalName, e.Value)));
        var t = Soap.Child(s, "transporte");
        var ot = Soap.Child(cp.Solicitud, "transporte")!;
        foreach (var f in t?.Elements() ?? [])
        {
            var field = Soap.Child(ot, f.Name.LocalName);
            if (field != null) field.Value = f.Value; else ot.Add(new XElement(f.Name.LocalName, f.Value));
        }
        cp.InicioEstado = DateTime.Now;
        return Cabecera(cp);
    }

    static object?[] Anular(XElement? s, long cuit)
    {
        var cp = Find(s, cuit);
        if (cp == null) return Error("2000", "No existe la carta de porte solicitada");
        if (cuit != cp.Emisor) return Error("5001", "Solo el emisor puede anular la carta de porte");
        if (cp.Estado != "AC") return Error("5002", $"Solo se anula una carta de porte activa (estado {cp.Estado})");
        if (Soap.Text(s, "anulacionMotivo") != "") cp.AnulacionMotivo = Long(s, "anulacionMotivo");
        cp.AnulacionObservaciones = Soap.Child(s, "anulacionObservaciones")?.Value;
        Move(cp, "AN");
        return Cabecera(cp);
    }

    static void Move(CartaPorte cp, string estado)
    {
        cp.Estado = estado;
        cp.InicioEstado = DateTime.Now;
    }

    static object?[] Cabecera(CartaPorte cp) =>
    [
        E("cabecera", E("tipoCartaPorte", cp.Tipo), E("sucursal", cp.Sucursal), E("nroOrden", cp.NroOrden), E("nroCTG", cp.Ctg),
            E("fechaEmision", Time(cp.Emision)), E("estado", cp.Estado), E("fechaInicioEstado", Time(cp.InicioEstado)),
            E("fechaVencimiento", Time(cp.Vencimiento)),
            cp.AnulacionMotivo is long m ? E("anulacionMotivo", m) : null,
            cp.AnulacionObservaciones is string o ? E("anulacionObservaciones", o) : null),
    ];

    /// <summary>DetalleAutomotorRespuesta: the header and the parts of the request as it stands.</summary>
    static object?[] Detalle(CartaPorte cp)
    {
        var s = cp.Solicitud;
        XElement Copy(string name, params string[] fields)
        {
            var from = Soap.Child(s, name);
            return E(name, fields.SelectMany(f => from?.Elements().Where(e => e.Name.LocalName == f) ?? [])
                .Select(e => new XElement(e.Name.LocalName, e.Value)));
        }
        var origen = Soap.Child(s, "origen");
        var ubic = Soap.Child(origen, "operador") ?? Soap.Child(origen, "productor");
        return
        [
            ..Cabecera(cp),
            E("origen", E("cuit", cp.Emisor), E("codProvincia", Soap.Text(ubic, "codProvincia")),
                E("codLocalidad", Soap.Text(ubic, "codLocalidad")), Soap.Child(ubic, "planta") is XElement p ? E("planta", p.Value) : null),
            E("correspondeRetiroProductor", Bool(s, "correspondeRetiroProductor") ? "true" : "false"),
            Copy("intervinientes", "cuitRemitenteComercialVentaPrimaria", "cuitRemitenteComercialVentaSecundaria",
                "cuitRemitenteComercialVentaSecundaria2", "cuitMercadoATermino", "cuitCorredorVentaPrimaria",
                "cuitCorredorVentaSecundaria", "cuitRepresentanteEntregador", "cuitRepresentanteRecibidor"),
            Copy("datosCarga", "codGrano", "pesoBruto", "pesoTara", "cosecha"),
            Copy("destino", "cuit", "codProvincia", "codLocalidad", "planta"),
            Copy("destinatario", "cuit"),
            Copy("transporte", "cuitTransportista", "dominio", "fechaHoraPartida", "kmRecorrer", "codigoTurno", "cuitChofer",
                "tarifa", "cuitPagadorFlete", "cuitIntermediarioFlete", "mercaderiaFumigada"),
        ];
    }
}
