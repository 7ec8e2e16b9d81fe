// Stand-in for the tax authority's electronic waybill service wscpe (namespace
// https://serviciosjava.afip.gob.ar/wscpe/, document/literal wrapped, answered on fwshomo's
// /wscpe/services/soap): the operations the proxies 002_WSAFIPFEC/src/CPETest and CPE2TEST send in
// test mode. Waybills: truck (autorizarCPEAutomotor, type 74), train (autorizarCPEFerroviaria, 75)
// and grain by-products issued at the destination for the origin (autorizarCPEEmisionDestinoDG);
// consultarUltNroOrden, the consultar* of each kind (by CTG or by type, branch and order number),
// consultaCPEFerroviariaPorNroOperativo, confirmarArriboCPE, confirmacionDefinitiva* (truck, train,
// by-products), rechazoCPE, descargadoDestinoCPE*, desvio*, nuevoDestinoDestinatario*,
// regresoOrigen*, editarCPEAutomotor / editarCPEFerroviaria / editarCPEDGAutomotor,
// editarCPEConfirmadaAutomotor, anularCPE, informarContingencia / cerrarContingenciaCPE,
// aceptarEmisionDG / rechazarEmisionDG, the summaries by plant (consultarCPEPPendientesDeResolucion,
// consultarCPEPorDestino, consultarCPEDGPendienteActivacion,
// consultarCPEEmitidasDestinoDGPendientesActivacion) and the lists consultarProvincias,
// consultarLocalidadesPorProvincia, consultarTiposGrano, consultarUnidadesMedida,
// consultarTiposEmbalaje, consultarDerivadosGranarios, and per CUIT consultarLocalidadesProductor,
// consultarPlantas, consultarPlantasDG and consultarDomiciliosPorCUIT.
// Each call's auth must carry a token and sign issued by the stand-in login service for "wscpe"
// and that certificate's CUIT. Waybills live in this process's memory and follow one state
// machine: authorized AC (active; PA pending the origin's acceptance for one issued at the
// destination, which the origin turns AC or refuses, NA) -> CF (arrival confirmed by the
// destination) -> DD (unloaded) and CN (definitive confirmation with the unloading weights), or
// CF -> RE (rejected by the destination) -> AC again with a new destination or back to the origin;
// AC -> AN (annulled by the issuer) or CT (contingency) -> AC (reactivated) or DE (deactivated).
// A diversion or an edit keeps AC. Lookup lists come from wscpe.json.
using System.Globalization;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

public sealed class Wscpe : IStandInService
{
    static readonly XNamespace N = "https://serviciosjava.afip.gob.ar/wscpe/";
    const string Service = "wscpe";
    const short TipoAutomotor = 74, TipoFerroviaria = 75;

    sealed class CartaPorte
    {
        public char Clase = 'A';              // A truck, F train, E issued at the destination (grain by-products, DG)
        public long Emisor;
        public short Tipo;
        public int Sucursal;
        public long NroOrden, Ctg;
        public string Estado = "AC";
        public DateTime Emision, InicioEstado, Vencimiento;
        public long? AnulacionMotivo;
        public string? AnulacionObservaciones;
        public required XElement Solicitud;   // the authorization request, destination and transport updated by a diversion
        public XElement? Origen;              // the destination before a diversion, new destination or return
        public string? Contingencia;
    }

