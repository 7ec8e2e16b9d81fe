// Stand-in for the tax authority's grain transport code service wsctg (CTGServiceBinding,
// document/literal wrapped, paths /wsctg/services/CTGService_v1.1, _v3.0 and _v4.0, each with its
// own namespace http://impl.service.wsctg.afip.gov.ar/CTGService_vX.Y/). The operations the proxies
// g1AFIPTest.CTGService_v11, g2AFIPTest.CTGService_v30 and WSAFIPFEC.G4Test.CTGService_v40 call for
// requesting, confirming, cancelling, rejecting, diverting and querying a CTG, and the lists.
// One state machine serves all three versions: solicitarCTGInicial issues a CTG number for a
// waybill (state Otorgado); confirmarArribo, confirmarDefinitivo, anularCTG, rechazarCTG and
// desviarCTGAOtroDestino change it; the consultar* operations read it. Every call's auth must carry
// a token and sign issued by the stand-in login service for "wsctg" and the CUIT of that
// certificate. Refusals come back as the service gives them: texts in arrayErrores. Lists come
// from wsctg.json.
using System.Globalization;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

public sealed class Ctg : IStandInService
{
    const string Service = "wsctg";
    const string Base = "/wsctg/services/CTGService_v";
    static readonly string[] Versions = ["1.1", "3.0", "4.0"];

    public const string Otorgado = "Otorgado", Confirmado = "Confirmado", Definitivo = "Confirmado Definitivo",
        Anulado = "Anulado", Rechazado = "Rechazado";

    sealed class Rec
    {
        public long Numero, CartaPorte, Solicitante, Destino, Destinatario, Transportista, Canjeador, Corredor;
        public long PesoNeto, Km, Establecimiento, KilosArribo;
        public int Especie, LocalidadOrigen, LocalidadDestino, Horas;
        public string Cosecha = "", Patente = "", Turno = "", Estado = Otorgado, Detalle = "";
        public DateTime Emision, Hasta;
        public DateTime? Rechazo, Definitivo;
    }

    static readonly object Gate = new();
    static readonly Dictionary<long, Rec> Ctgs = new();
    static long lastCtg = 10100000000, lastOperacion;
    static JsonElement? lists;

    public IEnumerable<string> Paths => Versions.Select(v => Base + v);

    public async Task<IResult> Handle(HttpRequest request, StandInData data)
    {
        string version = request.Path.Value![Base.Length..];
        XNamespace ns = $"http://impl.service.wsctg.afip.gov.ar/CTGService_v{version}/";
        var q = await Soap.Read(request);
        if (q == null) return Soap.Fault(false, true, "No se ha podido interpretar el mensaje SOAP");
        string name = q.Operation.Name.LocalName;
        if (q.Operation.Name.Namespace != ns)
            return Soap.Fault(q.Is12, true, $"Operacion desconocida en CTGService_v{version}: {q.Operation.Name}");
        var list = Lists(data);
        var req = Soap.Child(q.Operation, "request");
        object?[]? result = name switch
        {
            "solicitarCTGInicial" => WithAuth(req, cuit => Solicitar(req, cuit, list)),
            "confirmarArribo" => WithAuth(req, cuit => Operar(req, "datosConfirmarArribo", cuit, ConfirmarArribo)),
            "confirmarDefinitivo" => WithAuth(req, cuit => Operar(req, "datosConfirmarDefinitivo", cuit, ConfirmarDefinitivo)),
            "anularCTG" => WithAuth(req, cuit => Operar(req, "datosAnularCTG", cuit, Anular)),
            "rechazarCTG" => WithAuth(req, cuit => Operar(req, "datosRechazarCTG", cuit, Rechazar)),
            "desviarCTGAOtroDestino" => WithAuth(req, cuit => Operar(req, "datosDesviarCTG", cuit,
                (r, d, c) => Desviar(r, d, Long(req, "cuitDestino"), list))),
            "consultarCTG" => WithAuth(req, cuit => Consultar(req, cuit)),
            "consultarDetalleCTG" => WithAuth(req, cuit => Detalle(req, cuit, list)),
            "consultarProvincias" => WithAuth(req, _ => [Array("arrayProvincias", "provincia", list.GetProperty("provincias"))]),
            "consultarEspecies" => WithAuth(req, _ => [Array("arrayEspecies", "especie", list.GetProperty("especies"))]),
            "consultarCosechas" => WithAuth(req, _ => [Array("arrayCosechas", "cosecha", list.GetProperty("cosechas"))]),
            "consultarLocalidadesPorProvincia" => WithAuth(req, _ => Localidades(req, list)),
            _ => null,
        };
        if (result == null)
            return Soap.Fault(q.Is12, true, $"Operacion desconocida en CTGService_v{version}: {name}");
        // Every answer carries arrayErrores, empty when nothing was refused.
        var errors = result.OfType<XElement>().FirstOrDefault(e => e.Name.LocalName == "arrayErrores");
        if (errors == null) result = [.. result, new XElement("arrayErrores")];
        Log.Line($"wsctg v{version} {name} -> " + (errors == null ? "ok" : string.Join(" | ", errors.Elements().Select(e => e.Value))));
        string wrapper = name == "consultarProvincias" ? "consultarProvinciasResponse" : "response";
        return Soap.Reply(q.Is12, new XElement(ns + (name + "Response"), new XElement(wrapper, result)));
    }

