// Stand-in for the tax authority's grain transport code service wsctg (CTGServiceBinding,
// document/literal wrapped, paths /wsctg/services/CTGService_v1.1, _v3.0 and _v4.0, each with its
// own namespace http://impl.service.wsctg.afip.gov.ar/CTGService_vX.Y/). The operations the proxies
// g1AFIPTest.CTGService_v11, g2AFIPTest.CTGService_v30 and WSAFIPFEC.G4Test.CTGService_v40 call:
// solicitarCTGInicial, solicitarCTGDatoPendiente, confirmarArribo, confirmarDefinitivo, anularCTG,
// rechazarCTG, desviarCTGAOtroDestino, desviarCTGAOtroEstablecimiento, regresarAOrigenCTGRechazado,
// cambiarDestinoDestinatarioCTGRechazado, consultarCTG, consultarCTGExcel, consultarDetalleCTG,
// consultarConstanciaCTGPDF, consultarCTGRechazados, consultarCTGActivosPorPatente,
// CTGsPendientesResolucion, the lists (consultarProvincias, consultarLocalidadesPorProvincia,
// consultarEspecies, consultarCosechas, consultarEstablecimientos) and dummy.
// One state machine serves all three versions: solicitarCTGInicial issues a CTG number for a
// waybill (state Otorgado), or keeps the request pending when it names no vehicle until
// solicitarCTGDatoPendiente brings it; confirmarArribo, confirmarDefinitivo, anularCTG, rechazarCTG,
// the diversions, the return to origin and the change of destination of a rejected CTG change it;
// the consultar* operations read it (the spreadsheet as SpreadsheetML, the certificate as a PDF,
// both base64). Every call but dummy must carry in its auth a token and sign issued by the stand-in
// login service for "wsctg" and the CUIT of that certificate. Refusals come back as the service
// gives them: texts in arrayErrores. Lists come from wsctg.json.
using System.Globalization;
using System.Text;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

public sealed class Ctg : IStandInService
{
    const string Service = "wsctg";
    const string Base = "/wsctg/services/CTGService_v";
    static readonly string[] Versions = ["1.1", "3.0", "4.0"];

    public const string Otorgado = "Otorgado", Confirmado = "Confirmado", Definitivo = "Confirmado Definitivo",
        Anulado = "Anulado", Rechazado = "Rechazado", RegresoOrigen = "Regreso a origen";

    sealed class Rec
    {
        public long Numero, CartaPorte, Solicitante, Destino, Destinatario, Transportista, Canjeador, Corredor;
        public long PesoNeto, Km, Establecimiento, KilosArribo;
        public int Especie, LocalidadOrigen, LocalidadDestino, Horas;
        public string Cosecha = "", Patente = "", Turno = "", Estado = Otorgado, Detalle = "";
        public DateTime Emision, Hasta;
        public DateTime? Rechazo, Definitivo, Arribo;
    }

    static readonly object Gate = new();
    static readonly Dictionary<long, Rec> Ctgs = new();
    /// <summary>Requests that named no vehicle, by waybill, until solicitarCTGDatoPendiente.</summary>
    static readonly Dictionary<long, Rec> Pendientes = new();
    static long lastCtg = 10100000000, lastOperacion;
    static JsonElement? lists;

    public IEnumerable<string> Paths => Versions.Select(v => Base + v);