    static readonly object Gate = new();
    /// <summary>
    /// Last and ByCtg are static and in memory: after a restart every waybill is gone and
    /// consultarUltNroOrden answers 0 for every branch and type, while the real service keeps
    /// waybills and order numbers across sessions.
    /// </summary>
    static readonly Dictionary<(long Cuit, int Sucursal, short Tipo), long> Last = new();
    static readonly Dictionary<long, CartaPorte> ByCtg = new();
    /// <summary>
    /// CTGs here are consecutive from this fixed start in each run, so the same CTG can name
    /// different waybills in two runs, unlike the real service, whose CTGs stay unique.
    /// </summary>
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
            "autorizarCPEFerroviaria" => WithAuth(op, cuit => AutorizarOtra(s, cuit, 'F')),
            "autorizarCPEEmisionDestinoDG" => WithAuth(op, cuit => AutorizarOtra(s, cuit, 'E')),
            "consultarCPEFerroviaria" or "consultarCPEAutomotorDG" or "consultarCPEEmisionDestinoDG" => WithAuth(op, cuit => ConsultarOtra(s, cuit)),
            "consultaCPEFerroviariaPorNroOperativo" => WithAuth(op, cuit => PorOperativo(s, cuit)),
            "confirmacionDefinitivaCPEAutomotor" or "confirmacionDefinitivaCPEFerroviaria" or "confirmacionDefinitivaCPEAutomotorDG"
                => WithAuth(op, cuit => ConfirmacionDefinitiva(s, cuit)),
            "rechazoCPE" => WithAuth(op, cuit => Rechazo(s, cuit)),
            "descargadoDestinoCPE" or "descargadoDestinoCPEEmisionDestinoDG" => WithAuth(op, cuit => Descargado(s, cuit)),
            "desvioCPEFerroviaria" or "desvioCPEAutomotorDG" => WithAuth(op, cuit => Desvio(s, cuit)),
            "nuevoDestinoDestinatarioCPEAutomotor" or "nuevoDestinoDestinatarioCPEFerroviaria" or "nuevoDestinoDestinatarioCPEAutomotorDG"
                or "nuevoDestinoDestinatarioCPEEmisionDestinoDG" => WithAuth(op, cuit => NuevoDestino(s, cuit)),
            "regresoOrigenCPEAutomotor" or "regresoOrigenCPEFerroviaria" or "regresoOrigenCPEAutomotorDG" or "regresoOrigenCPEEmisionDestinoDG"
                => WithAuth(op, cuit => Regreso(s, cuit)),
            "editarCPEAutomotor" or "editarCPEFerroviaria" or "editarCPEDGAutomotor" => WithAuth(op, cuit => Editar(s, cuit)),
            "editarCPEConfirmadaAutomotor" => WithAuth(op, cuit => EditarConfirmada(s, cuit)),
            "informarContingencia" => WithAuth(op, cuit => InformarContingencia(s, cuit)),
            "cerrarContingenciaCPE" => WithAuth(op, cuit => CerrarContingencia(s, cuit)),
            "aceptarEmisionDG" or "rechazarEmisionDG" => WithAuth(op, cuit => ResolverEmision(s, cuit, name == "aceptarEmisionDG")),
            "consultarCPEPPendientesDeResolucion" or "consultarCPEPorDestino" or "consultarCPEDGPendienteActivacion"
                or "consultarCPEEmitidasDestinoDGPendientesActivacion" => WithAuth(op, cuit => Resumen(name, s, cuit)),
            "consultarTiposGrano" => WithAuth(op, _ => [List("granos").Select(p => E("grano", E("codigo", p.Codigo), E("descripcion", p.Descripcion)))]),
            "consultarUnidadesMedida" => WithAuth(op, _ => [List("unidadesMedida").Select(p => E("unidadMedida", E("codigo", p.Codigo), E("descripcion", p.Descripcion)))]),
            "consultarDerivadosGranarios" => WithAuth(op, _ => [List("derivadosGranarios").Select(p => E("derivadoGranario", E("codigo", p.Codigo), E("descripcion", p.Descripcion)))]),
            "consultarTiposEmbalaje" => WithAuth(op, _ => [Rows("tiposEmbalaje").Select(t => E("tipoEmbalaje", E("codigo", Raw(t, "codigo")),
                E("descripcion", Raw(t, "descripcion")), t.GetProperty("unidadesMedida").EnumerateArray().Select(u => E("unidadMedida",
                    E("codigo", u.GetRawText()), E("descripcion", List("unidadesMedida").First(m => m.Codigo == u.GetRawText()).Descripcion)))))]),
            "consultarLocalidadesPorProvincia" => WithAuth(op, _ => Localidades(s)),
            "consultarLocalidadesProductor" or "consultarPlantas" or "consultarPlantasDG" or "consultarDomiciliosPorCUIT"
                => WithAuth(op, cuit => PorCuit(name, s ?? op, cuit)),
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

    static IEnumerable<JsonElement> Rows(string name) => lists!.Value.GetProperty(name).EnumerateArray();