    static JsonElement Lists(StandInData data)
    {
        lock (Gate)
            return lists ??= JsonDocument.Parse(File.ReadAllText(Path.Combine(data.Folder, "wsctg.json"))).RootElement.Clone();
    }

    static XElement Errores(params string[] texts) =>
        new("arrayErrores", texts.Select(t => new XElement("error", t)));

    static long Long(XElement? p, string name) =>
        long.TryParse(Soap.Text(p, name), NumberStyles.Integer, CultureInfo.InvariantCulture, out var v) ? v : 0;

    static int Int(XElement? p, string name) => (int)Math.Clamp(Long(p, name), int.MinValue, int.MaxValue);

    static string Fecha(DateTime d) => d.ToString("dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture);

    static bool CuitValido(long cuit) => cuit >= 20000000000 && cuit <= 34999999999;

    /// <summary>Checks auth; on failure the answer holds only arrayErrores.</summary>
    static object?[] WithAuth(XElement? req, Func<long, object?[]> body)
    {
        var a = Soap.Child(req, "auth");
        string token = Soap.Text(a, "token"), sign = Soap.Text(a, "sign");
        if (a == null || token == "" || sign == "")
            return [Errores("No se informaron token y sign")];
        var t = Wsaa.Find(token, sign);
        if (t == null)
            return [Errores("Token o sign invalidos")];
        if (t.Expires <= DateTimeOffset.Now)
            return [Errores("El token ha expirado")];
        if (t.Service != Service)
            return [Errores($"El token no fue emitido para el servicio {Service}")];
        if (Long(a, "cuitRepresentado") != t.Cuit)
            return [Errores($"La CUIT representada {Soap.Text(a, "cuitRepresentado")} no esta incluida en el token")];
        return body(t.Cuit);
    }

    static bool Listed(JsonElement list, string name, int codigo) =>
        list.GetProperty(name).EnumerateArray().Any(e => e.GetProperty("codigo").GetInt32() == codigo);

    static bool LocalidadValida(JsonElement list, int codigo) =>
        list.GetProperty("localidades").EnumerateObject().Any(p => p.Value.EnumerateArray().Any(e => e.GetProperty("codigo").GetInt32() == codigo));

    static string Localidad(JsonElement list, int codigo) =>
        list.GetProperty("localidades").EnumerateObject().SelectMany(p => p.Value.EnumerateArray())
            .Where(e => e.GetProperty("codigo").GetInt32() == codigo)
            .Select(e => e.GetProperty("descripcion").GetString()!).FirstOrDefault() ?? codigo.ToString(CultureInfo.InvariantCulture);

    static object?[] Solicitar(XElement? req, long cuit, JsonElement list)
    {
        var d = Soap.Child(req, "datosSolicitarCTGInicial");
        var errors = new List<string>();
        long cartaPorte = Long(d, "cartaPorte");
        var r = new Rec
        {
            CartaPorte = cartaPorte, Solicitante = cuit,
            Destino = Long(d, "cuitDestino"), Destinatario = Long(d, "cuitDestinatario"),
            Transportista = Long(d, "cuitTransportista"), Canjeador = Long(d, "cuitCanjeador"), Corredor = Long(d, "cuitCorredor"),
            Especie = Int(d, "codigoEspecie"), Cosecha = Soap.Text(d, "codigoCosecha"),
            LocalidadOrigen = Int(d, "codigoLocalidadOrigen"), LocalidadDestino = Int(d, "codigoLocalidadDestino"),
            PesoNeto = Long(d, "pesoNeto"), Patente = Soap.Text(d, "patente"), Turno = Soap.Text(d, "turno"),
            // v1.1 names the distance kmRecorridos, v3.0 and v4.0 kmARecorrer.
            Km = Math.Max(Long(d, "kmRecorridos"), Long(d, "kmARecorrer")),
            Horas = Soap.Child(d, "cantHoras") != null ? Int(d, "cantHoras") : list.GetProperty("horasVigencia").GetInt32(),
        };
        if (d == null) errors.Add("No se informaron los datos de la solicitud");
        if (cartaPorte <= 0) errors.Add("El numero de carta de porte es obligatorio");
        if (!Listed(list, "especies", r.Especie)) errors.Add($"El codigo de especie {r.Especie} no es valido. Consultar metodo consultarEspecies");
        if (!list.GetProperty("cosechas").EnumerateArray().Any(e => e.GetProperty("codigo").GetString() == r.Cosecha))
            errors.Add($"El codigo de cosecha {r.Cosecha} no es valido. Consultar metodo consultarCosechas");
        if (!LocalidadValida(list, r.LocalidadOrigen)) errors.Add($"La localidad de origen {r.LocalidadOrigen} no es valida");
        if (!LocalidadValida(list, r.LocalidadDestino)) errors.Add($"La localidad de destino {r.LocalidadDestino} no es valida");
        if (!CuitValido(r.Destino)) errors.Add("La CUIT del destino no es valida");
        if (!CuitValido(r.Destinatario)) errors.Add("La CUIT del destinatario no es valida");
        if (r.PesoNeto <= 0) errors.Add("El peso neto debe ser mayor a cero");
        if (r.Km <= 0) errors.Add("Los kilometros a recorrer deben ser mayores a cero");
        if (r.Horas <= 0) errors.Add("La cantidad de horas debe ser mayor a cero");
        if (r.Patente == "") errors.Add("La patente del vehiculo es obligatoria");
        lock (Gate)
        {
            if (Ctgs.Values.Any(c => c.CartaPorte == cartaPorte && c.Estado != Anulado))
                errors.Add($"La carta de porte {cartaPorte} ya tiene un CTG vigente");
            if (errors.Count > 0) return [Errores([.. errors])];
            r.Numero = ++lastCtg;
            r.Emision = DateTime.Now;
            r.Hasta = r.Emision.AddHours(r.Horas);
            Ctgs[r.Numero] = r;
        }
        return
        [
            new XElement("observacion", $"CTG {r.Numero} otorgado"),
            new XElement("datosSolicitarCTGResponse",
                new XElement("cartaPorte", r.CartaPorte),
                new XElement("datosSolicitarCTG",
                    new XElement("ctg", r.Numero),
                    new XElement("fechaEmision", Fecha(r.Emision)),
                    new XElement("fechaVigenciaDesde", Fecha(r.Emision)),
                    new XElement("fechaVigenciaHasta", Fecha(r.Hasta))),
                new XElement("arrayControles")),
        ];
    }

    /// <summary>An operation on one CTG named by ctg and cartaPorte in <paramref name="datos"/>:
    /// finds it, lets <paramref name="change"/> refuse (a text) or change it, and answers
    /// datosResponse with a fresh operation code.</summary>
    static object?[] Operar(XElement? req, string datos, long cuit, Func<Rec, XElement?, long, string?> change)
    {
        var d = Soap.Child(req, datos);
        long numero = Long(d, "ctg");
        lock (Gate)
        {
            if (!Ctgs.TryGetValue(numero, out var r))
                return [Errores($"El CTG {numero} no existe")];
            if (r.CartaPorte != Long(d, "cartaPorte"))
                return [Errores($"La carta de porte {Soap.Text(d, "cartaPorte")} no corresponde al CTG {numero}")];
            if (cuit != r.Solicitante && cuit != r.Destino && cuit != r.Destinatario)
                return [Errores($"La CUIT {cuit} no interviene en el CTG {numero}")];
            var refusal = change(r, d, cuit);
            if (refusal != null) return [Errores(refusal)];
            return
            [
                new XElement("datosResponse",
                    new XElement("cartaPorte", r.CartaPorte),
                    new XElement("ctg", r.Numero),
                    new XElement("fechaHora", Fecha(DateTime.Now)),
                    new XElement("codigoOperacion", ++lastOperacion)),
            ];
        }
    }

    static string? ConfirmarArribo(Rec r, XElement? d, long cuit)
    {
        if (r.Estado != Otorgado) return $"El CTG {r.Numero} esta {r.Estado}: solo se confirma el arribo de un CTG otorgado";
        if (cuit != r.Destino && cuit != r.Destinatario) return "Solo el destino o el destinatario confirman el arribo";
        if (DateTime.Now > r.Hasta) return $"El CTG {r.Numero} vencio el {Fecha(r.Hasta)}";
        r.KilosArribo = Long(d, "cantKilosCartaPorte");
        if (Soap.Child(d, "establecimiento") != null) r.Establecimiento = Long(d, "establecimiento");
        r.Estado = Confirmado;
        return null;
    }

    static string? ConfirmarDefinitivo(Rec r, XElement? d, long cuit)
    {
        if (r.Estado != Confirmado && r.Estado != Rechazado)
            return $"El CTG {r.Numero} esta {r.Estado}: solo se confirma definitivamente un CTG confirmado o rechazado";
        r.Estado = Definitivo;
        r.Definitivo = DateTime.Now;
        return null;
    }

    static string? Anular(Rec r, XElement? d, long cuit)
    {
        if (cuit != r.Solicitante) return "Solo el solicitante anula el CTG";
        if (r.Estado != Otorgado) return $"El CTG {r.Numero} esta {r.Estado}: solo se anula un CTG otorgado";
        r.Estado = Anulado;
        return null;
    }

    static string? Rechazar(Rec r, XElement? d, long cuit)
    {
        if (r.Estado != Otorgado) return $"El CTG {r.Numero} esta {r.Estado}: solo se rechaza un CTG otorgado";
        if (cuit != r.Destino && cuit != r.Destinatario) return "Solo el destino o el destinatario rechazan el CTG";
        string motivo = Soap.Text(d, "motivoRechazo");
        if (motivo == "") return "El motivo del rechazo es obligatorio";
        r.Estado = Rechazado;
        r.Rechazo = DateTime.Now;
        r.Detalle = motivo;
        return null;
    }

    static string? Desviar(Rec r, XElement? d, long cuitDestino, JsonElement list)
    {
        if (r.Estado != Otorgado) return $"El CTG {r.Numero} esta {r.Estado}: solo se desvia un CTG otorgado";
        int localidad = Int(d, "codigoLocalidadDestino");
        if (!LocalidadValida(list, localidad)) return $"La localidad de destino {localidad} no es valida";
        if (!CuitValido(cuitDestino)) return "La CUIT del nuevo destino no es valida";
        r.LocalidadDestino = localidad;
        r.Destino = cuitDestino;
        if (Long(d, "kmARecorrer") > 0) r.Km = Long(d, "kmARecorrer");
        return null;
    }

    /// <summary>The CTGs the caller takes part in that match every filter sent.</summary>
    static object?[] Consultar(XElement? req, long cuit)
    {
        var f = Soap.Child(req, "consultarCTGDatos");
        static DateTime? Dia(string s) =>
            DateTime.TryParseExact(s, "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, out var d) ? d : null;
        var desde = Dia(Soap.Text(f, "fechaEmisionDesde"));
        var hasta = Dia(Soap.Text(f, "fechaEmisionHasta"));
        List<Rec> found;
        lock (Gate)
            found = Ctgs.Values.Where(r =>
                (cuit == r.Solicitante || cuit == r.Destino || cuit == r.Destinatario)
                && (Soap.Child(f, "ctg") == null || r.Numero == Long(f, "ctg"))
                && (Soap.Child(f, "cartaPorte") == null || r.CartaPorte == Long(f, "cartaPorte"))
                && (Soap.Child(f, "cuitDestino") == null || r.Destino == Long(f, "cuitDestino"))
                && (Soap.Child(f, "cuitSolicitante") == null || r.Solicitante == Long(f, "cuitSolicitante"))
                && (Soap.Text(f, "patente") == "" || r.Patente == Soap.Text(f, "patente"))
                && (desde == null || r.Emision.Date >= desde) && (hasta == null || r.Emision.Date <= hasta))
                .OrderBy(r => r.Numero).ToList();
        if (found.Count == 0) return [Errores("No se encontraron CTG para los datos informados")];
        return
        [
            new XElement("arrayDatosConsultarCTG", found.Select(r => new XElement("datosConsultarCTG",
                new XElement("fechaSolicitud", Fecha(r.Emision)),
                new XElement("ctg", r.Numero),
                new XElement("cartaPorte", r.CartaPorte),
                new XElement("estado", r.Estado),
                new XElement("imprimeConstancia", r.Estado == Otorgado ? "true" : "false")))),
        ];
    }

    static object?[] Detalle(XElement? req, long cuit, JsonElement list)
    {
        long numero = Long(req, "ctg");
        Rec? r;
        lock (Gate) Ctgs.TryGetValue(numero, out r);
        if (r == null || (cuit != r.Solicitante && cuit != r.Destino && cuit != r.Destinatario))
            return [Errores($"El CTG {numero} no existe")];
        string especie = list.GetProperty("especies").EnumerateArray()
            .Where(e => e.GetProperty("codigo").GetInt32() == r.Especie)
            .Select(e => e.GetProperty("descripcion").GetString()).FirstOrDefault() ?? "";
        var datos = new XElement("consultarDetalleCTGDatos",
            new XElement("ctg", r.Numero),
            new XElement("solicitante", r.Solicitante),
            new XElement("cartaPorte", r.CartaPorte),
            new XElement("estado", r.Estado),
            new XElement("fechaEmision", Fecha(r.Emision)),
            new XElement("fechaVigenciaDesde", Fecha(r.Emision)),
            new XElement("fechaVigenciaHasta", Fecha(r.Hasta)),
            new XElement("cuitCanjeador", r.Canjeador == 0 ? "" : r.Canjeador.ToString(CultureInfo.InvariantCulture)),
            new XElement("especie", especie),
            new XElement("cuitDestino", r.Destino),
            new XElement("cuitDestinatario", r.Destinatario),
            r.Establecimiento != 0 ? new XElement("establecimiento", r.Establecimiento) : null,
            new XElement("localidadOrigen", Localidad(list, r.LocalidadOrigen)),
            new XElement("localidadDestino", Localidad(list, r.LocalidadDestino)),
            new XElement("cosecha", r.Cosecha),
            new XElement("cuitTransportista", r.Transportista == 0 ? "" : r.Transportista.ToString(CultureInfo.InvariantCulture)),
            new XElement("detalle", r.Detalle),
            new XElement("cantidadHoras", r.Horas),
            new XElement("patenteVehiculo", r.Patente),
            new XElement("pesoNetoCarga", r.PesoNeto),
            new XElement("kmRecorridos", r.Km),
            new XElement("kmARecorrer", r.Km),
            new XElement("fechaHoraConfirmacionDefinitiva", r.Definitivo is DateTime def ? Fecha(def) : ""),
            new XElement("cuitCorredor", r.Corredor == 0 ? "" : r.Corredor.ToString(CultureInfo.InvariantCulture)),
            new XElement("turno", r.Turno));
        return [datos];
    }

    static object?[] Localidades(XElement? req, JsonElement list)
    {
        string provincia = Int(req, "codigoProvincia").ToString(CultureInfo.InvariantCulture);
        if (!list.GetProperty("localidades").TryGetProperty(provincia, out var rows))
            return [Errores($"El codigo de provincia {provincia} no es valido. Consultar metodo consultarProvincias")];
        return [Array("arrayLocalidades", "localidad", rows)];
    }

    /// <summary>A list from wsctg.json: each row's fields become child elements of an item.</summary>
    static XElement Array(string name, string item, JsonElement rows) =>
        new(name, rows.EnumerateArray().Select(row =>
            new XElement(item, row.EnumerateObject().Select(p => new XElement(p.Name, p.Value.ToString())))));
}