    public async Task<IResult> Handle(HttpRequest request, StandInData data)
    {
        string version = request.Path.Value![Base.Length..];
        XNamespace ns = $"http://impl.service.wsctg.afip.gov.ar/CTGService_v{version}/";
        // dummy is a bare operation with no parameters: its body is empty and its action names it.
        if (request.Headers.TryGetValue("SOAPAction", out var action) && action.ToString().Trim('"').EndsWith("/dummy", StringComparison.Ordinal))
            return Soap.Reply(false, new XElement(ns + "dummyResponse", new XElement("response",
                new XElement("appserver", "OK"), new XElement("authserver", "OK"), new XElement("dbserver", "OK"))));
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
            "solicitarCTGDatoPendiente" => WithAuth(req, cuit => DatoPendiente(req, cuit)),
            "confirmarArribo" => WithAuth(req, cuit => Operar(req, "datosConfirmarArribo", cuit, ConfirmarArribo)),
            "confirmarDefinitivo" => WithAuth(req, cuit => Operar(req, "datosConfirmarDefinitivo", cuit, ConfirmarDefinitivo)),
            "anularCTG" => WithAuth(req, cuit => Operar(req, "datosAnularCTG", cuit, Anular)),
            "rechazarCTG" => WithAuth(req, cuit => Operar(req, "datosRechazarCTG", cuit, Rechazar)),
            "desviarCTGAOtroDestino" => WithAuth(req, cuit => Operar(req, "datosDesviarCTG", cuit,
                (r, d, c) => Desviar(r, d, Long(req, "cuitDestino"), list))),
            "desviarCTGAOtroEstablecimiento" => WithAuth(req, cuit => Operar(req, "datosDesviarCTG", cuit,
                (r, d, c) => DesviarEstablecimiento(r, d, Long(req, "establecimiento"), list))),
            "regresarAOrigenCTGRechazado" => WithAuth(req, cuit => Operar(req, "datosRegresarAOrigenCTGRechazado", cuit, Regresar)),
            "cambiarDestinoDestinatarioCTGRechazado" => WithAuth(req, cuit => Operar(req, "datosCambiarDestinoDestinatarioCTGRechazado", cuit,
                (r, d, c) => CambiarDestino(r, d, c, list))),
            "consultarCTG" => WithAuth(req, cuit => Consultar(req, cuit)),
            "consultarCTGExcel" => WithAuth(req, cuit => Excel(req, cuit, list)),
            "consultarConstanciaCTGPDF" => WithAuth(req, cuit => Constancia(req, cuit, list)),
            "consultarCTGRechazados" => WithAuth(req, cuit => Rechazados(cuit)),
            "consultarCTGActivosPorPatente" => WithAuth(req, cuit => ActivosPorPatente(req, cuit)),
            "CTGsPendientesResolucion" => WithAuth(req, cuit => PendientesResolucion(cuit)),
            "consultarEstablecimientos" => WithAuth(req, _ => [new XElement("arrayEstablecimientos",
                list.GetProperty("establecimientos").EnumerateArray().Select(e => new XElement("establecimiento", e.GetInt64())))]),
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
        lock (Gate)
        {
            if (Ctgs.Values.Any(c => c.CartaPorte == cartaPorte && c.Estado != Anulado))
                errors.Add($"La carta de porte {cartaPorte} ya tiene un CTG vigente");
            if (Pendientes.ContainsKey(cartaPorte))
                errors.Add($"La carta de porte {cartaPorte} tiene una solicitud pendiente de datos. Consultar metodo solicitarCTGDatoPendiente");
            if (errors.Count > 0) return [Errores([.. errors])];
            // With no vehicle named the request waits for it; the answer carries the waybill and the missing datum.
            if (r.Patente == "")
            {
                Pendientes[cartaPorte] = r;
                return
                [
                    new XElement("observacion", $"Solicitud de CTG para la carta de porte {cartaPorte} pendiente de datos"),
                    new XElement("datosSolicitarCTGResponse",
                        new XElement("cartaPorte", cartaPorte),
                        new XElement("arrayControles", new XElement("control",
                            new XElement("tipo", "P"), new XElement("descripcion", "Falta informar la patente del vehiculo")))),
                ];
            }
            return Otorgar(r);
        }
    }

    /// <summary>Completes a pending request of the caller with the vehicle, the carrier and the hours.</summary>
    static object?[] DatoPendiente(XElement? req, long cuit)
    {
        var d = Soap.Child(req, "datosSolicitarCTGDatoPendiente");
        long cartaPorte = Long(d, "cartaPorte");
        lock (Gate)
        {
            if (!Pendientes.TryGetValue(cartaPorte, out var r) || r.Solicitante != cuit)
                return [Errores($"La carta de porte {cartaPorte} no tiene una solicitud de CTG pendiente de datos")];
            if (Soap.Text(d, "patente") == "") return [Errores("La patente del vehiculo es obligatoria")];
            if (Soap.Child(d, "cantHoras") != null && Int(d, "cantHoras") <= 0) return [Errores("La cantidad de horas debe ser mayor a cero")];
            r.Patente = Soap.Text(d, "patente");
            if (Soap.Child(d, "cuitTransportista") != null) r.Transportista = Long(d, "cuitTransportista");
            if (Soap.Child(d, "cantHoras") != null) r.Horas = Int(d, "cantHoras");
            if (Soap.Text(d, "turno") != "") r.Turno = Soap.Text(d, "turno");
            Pendientes.Remove(cartaPorte);
            return Otorgar(r);
        }
    }