    static string Raw(JsonElement e, string name) => e.GetProperty(name).GetRawText().Trim('"');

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
        if (!Listed("tiposCartaPorte", tipo)) return Error("1010", "tipoCPE no válido");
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
    /// request's cuitSolicitante, else the represented CUIT, else the one waybill with those numbers
    /// that the represented CUIT takes part in).</summary>
    static CartaPorte? Find(XElement? s, long cuit)
    {
        long ctg = Long(s, "nroCTG");
        if (ctg != 0) return ByCtg.GetValueOrDefault(ctg);
        var c = Soap.Child(s, "cartaPorte");
        long emisor = Long(s, "cuitSolicitante") is long pedido and not 0 ? pedido : cuit;
        var same = ByCtg.Values.Where(x => x.Tipo == Long(c, "tipoCPE") && x.Sucursal == Long(c, "sucursal") && x.NroOrden == Long(c, "nroOrden")).ToList();
        // Else the one the represented CUIT takes part in (a destination names the issuer's numbers).
        return same.FirstOrDefault(x => x.Emisor == emisor) ?? (same.Count(x => Interviene(x, cuit)) == 1 ? same.First(x => Interviene(x, cuit)) : null);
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
        if (!DestinoValido(destino))
            return Error("1040", "destino: cuit y codProvincia son obligatorios y válidos");
        Cambiar(cp, destino, null, Soap.Child(s, "transporte"));
        cp.InicioEstado = DateTime.Now;
        return Cabecera(cp);
    }

    /// <summary>A destination names its CUIT and a listed province, or (by-products) its plant.</summary>
    static bool DestinoValido(XElement? d) =>
        d != null && Long(d, "cuit") != 0
        && (Soap.Child(d, "codProvincia") is null ? Long(d, "planta") != 0 : Listed("provincias", Long(d, "codProvincia")));

    /// <summary>A copy of a request part with its elements out of any namespace.</summary>
    static XElement Plain(XElement e) =>
        new(e.Name.LocalName, e.Nodes().Select<XNode, object?>(n => n is XElement c ? Plain(c) : n is XText t ? new XText(t.Value) : null));