    /// <summary>Issues the CTG number of a request; the caller holds Gate.</summary>
    static object?[] Otorgar(Rec r)
    {
        // Numbers come from a counter that starts again from the fixed initial value of lastCtg
        // each time the process starts, so a CTG number can be issued again after a restart; the
        // tax authority's service never reissues a granted CTG number.
        r.Numero = ++lastCtg;
        r.Emision = DateTime.Now;
        r.Hasta = r.Emision.AddHours(r.Horas);
        Ctgs[r.Numero] = r;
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
        r.Arribo = DateTime.Now;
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
    static List<Rec> Buscar(XElement? req, long cuit)
    {
        var f = Soap.Child(req, "consultarCTGDatos");
        static DateTime? Dia(string s) =>
            DateTime.TryParseExact(s, "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, out var d) ? d : null;
        var desde = Dia(Soap.Text(f, "fechaEmisionDesde"));
        var hasta = Dia(Soap.Text(f, "fechaEmisionHasta"));
        lock (Gate)
            return Ctgs.Values.Where(r =>
                Interviene(r, cuit)
                && (Soap.Child(f, "ctg") == null || r.Numero == Long(f, "ctg"))
                && (Soap.Child(f, "cartaPorte") == null || r.CartaPorte == Long(f, "cartaPorte"))
                && (Soap.Child(f, "cuitDestino") == null || r.Destino == Long(f, "cuitDestino"))
                && (Soap.Child(f, "cuitSolicitante") == null || r.Solicitante == Long(f, "cuitSolicitante"))
                && (Soap.Text(f, "patente") == "" || r.Patente == Soap.Text(f, "patente"))
                && (desde == null || r.Emision.Date >= desde) && (hasta == null || r.Emision.Date <= hasta))
                .OrderBy(r => r.Numero).ToList();
    }

    static bool Interviene(Rec r, long cuit) => cuit == r.Solicitante || cuit == r.Destino || cuit == r.Destinatario;

    static object?[] Consultar(XElement? req, long cuit)
    {
        var found = Buscar(req, cuit);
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
        if (r == null || !Interviene(r, cuit))
            return [Errores($"El CTG {numero} no existe")];
        string especie = Especie(list, r.Especie);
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

    static string? DesviarEstablecimiento(Rec r, XElement? d, long establecimiento, JsonElement list)
    {
        if (!list.GetProperty("establecimientos").EnumerateArray().Any(e => e.GetInt64() == establecimiento))
            return $"El establecimiento {establecimiento} no es valido. Consultar metodo consultarEstablecimientos";
        var refusal = Desviar(r, d, r.Destino, list);
        if (refusal == null) r.Establecimiento = establecimiento;
        return refusal;
    }

    static string? Regresar(Rec r, XElement? d, long cuit)
    {
        if (cuit != r.Solicitante) return "Solo el solicitante regresa a origen un CTG rechazado";
        if (r.Estado != Rechazado) return $"El CTG {r.Numero} esta {r.Estado}: solo regresa a origen un CTG rechazado";
        r.Estado = RegresoOrigen;
        r.LocalidadDestino = r.LocalidadOrigen;
        if (Long(d, "kmARecorrer") > 0) r.Km = Long(d, "kmARecorrer");
        return null;
    }

    /// <summary>A rejected CTG sent to a new destination and receiver: it is in force again from now.</summary>
    static string? CambiarDestino(Rec r, XElement? d, long cuit, JsonElement list)
    {
        if (cuit != r.Solicitante) return "Solo el solicitante cambia el destino de un CTG rechazado";
        if (r.Estado != Rechazado) return $"El CTG {r.Numero} esta {r.Estado}: solo se cambia el destino de un CTG rechazado";
        int localidad = Int(d, "codigoLocalidadDestino");
        if (!LocalidadValida(list, localidad)) return $"La localidad de destino {localidad} no es valida";
        if (!CuitValido(Long(d, "cuitDestino"))) return "La CUIT del destino no es valida";
        if (!CuitValido(Long(d, "cuitDestinatario"))) return "La CUIT del destinatario no es valida";
        r.LocalidadDestino = localidad;
        r.Destino = Long(d, "cuitDestino");
        r.Destinatario = Long(d, "cuitDestinatario");
        if (Long(d, "kmARecorrer") > 0) r.Km = Long(d, "kmARecorrer");
        if (Soap.Text(d, "turno") != "") r.Turno = Soap.Text(d, "turno");
        r.Estado = Otorgado;
        r.Hasta = DateTime.Now.AddHours(r.Horas);
        return null;
    }

    static object[] Rechazo(Rec r) =>
    [
        new XElement("ctg", r.Numero), new XElement("cartaPorte", r.CartaPorte),
        new XElement("fechaRechazo", r.Rechazo is DateTime f ? Fecha(f) : ""),
        new XElement("destino", r.Destino), new XElement("destinatario", r.Destinatario), new XElement("observaciones", r.Detalle),
    ];

    static object?[] Rechazados(long cuit)
    {
        List<Rec> found;
        lock (Gate) found = Ctgs.Values.Where(r => r.Solicitante == cuit && r.Estado == Rechazado).OrderBy(r => r.Numero).ToList();
        if (found.Count == 0) return [Errores("No se encontraron CTG rechazados")];
        return [new XElement("arrayConsultarCTGRechazados", found.Select(r => new XElement("detalleConsultaCTGRechazado", Rechazo(r))))];
    }

    /// <summary>The caller's CTGs in force for a vehicle.</summary>
    static object?[] ActivosPorPatente(XElement? req, long cuit)
    {
        string patente = Soap.Text(req, "patente");
        if (patente == "") return [Errores("La patente es obligatoria")];
        List<Rec> found;
        lock (Gate)
            found = Ctgs.Values.Where(r => Interviene(r, cuit) && r.Patente == patente && r.Estado == Otorgado && r.Hasta >= DateTime.Now)
                .OrderBy(r => r.Numero).ToList();
        if (found.Count == 0) return [Errores($"No se encontraron CTG activos para la patente {patente}")];
        return [new XElement("arrayConsultarCTGActivosPorPatenteResponse", found.Select(r => new XElement("detalleConsultaCTGActivo",
            new XElement("ctg", r.Numero), new XElement("cartaPorte", r.CartaPorte), new XElement("patente", r.Patente),
            new XElement("pesoNeto", r.PesoNeto), new XElement("fechaEmision", Fecha(r.Emision)), new XElement("fechaVencimiento", Fecha(r.Hasta)),
            new XElement("usuarioSolicitante", r.Solicitante), new XElement("usuarioReal", r.Solicitante))))];
    }

    /// <summary>What waits on the caller: its rejected CTGs, the granted ones whose arrival it
    /// confirms and the confirmed ones awaiting the definitive confirmation. Always the three lists.</summary>
    static object?[] PendientesResolucion(long cuit)
    {
        List<Rec> all;
        lock (Gate) all = Ctgs.Values.Where(r => Interviene(r, cuit)).OrderBy(r => r.Numero).ToList();
        return
        [
            new XElement("arrayCTGsRechazadosAResolver", all.Where(r => r.Estado == Rechazado && r.Solicitante == cuit)
                .Select(r => new XElement("CTGRechazadosAResolver", Rechazo(r)))),
            new XElement("arrayCTGsOtorgadosAResolver", all.Where(r => r.Estado == Otorgado && (cuit == r.Destino || cuit == r.Destinatario))
                .Select(r => new XElement("CTGOtorgadosAResolver", new XElement("ctg", r.Numero), new XElement("cartaPorte", r.CartaPorte),
                    new XElement("fechaEmision", Fecha(r.Emision)), new XElement("destino", r.Destino)))),
            new XElement("arrayCTGsConfirmadosAResolver", all.Where(r => r.Estado == Confirmado)
                .Select(r => new XElement("CTGConfirmadosAResolver", new XElement("ctg", r.Numero), new XElement("cartaPorte", r.CartaPorte),
                    new XElement("fechaConfirmacionArribo", r.Arribo is DateTime f ? Fecha(f) : "")))),
        ];
    }

    /// <summary>consultarCTG's CTGs as a spreadsheet (SpreadsheetML, which Excel opens), base64.</summary>
    static object?[] Excel(XElement? req, long cuit, JsonElement list)
    {
        var found = Buscar(req, cuit);
        if (found.Count == 0) return [Errores("No se encontraron CTG para los datos informados")];
        XNamespace ss = "urn:schemas-microsoft-com:office:spreadsheet";
        XElement Row(IEnumerable<object> cells) => new(ss + "Row", cells.Select(c => new XElement(ss + "Cell",
            new XElement(ss + "Data", new XAttribute(ss + "Type", c is long ? "Number" : "String"), c))));
        object[] head = ["CTG", "Carta de porte", "Estado", "Fecha de emision", "Vigencia hasta", "Especie", "Localidad de origen",
            "Localidad de destino", "CUIT destino", "CUIT destinatario", "Patente", "Peso neto"];
        var book = new XElement(ss + "Workbook", new XAttribute("xmlns", ss.NamespaceName), new XAttribute(XNamespace.Xmlns + "ss", ss),
            new XElement(ss + "Worksheet", new XAttribute(ss + "Name", "CTG"), new XElement(ss + "Table", Row(head),
                found.Select(r => Row([r.Numero, r.CartaPorte, r.Estado, Fecha(r.Emision), Fecha(r.Hasta), Especie(list, r.Especie),
                    Localidad(list, r.LocalidadOrigen), Localidad(list, r.LocalidadDestino), r.Destino, r.Destinatario, r.Patente, r.PesoNeto])))));
        string text = "<?xml version=\"1.0\" encoding=\"utf-8\"?>\n<?mso-application progid=\"Excel.Sheet\"?>\n" + book;
        return [new XElement("archivo", Convert.ToBase64String(Encoding.UTF8.GetBytes(text)))];
    }

    /// <summary>The certificate of a CTG in force, as a one-page PDF, base64.</summary>
    static object?[] Constancia(XElement? req, long cuit, JsonElement list)
    {
        long numero = Long(req, "ctg");
        Rec? r;
        lock (Gate) Ctgs.TryGetValue(numero, out r);
        if (r == null || !Interviene(r, cuit)) return [Errores($"El CTG {numero} no existe")];
        if (r.Estado != Otorgado) return [Errores($"El CTG {numero} esta {r.Estado}: solo se imprime la constancia de un CTG otorgado")];
        string[] lines =
        [
            $"Constancia de CTG {r.Numero}", $"Carta de porte: {r.CartaPorte}", $"Solicitante: {r.Solicitante}",
            $"Destino: {r.Destino}  Destinatario: {r.Destinatario}", $"Especie: {Especie(list, r.Especie)}  Cosecha: {r.Cosecha}",
            $"Origen: {Localidad(list, r.LocalidadOrigen)}  Destino: {Localidad(list, r.LocalidadDestino)}",
            $"Patente: {r.Patente}  Peso neto: {r.PesoNeto} kg  Km: {r.Km}",
            $"Vigencia: {Fecha(r.Emision)} a {Fecha(r.Hasta)}",
        ];
        return [new XElement("archivo", Convert.ToBase64String(Pdf(lines)))];
    }

    /// <summary>A one-page PDF that writes each line in Helvetica.</summary>
    static byte[] Pdf(string[] lines)
    {
        var text = new StringBuilder("BT /F1 12 Tf 72 780 Td 18 TL");
        foreach (var l in lines) text.Append(" (").Append(l.Replace(@"\", @"\\").Replace("(", @"\(").Replace(")", @"\)")).Append(") '");
        text.Append(" ET");
        string[] objects =
        [
            "<< /Type /Catalog /Pages 2 0 R >>",
            "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
            "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Resources << /Font << /F1 4 0 R >> >> /Contents 5 0 R >>",
            "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>",
            $"<< /Length {text.Length} >>\nstream\n{text}\nendstream",
        ];
        var pdf = new StringBuilder("%PDF-1.4\n");
        var offsets = new List<int>();
        for (int i = 0; i < objects.Length; i++)
        {
            offsets.Add(pdf.Length);
            pdf.Append($"{i + 1} 0 obj\n{objects[i]}\nendobj\n");
        }
        int xref = pdf.Length;
        pdf.Append($"xref\n0 {objects.Length + 1}\n0000000000 65535 f \n");
        foreach (var o in offsets) pdf.Append($"{o:D10} 00000 n \n");
        pdf.Append($"trailer\n<< /Size {objects.Length + 1} /Root 1 0 R >>\nstartxref\n{xref}\n%%EOF\n");
        return Encoding.Latin1.GetBytes(pdf.ToString());
    }

    static string Especie(JsonElement list, int codigo) =>
        list.GetProperty("especies").EnumerateArray().Where(e => e.GetProperty("codigo").GetInt32() == codigo)
            .Select(e => e.GetProperty("descripcion").GetString()).FirstOrDefault() ?? "";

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