    /// <summary>Puts a new destination and recipient in the waybill, keeping the old destination, and
    /// updates the transport fields given.</summary>
    static void Cambiar(CartaPorte cp, XElement? destino, XElement? destinatario, XElement? transporte)
    {
        XElement Parte(string name)
        {
            var e = Soap.Child(cp.Solicitud, name);
            if (e == null) cp.Solicitud.Add(e = new XElement(name));
            return e;
        }
        if (destino != null)
        {
            var old = Parte("destino");
            cp.Origen ??= new XElement(old);
            old.ReplaceNodes(Plain(destino).Nodes());
        }
        if (destinatario != null) Parte("destinatario").ReplaceNodes(Plain(destinatario).Nodes());
        var ot = Parte("transporte");
        foreach (var f in transporte?.Elements() ?? [])
        {
            if (f.Name.LocalName == "dominio") continue;
            var field = Soap.Child(ot, f.Name.LocalName);
            if (field != null && !f.HasElements) field.Value = f.Value; else { field?.Remove(); ot.Add(Plain(f)); }
        }
        if (transporte?.Elements().Any(f => f.Name.LocalName == "dominio") == true)
        {
            ot.Elements().Where(e => e.Name.LocalName == "dominio").Remove();
            ot.Add(transporte.Elements().Where(f => f.Name.LocalName == "dominio").Select(Plain));
        }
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
            Copy("datosCarga", "codGrano", "pesoBruto", "pesoTara", "cosecha", "pesoBrutoDescarga", "pesoTaraDescarga"),
            Copy("destino", "cuit", "codProvincia", "codLocalidad", "planta"),
            Copy("destinatario", "cuit"),
            Copy("transporte", "cuitTransportista", "dominio", "fechaHoraPartida", "kmRecorrer", "codigoTurno", "cuitChofer",
                "tarifa", "cuitPagadorFlete", "cuitIntermediarioFlete", "mercaderiaFumigada"),
        ];
    }

    // ---- Train waybills, waybills issued at the destination (grain by-products) and the rest of
    // the life of a waybill: definitive confirmation, rejection, unloading, new destination,
    // return to origin, edits, contingencies, queries by plant and lists.

    static long Origen(CartaPorte cp) => cp.Clase == 'E' ? Long(Soap.Child(cp.Solicitud, "origen"), "cuitOrigen") : cp.Emisor;

    static bool Interviene(CartaPorte cp, long cuit) =>
        cuit == cp.Emisor || cuit == Origen(cp) || cuit == Destino(cp) || cuit == Destinatario(cp)
        || cuit == Long(Soap.Child(cp.Solicitud, "transporte"), "cuitTransportista");

    /// <summary>autorizarCPEFerroviaria (clase F, type 75, the origin plant in the header) and
    /// autorizarCPEEmisionDestinoDG (clase E: the destination issues a by-product waybill for the
    /// origin, which stays PA until the origin accepts it).</summary>
    static object?[] AutorizarOtra(XElement? s, long cuit, char clase)
    {
        var cab = Soap.Child(s, "cabecera");
        var carga = Soap.Child(s, "datosCarga");
        var destino = Soap.Child(s, "destino");
        var transporte = Soap.Child(s, "transporte");
        short tipo = clase == 'F' ? TipoFerroviaria : (short)Long(cab, "tipoCP");
        int sucursal = (int)Long(cab, "sucursal");
        long nro = Long(cab, "nroOrden");
        DateTime.TryParse(Soap.Text(transporte, clase == 'F' ? "fechaHoraPartidaTren" : "fechaHoraPartida"),
            CultureInfo.InvariantCulture, DateTimeStyles.None, out var partida);
        var errs = new List<(string, string)>();
        if (cab == null || !Listed("tiposCartaPorte", tipo) || tipo == TipoAutomotor || (clase == 'F') != (tipo == TipoFerroviaria))
            errs.Add(("1010", "cabecera: tipo de carta de porte no válido"));
        Last.TryGetValue((cuit, sucursal, tipo), out long last);
        if (cab != null && nro != last + 1) errs.Add(("1012", $"nroOrden debe ser el siguiente al último autorizado ({last + 1})"));
        if (clase == 'F' && Long(cab, "planta") == 0) errs.Add(("1020", "cabecera.planta (origen) es obligatoria"));
        if (clase == 'E' && Long(Soap.Child(s, "origen"), "cuitOrigen") == 0) errs.Add(("1020", "origen.cuitOrigen es obligatorio"));
        if (clase == 'E' && Long(destino, "cuit") != cuit) errs.Add(("1042", "La emisión en destino la hace el destino (destino.cuit)"));
        if (carga == null || !Listed("granos", Long(carga, "codGrano"))) errs.Add(("1030", "datosCarga.codGrano no válido"));
        else if (Long(carga, "pesoBruto") <= Long(carga, "pesoTara")) errs.Add(("1031", "pesoBruto debe superar a pesoTara"));
        if (clase == 'E' && !Listed("derivadosGranarios", Long(carga, "codDerivadoGranario")))
            errs.Add(("1032", "datosCarga.codDerivadoGranario no válido"));
        if (!DestinoValido(destino)) errs.Add(("1040", "destino: cuit y codProvincia (o planta) son obligatorios y válidos"));
        if (Long(Soap.Child(s, "destinatario"), "cuit") == 0) errs.Add(("1041", "destinatario.cuit es obligatorio"));
        if (transporte == null || Long(transporte, "cuitTransportista") == 0
            || (clase == 'F' ? Long(transporte, "nroVagon") == 0 : Soap.Text(transporte, "dominio") == ""))
            errs.Add(("1050", clase == 'F' ? "transporte: cuitTransportista y nroVagon son obligatorios" : "transporte: cuitTransportista y dominio son obligatorios"));
        else if (partida == default || Long(transporte, "kmRecorrer") <= 0)
            errs.Add(("1051", "transporte: fecha y hora de partida y kmRecorrer son obligatorios"));
        if (errs.Count > 0) return [E("errores", errs.Select(e => E("error", E("codigo", e.Item1), E("descripcion", e.Item2))))];

        var now = DateTime.Now;
        var cp = new CartaPorte
        {
            Clase = clase, Emisor = cuit, Tipo = tipo, Sucursal = sucursal, NroOrden = nro, Ctg = nextCtg++,
            Emision = now, InicioEstado = now, Estado = clase == 'E' ? "PA" : "AC",
            Vencimiento = partida.AddDays(1 + (Long(transporte, "kmRecorrer") - 1) / 500),
            Solicitud = Plain(s!),
        };
        Last[(cuit, sucursal, tipo)] = nro;
        ByCtg[cp.Ctg] = cp;
        return DetalleOtra(cp);
    }

    /// <summary>The header and the parts of a train or by-product waybill as they stand: a train's
    /// origin is its issuer's plant; an address (domicilioOrigen, domicilioDestino) is answered as the
    /// text of that CUIT's registered address.</summary>
    static object?[] DetalleOtra(CartaPorte cp)
    {
        var parts = cp.Solicitud.Elements().Where(e => e.Name.LocalName is not ("cabecera" or "observaciones")).Select(e => new XElement(e)).ToList();
        foreach (var d in parts.SelectMany(p => p.Elements()).Where(e => e.Name.LocalName.StartsWith("domicilio") && e.HasElements).ToList())
        {
            long duenio = Long(d.Parent, d.Parent!.Name.LocalName == "origen" ? "cuitOrigen" : "cuit");
            var r = Rows("domicilios").FirstOrDefault(r => r.GetProperty("cuit").GetInt64() == duenio
                && Raw(r, "tipo") == Soap.Text(d, "tipo") && Raw(r, "orden") == Soap.Text(d, "orden"));
            d.ReplaceWith(new XElement(d.Name, r.ValueKind == JsonValueKind.Object ? Raw(r, "direccion") : $"tipo {Soap.Text(d, "tipo")} orden {Soap.Text(d, "orden")}"));
        }
        if (cp.Clase == 'F') parts.Insert(0, E("origen", E("cuit", cp.Emisor), E("planta", Long(Soap.Child(cp.Solicitud, "cabecera"), "planta"))));
        return [..Cabecera(cp), ..parts];
    }

    static object?[] ConsultarOtra(XElement? s, long cuit)
    {
        var cp = Find(s, cuit);
        if (cp == null || cp.Clase == 'A') return Error("2000", "No existe la carta de porte solicitada");
        if (!Interviene(cp, cuit) && cuit != Long(s, "cuitTitularPlanta")) return Error("2001", "La CUIT representada no interviene en la carta de porte");
        return DetalleOtra(cp);
    }

    static object?[] PorOperativo(XElement? s, long cuit)
    {
        long operativo = Long(s, "nroOperativo");
        var cps = ByCtg.Values.Where(c => c.Clase == 'F' && Long(Soap.Child(c.Solicitud, "transporte"), "nroOperativo") == operativo && Interviene(c, cuit)).ToList();
        if (cps.Count == 0) return Error("2000", "No existen cartas de porte para el operativo");
        var t = Soap.Child(cps[0].Solicitud, "transporte");
        return [E("fecha", Soap.Text(t, "fechaHoraPartidaTren")), E("cuitTransportista", Long(t, "cuitTransportista")),
            Long(t, "cuitTransportistaTramo2") is long t2 and not 0 ? E("cuitTransportistaTramo2", t2) : null, E("nroOperativo", operativo),
            cps.Select(c => E("cartaPorte", E("nroCTG", c.Ctg), E("nroVagon", Soap.Text(Soap.Child(c.Solicitud, "transporte"), "nroVagon")),
                E("grano", Soap.Text(Soap.Child(c.Solicitud, "datosCarga"), "codGrano"))))];
    }

    /// <summary>Finds the waybill of a state change; an error when it is missing or the CUIT may not act on it.</summary>
    static (CartaPorte?, object?[]?) Para(XElement? s, long cuit, Func<CartaPorte, bool> puede, string quien, params string[] estados)
    {
        var cp = Find(s, cuit);
        if (cp == null) return (null, Error("2000", "No existe la carta de porte solicitada"));
        if (!puede(cp)) return (null, Error("4001", $"Solo {quien} puede hacer esta operación"));
        if (!estados.Contains(cp.Estado)) return (null, Error("3002", $"La carta de porte no admite la operación en estado {cp.Estado}"));
        return (cp, null);
    }

    static bool EnDestino(CartaPorte cp, long cuit) => cuit == Destino(cp) || cuit == Destinatario(cp);

    static object?[] ConfirmacionDefinitiva(XElement? s, long cuit)
    {
        var (cp, error) = Para(s, cuit, c => EnDestino(c, cuit), "el destino o el destinatario", "CF", "DD");
        if (cp == null) return error!;
        long bruto = Long(s, "pesoBrutoDescarga"), tara = Long(s, "pesoTaraDescarga");
        if (bruto <= tara) return Error("1031", "pesoBrutoDescarga debe superar a pesoTaraDescarga");
        var carga = Soap.Child(cp.Solicitud, "datosCarga")!;
        carga.SetElementValue("pesoBrutoDescarga", bruto);
        carga.SetElementValue("pesoTaraDescarga", tara);
        Move(cp, "CN");
        return Cabecera(cp);
    }

    static object?[] Rechazo(XElement? s, long cuit)
    {
        var (cp, error) = Para(s, cuit, c => EnDestino(c, cuit), "el destino o el destinatario", "CF");
        if (cp == null) return error!;
        if (Long(s, "rechazoMotivo") == 0) return Error("3004", "rechazoMotivo es obligatorio");
        Move(cp, "RE");
        return Cabecera(cp);
    }

    static object?[] Descargado(XElement? s, long cuit)
    {
        // A by-product waybill issued at the destination is unloaded there while active.
        var (cp, error) = Para(s, cuit, c => EnDestino(c, cuit), "el destino o el destinatario", Find(s, cuit)?.Clase == 'E' ? ["AC", "CF"] : ["CF"]);
        if (cp == null) return error!;
        Move(cp, "DD");
        return Cabecera(cp);
    }

    /// <summary>A rejected waybill goes on: its issuer names a new destination and recipient.</summary>
    static object?[] NuevoDestino(XElement? s, long cuit)
    {
        var (cp, error) = Para(s, cuit, c => cuit == c.Emisor || cuit == Origen(c), "el emisor", "RE");
        if (cp == null) return error!;
        var destino = Soap.Child(s, "destino");
        if (!DestinoValido(destino)) return Error("1040", "destino: cuit y codProvincia (o planta) son obligatorios y válidos");
        if (Long(Soap.Child(s, "destinatario"), "cuit") == 0) return Error("1041", "destinatario.cuit es obligatorio");
        Cambiar(cp, destino, Soap.Child(s, "destinatario"), Soap.Child(s, "transporte"));
        Move(cp, "AC");
        return Cabecera(cp);
    }

    /// <summary>A rejected waybill goes back: its destination becomes its origin.</summary>
    static object?[] Regreso(XElement? s, long cuit)
    {
        var (cp, error) = Para(s, cuit, c => cuit == c.Emisor || cuit == Origen(c), "el emisor", "RE");
        if (cp == null) return error!;
        var o = Soap.Child(cp.Solicitud, "origen");
        var ubic = Soap.Child(o, "operador") ?? Soap.Child(o, "productor") ?? o;
        long planta = Long(s, "planta") is long p and not 0 ? p : Long(ubic, "planta") is long q and not 0 ? q : Long(Soap.Child(cp.Solicitud, "cabecera"), "planta");
        var destino = E("destino", E("cuit", Origen(cp)),
            Soap.Child(ubic, "codProvincia") is XElement prov ? E("codProvincia", prov.Value) : null,
            Soap.Child(ubic, "codLocalidad") is XElement loc ? E("codLocalidad", loc.Value) : null,
            planta != 0 ? E("planta", planta) : null);
        Cambiar(cp, destino, E("destinatario", E("cuit", Long(s, "cuitDestinatario") is long d and not 0 ? d : Origen(cp))), Soap.Child(s, "transporte"));
        Move(cp, "AC");
        return Cabecera(cp);
    }

    /// <summary>editarCPEAutomotor, editarCPEFerroviaria, editarCPEDGAutomotor: the issuer changes an
    /// active waybill (by its CTG); each field given (not empty or 0) replaces the one of that name.</summary>
    static object?[] Editar(XElement? s, long cuit)
    {
        var (cp, error) = Para(s, cuit, c => cuit == c.Emisor, "el emisor", "AC");
        if (cp == null) return error!;
        foreach (var f in s!.Elements().Where(e => e.Name.LocalName is not ("nroCTG" or "observaciones" or "dominio")))
        {
            string name = f.Name.LocalName;
            if (!f.HasElements && f.Value is "" or "0") continue;
            if (name == "destino")
            {
                if (!DestinoValido(f)) return Error("1040", "destino: cuit y codProvincia (o planta) son obligatorios y válidos");
                Cambiar(cp, f, null, null);
            }
            else if (name == "cuitDestinatario") Cambiar(cp, null, E("destinatario", E("cuit", f.Value)), null);
            else if (name == "codGrano" && !Listed("granos", Long(s, "codGrano"))) return Error("1030", "codGrano no válido");
            else if (f.HasElements)
            {
                var part = Soap.Child(cp.Solicitud, name);
                if (part == null) cp.Solicitud.Add(Plain(f));
                else foreach (var c in f.Elements()) part.SetElementValue(c.Name.LocalName, c.Value);
            }
            else if (cp.Solicitud.Descendants().FirstOrDefault(d => d.Name.LocalName == name && !d.HasElements) is XElement field) field.Value = f.Value;
        }
        if (s.Elements().Any(e => e.Name.LocalName == "dominio"))
            Cambiar(cp, null, null, new XElement("transporte", s.Elements().Where(e => e.Name.LocalName == "dominio")));
        cp.InicioEstado = DateTime.Now;
        return Cabecera(cp);
    }

    static object?[] EditarConfirmada(XElement? s, long cuit)
    {
        var (cp, error) = Para(s, cuit, c => EnDestino(c, cuit), "el destino o el destinatario", "CF", "DD", "CN");
        if (cp == null) return error!;
        var part = Soap.Child(cp.Solicitud, "intervinientes");
        if (part == null) cp.Solicitud.Add(part = new XElement("intervinientes"));
        foreach (var c in Soap.Child(s, "intervinientes")?.Elements() ?? []) part.SetElementValue(c.Name.LocalName, c.Value);
        cp.InicioEstado = DateTime.Now;
        return Cabecera(cp);
    }

    static object?[] InformarContingencia(XElement? s, long cuit)
    {
        var (cp, error) = Para(s, cuit, c => Interviene(c, cuit), "quien interviene", "AC");
        if (cp == null) return error!;
        var c = Soap.Child(s, "contingencia");
        if (Soap.Text(c, "concepto") == "") return Error("6001", "contingencia.concepto es obligatorio");
        cp.Contingencia = Soap.Text(c, "concepto") + " " + Soap.Text(c, "descripcion");
        Move(cp, "CT");
        return Cabecera(cp);
    }

    /// <summary>A contingency is closed by reactivating the waybill or deactivating it (DE).</summary>
    static object?[] CerrarContingencia(XElement? s, long cuit)
    {
        var (cp, error) = Para(s, cuit, c => EnDestino(c, cuit) || cuit == c.Emisor, "el emisor o el destino", "CT");
        if (cp == null) return error!;
        if (Soap.Text(s, "concepto") == "") return Error("6002", "concepto es obligatorio");
        bool reactivar = Soap.Child(s, "reactivacionDestino") != null, desactivar = Soap.Child(s, "motivoDesactivacionCP") != null;
        if (reactivar == desactivar) return Error("6003", "Debe informar reactivacionDestino o motivoDesactivacionCP");
        Move(cp, reactivar ? "AC" : "DE");
        return Cabecera(cp);
    }

    /// <summary>The origin accepts (AC) or refuses (NA) a by-product waybill issued at the destination.</summary>
    static object?[] ResolverEmision(XElement? s, long cuit, bool aceptar)
    {
        var (cp, error) = Para(s, cuit, c => c.Clase == 'E' && cuit == Origen(c), "el origen de la emisión en destino", "PA");
        if (cp == null) return error!;
        Move(cp, aceptar ? "AC" : "NA");
        return Cabecera(cp);
    }

    /// <summary>Summaries (CPEResumenRespuesta) of the waybills a query by plant names.</summary>
    static object?[] Resumen(string name, XElement? s, long cuit)
    {
        long planta = Long(s, "planta");
        long PlantaDe(CartaPorte c, string parte) => Long(Soap.Child(c.Solicitud, parte), "planta");
        DateTime Partida(CartaPorte c)
        {
            var t = Soap.Child(c.Solicitud, "transporte");
            DateTime.TryParse(Soap.Text(t, "fechaHoraPartida") is var f && f != "" ? f : Soap.Text(t, "fechaHoraPartidaTren"),
                CultureInfo.InvariantCulture, DateTimeStyles.None, out var d);
            return d;
        }
        IEnumerable<CartaPorte> cps = name switch
        {
            "consultarCPEPPendientesDeResolucion" => ByCtg.Values.Where(c => c.Estado == "CF" && EnDestino(c, cuit) && (planta == 0 || PlantaDe(c, "destino") == planta)),
            "consultarCPEPorDestino" => ByCtg.Values.Where(c => Destino(c) == cuit && (planta == 0 || PlantaDe(c, "destino") == planta)
                && (Long(s, "tipoCartaPorte") == 0 || c.Tipo == Long(s, "tipoCartaPorte"))
                && (!DateTime.TryParse(Soap.Text(s, "fechaPartidaDesde"), CultureInfo.InvariantCulture, DateTimeStyles.None, out var desde) || Partida(c) >= desde)
                && (!DateTime.TryParse(Soap.Text(s, "fechaPartidaHasta"), CultureInfo.InvariantCulture, DateTimeStyles.None, out var hasta) || Partida(c) <= hasta.Date.AddDays(1))),
            "consultarCPEDGPendienteActivacion" => ByCtg.Values.Where(c => c.Estado == "PA" && Origen(c) == cuit && (planta == 0 || PlantaDe(c, "origen") == planta)),
            _ => ByCtg.Values.Where(c => c.Estado == "PA" && c.Emisor == cuit && (planta == 0 || PlantaDe(c, "destino") == planta)),
        };
        var rows = cps.OrderBy(c => c.Ctg).Select(c => E("cartaPorte", E("tipoCartaPorte", c.Tipo), E("nroCTG", c.Ctg),
            E("fechaPartida", Time(Partida(c))), E("estado", c.Estado), E("fechaUltimaModificacion", Time(c.InicioEstado)))).ToList();
        return rows.Count == 0 ? Error("2002", "No se encontraron cartas de porte para los datos informados") : [rows];
    }

    static object?[] Localidades(XElement? s)
    {
        long prov = Long(s, "codProvincia");
        if (!Listed("provincias", prov)) return Error("1020", $"codProvincia {prov} no válido");
        return [Rows("localidades").Where(l => l.GetProperty("codProvincia").GetInt64() == prov)
            .Select(l => E("localidad", E("codigo", Raw(l, "codigo")), E("descripcion", Raw(l, "descripcion"))))];
    }

    /// <summary>The producer localities, plants (grain and by-products) and registered addresses of a CUIT.</summary>
    static object?[] PorCuit(string name, XElement s, long cuit)
    {
        long consultada = Long(s, "cuit") is long c and not 0 ? c : cuit;
        var (lista, item) = name switch
        {
            "consultarLocalidadesProductor" => ("localidadesProductor", "localidad"),
            "consultarPlantas" => ("plantas", "planta"),
            "consultarPlantasDG" => ("plantasDG", "planta"),
            _ => ("domicilios", "domicilio"),
        };
        var rows = Rows(lista).Where(r => r.GetProperty("cuit").GetInt64() == consultada).Select(r =>
            E(item, r.EnumerateObject().Where(p => p.Name != "cuit").Select(p => E(p.Name, p.Value.GetRawText().Trim('"'))))).ToList();
        return rows.Count == 0 ? Error("2003", $"No hay datos para la CUIT {consultada}") : [rows];
    }
}
