// Stand-in for the tax authority's invoice-with-item-detail service wsmtxca (MTXCAService, namespace
// http://impl.service.wsmtxca.afip.gov.ar/service/, document/literal: each operation sends
// <operation>Request and is answered with <operation>Response, their children unqualified): the
// operations the client 002_WSAFIPFEC/src/FXTEST/MTXCAService.cs calls. Each call's authRequest
// must carry a token and sign issued by the stand-in login service for "wsmtxca" and the CUIT of
// that certificate, or the answer is a SOAP fault. Voucher numbers, CAEs and CAEAs come from this
// process's own state; the lists from stubs/data/wsmtxca.json (the receiver VAT conditions from
// the wsfev1 list in wsfev1.json, by voucher class).
using System.Globalization;
using System.Security.Cryptography;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

/// <summary>
/// Answers the wsmtxca operations from process memory. Handle strips the Request suffix and checks
/// the namespace and SOAPAction, then answers dummy without authentication. For every other
/// operation, Auth resolves the CUIT from a Wsaa ticket and the operation switch builds the
/// response children. Last, Issued, Caeas and Unused are all guarded by Gate. They hold the last
/// number per CUIT, point of sale and type, the vouchers authorized or informed, the CAEAs granted,
/// and those reported unused. They start empty in each process, so numbering restarts at 1. The
/// parameter lists come from wsmtxca.json, read once.
/// </summary>
public sealed class Wsmtxca : IStandInService
{
    static readonly XNamespace N = "http://impl.service.wsmtxca.afip.gov.ar/service/";
    const string Service = "wsmtxca";

    sealed record Voucher(XElement Comprobante, long Caea);
    sealed record Caea(long Code, int Periodo, int Orden, DateTime Desde, DateTime Hasta, DateTime Tope, DateTime Proceso);

    static readonly object Gate = new();
    static readonly Dictionary<(long Cuit, int PtoVta, int Tipo), long> Last = new();
    static readonly Dictionary<(long Cuit, int PtoVta, int Tipo, long Nro), Voucher> Issued = new();
    static readonly Dictionary<(long Cuit, int Periodo, int Orden), Caea> Caeas = new();
    /// <summary>CAEAs reported unused: for one point of sale, or for all of them (PtoVta 0).</summary>
    static readonly HashSet<(long Cuit, long Caea, int PtoVta)> Unused = new();
    static JsonElement? table;

    public IEnumerable<string> Paths => ["/wsmtxca/services/MTXCAService"];

    public async Task<IResult> Handle(HttpRequest request, StandInData data)
    {
        var q = await Soap.Read(request);
        if (q == null) return Soap.Fault(false, true, "No se pudo interpretar el mensaje SOAP");
        var op = q.Operation;
        string name = op.Name.LocalName.EndsWith("Request", StringComparison.Ordinal) ? op.Name.LocalName[..^7] : op.Name.LocalName;
        if (op.Name.Namespace != N || (!string.IsNullOrEmpty(q.Action) && q.Action != N.NamespaceName + name))
            return Soap.Fault(q.Is12, true, "Operación desconocida: " + op.Name.LocalName);
        if (name == "dummy")
            return Reply(q.Is12, name, [new XElement(N + "dummyResult", U("appserver", "OK"), U("authserver", "OK"), U("dbserver", "OK"))]);

        var t = Table(data);
        var (cuit, denied) = Auth(op);
        if (denied != null)
        {
            Log.Line($"wsmtxca {name} -> fault {denied}");
            return Soap.Fault(q.Is12, true, denied);
        }
        object?[]? result = name switch
        {
            "autorizarComprobante" => Authorize(op, t, cuit, false, false),
            "autorizarAjusteIVA" => Authorize(op, t, cuit, false, true),
            "informarComprobanteCAEA" => Authorize(op, t, cuit, true, false),
            "informarAjusteIVACAEA" => Authorize(op, t, cuit, true, true),
            "consultarUltimoComprobanteAutorizado" => LastNumber(op, t, cuit),
            "consultarComprobante" => Consult(op, cuit),
            "solicitarCAEA" => CaeaRequest(op, cuit),
            "consultarCAEA" => CaeaConsult(op, cuit),
            "consultarCAEAEntreFechas" => CaeaBetween(op, cuit),
            "informarCAEANoUtilizado" => CaeaUnused(op, t, cuit, false),
            "informarCAEANoUtilizadoPtoVta" => CaeaUnused(op, t, cuit, true),
            "consultarPtosVtaCAEANoInformados" => CaeaPending(op, t, cuit),
            "consultarCotizacionMoneda" => Rate(op, t),
            "consultarTiposComprobante" => [List(t, "tiposComprobante", "arrayTiposComprobante", "codigoDescripcion")],
            "consultarTiposDocumento" => [List(t, "tiposDocumento", "arrayTiposDocumento", "codigoDescripcion")],
            "consultarAlicuotasIVA" => [List(t, "alicuotasIVA", "arrayAlicuotasIVA", "codigoDescripcion")],
            "consultarCondicionesIVA" => [List(t, "condicionesIVA", "arrayCondicionesIVA", "codigoDescripcion")],
            "consultarUnidadesMedida" => [List(t, "unidadesMedida", "arrayUnidadesMedida", "codigoDescripcion")],
            "consultarMonedas" => [List(t, "monedas", "arrayMonedas", "codigoDescripcion")],
            "consultarTiposTributo" => [List(t, "tiposTributo", "arrayTiposTributo", "codigoDescripcion")],
            "consultarTiposDatosAdicionales" => [List(t, "tiposDatosAdicionales", "arrayTiposDatosAdicionales", "codigoDescripcion")],
            "consultarActividadesVigentes" => [List(t, "actividades", "arrayActividades", "actividad")],
            "consultarPuntosVenta" => [PointsOfSale(t, null)],
            "consultarPuntosVentaCAE" => [PointsOfSale(t, "CAE")],
            "consultarPuntosVentaCAEA" => [PointsOfSale(t, "CAEA")],
            "consultarCondicionesIVAReceptor" => ReceiverConditions(op, t, data),
            _ => null,
        };
        if (result == null) return Soap.Fault(q.Is12, true, "Operación desconocida: " + op.Name.LocalName);
        Log.Line($"wsmtxca {name} cuit {cuit} -> " + string.Join(" ", result.OfType<XElement>().Select(e =>
            e.Name.LocalName == "arrayErrores" ? "errores " + string.Join(",", e.Descendants("codigo").Select(c => c.Value))
            : e.Name.LocalName == "resultado" ? "resultado " + e.Value : e.Name.LocalName)));
        return Reply(q.Is12, name, result);
    }

    static IResult Reply(bool is12, string name, object?[] children) =>
        Soap.Reply(is12, new XElement(N + (name + "Response"), children));

    /// <summary>An unqualified element, as the service writes every child of its messages.</summary>
    static XElement U(string name, params object?[] content) => new(name, content);

    static XElement Errors(IEnumerable<(int Code, string Msg)> errors) =>
        U("arrayErrores", errors.Select(e => U("codigoDescripcion", U("codigo", e.Code), U("descripcion", e.Msg))));

    static XElement Error(int code, string msg) => Errors([(code, msg)]);

    static string Date(DateTime d) => d.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture);
    static string Stamp(DateTime d) => d.ToString("yyyy-MM-dd'T'HH:mm:ss", CultureInfo.InvariantCulture);

    static int Int(XElement? p, string name) =>
        int.TryParse(Soap.Text(p, name), NumberStyles.Integer, CultureInfo.InvariantCulture, out var v) ? v : 0;
    static long Long(XElement? p, string name) =>
        long.TryParse(Soap.Text(p, name), NumberStyles.Integer, CultureInfo.InvariantCulture, out var v) ? v : 0;
    static DateTime? Day(XElement? p, string name) =>
        DateTime.TryParse(Soap.Text(p, name), CultureInfo.InvariantCulture, DateTimeStyles.None, out var d) ? d.Date : null;

    static JsonElement Table(StandInData data)
    {
        lock (Gate)
            return table ??= JsonDocument.Parse(File.ReadAllText(Path.Combine(data.Folder, "wsmtxca.json"))).RootElement.Clone();
    }

    static IEnumerable<JsonElement> Rows(JsonElement t, string list) => t.GetProperty(list).EnumerateArray();

    static string Field(JsonElement row, string name) =>
        row.TryGetProperty(name, out var v) ? (v.ValueKind == JsonValueKind.String ? v.GetString()! : v.GetRawText()) : "";

    static bool Listed(JsonElement t, string list, string code) => Rows(t, list).Any(r => Field(r, "codigo") == code);

    static JsonElement? PointOfSale(JsonElement t, int pto) =>
        Rows(t, "puntosVenta").Where(r => Field(r, "numeroPuntoVenta") == pto.ToString(CultureInfo.InvariantCulture))
            .Select(r => (JsonElement?)r).FirstOrDefault();

    /// <summary>The CUIT of the ticket that authRequest carries, or why it is refused.</summary>
    static (long Cuit, string? Denied) Auth(XElement op)
    {
        var a = Soap.Child(op, "authRequest");
        string token = Soap.Text(a, "token"), sign = Soap.Text(a, "sign");
        var ticket = token == "" || sign == "" ? null : Wsaa.Find(token, sign);
        if (ticket == null) return (0, "Token o Sign inválidos: no validaron las firmas digitales");
        if (ticket.Expires <= DateTimeOffset.Now) return (0, "El Token ha expirado");
        if (ticket.Service != Service) return (0, $"El Token no fue emitido para el servicio {Service}");
        if (Long(a, "cuitRepresentada") != ticket.Cuit) return (0, "La CUIT representada no está incluida en el Token");
        return (ticket.Cuit, null);
    }

    /// <summary>The CAEA granted to this CUIT with this code.</summary>
    static Caea? FindCaea(long cuit, long code) =>
        Caeas.Where(c => c.Key.Cuit == cuit && c.Value.Code == code).Select(c => c.Value).FirstOrDefault();

    static XElement CaeaXml(Caea c) =>
        U("CAEAResponse", U("CAEA", c.Code), U("periodo", c.Periodo), U("orden", c.Orden), U("fechaDesde", Date(c.Desde)),
            U("fechaHasta", Date(c.Hasta)), U("fechaTopeInforme", Date(c.Tope)), U("fechaProceso", Stamp(c.Proceso)));

    /// <summary>A 14-digit authorization code.</summary>
    static long NewCode() =>
        RandomNumberGenerator.GetInt32(1, 10) * 10_000_000_000_000L
        + RandomNumberGenerator.GetInt32(0, 1_000_000) * 10_000_000L + RandomNumberGenerator.GetInt32(0, 10_000_000);

    /// <summary>A copy with unqualified names and no attributes (no namespace declarations).</summary>
    static XElement Normalize(XElement e) =>
        new(e.Name.LocalName, e.Nodes().Select<XNode, object?>(n => n is XElement c ? Normalize(c) : n is XText x ? new XText(x.Value) : null));

    /// <summary>autorizarComprobante / autorizarAjusteIVA (CAE) and informarComprobanteCAEA /
    /// informarAjusteIVACAEA (a voucher issued under a CAEA granted before). A VAT adjustment must
    /// name the vouchers it adjusts, and each must have been authorized here.</summary>
    static object?[] Authorize(XElement op, JsonElement t, long cuit, bool caea, bool ajuste)
    {
        var c = Soap.Child(op, caea ? "comprobanteCAEARequest" : "comprobanteCAERequest");
        int tipo = Int(c, "codigoTipoComprobante"), pto = Int(c, "numeroPuntoVenta");
        long nro = Long(c, "numeroComprobante"), code = Long(c, "codigoAutorizacion");
        var fecha = Day(c, "fechaEmision");
        var now = DateTime.Now;
        var errors = new List<(int, string)>();
        if (c == null)
            errors.Add((100, "El comprobante es obligatorio"));
        else
        {
            if (!Listed(t, "tiposComprobante", tipo.ToString(CultureInfo.InvariantCulture)))
                errors.Add((101, "El campo codigoTipoComprobante no es válido. Consultar el método consultarTiposComprobante."));
            var pv = PointOfSale(t, pto);
            if (pv == null || Field(pv.Value, "emision") != (caea ? "CAEA" : "CAE") || Field(pv.Value, "bloqueado") == "S")
                errors.Add((102, $"El punto de venta {pto} no está habilitado para emitir comprobantes con {(caea ? "CAEA" : "CAE")}. Consultar el método consultarPuntosVenta{(caea ? "CAEA" : "CAE")}."));
            if (!Listed(t, "monedas", Soap.Text(c, "codigoMoneda")))
                errors.Add((105, "El campo codigoMoneda no es válido. Consultar el método consultarMonedas."));
            if (Soap.Child(c, "arrayItems")?.Elements().Any() != true)
                errors.Add((106, "El comprobante debe detallar al menos un ítem (arrayItems)."));
            if (fecha == null)
                errors.Add((104, "El campo fechaEmision es obligatorio."));
            else if (!caea && Math.Abs((fecha.Value - now.Date).TotalDays) > (Int(c, "codigoConcepto") == 1 ? 5 : 10))
                errors.Add((104, "La fechaEmision no puede diferir de la fecha actual en más de 5 días (productos) o 10 días (servicios)."));
            if (caea && Soap.Text(c, "codigoTipoAutorizacion") == "E")
                errors.Add((107, "El campo codigoTipoAutorizacion debe ser A (CAEA)."));
        }
        if (errors.Count > 0) return Refused(caea, errors, now);

        lock (Gate)
        {
            Caea? grant = null;
            if (caea)
            {
                grant = FindCaea(cuit, code);
                if (grant == null)
                    errors.Add((107, "El CAEA informado no fue otorgado a la CUIT emisora. Consultar el método consultarCAEA."));
                else if (fecha < grant.Desde || fecha > grant.Hasta)
                    errors.Add((104, "La fechaEmision debe estar dentro del período de vigencia del CAEA."));
                else if (Unused.Contains((cuit, code, 0)) || Unused.Contains((cuit, code, pto)))
                    errors.Add((303, "El CAEA fue informado como no utilizado para el punto de venta."));
            }
            if (ajuste)
            {
                var linked = Soap.Child(c, "arrayComprobantesAsociados")?.Elements().ToList() ?? [];
                if (linked.Count == 0)
                    errors.Add((108, "El ajuste de IVA debe informar los comprobantes asociados que ajusta (arrayComprobantesAsociados)."));
                foreach (var a in linked)
                {
                    long owner = Soap.Text(a, "cuit") == "" ? cuit : Long(a, "cuit");
                    if (!Issued.ContainsKey((owner, Int(a, "numeroPuntoVenta"), Int(a, "codigoTipoComprobante"), Long(a, "numeroComprobante"))))
                        errors.Add((108, $"El comprobante asociado {Int(a, "codigoTipoComprobante")}-{Int(a, "numeroPuntoVenta")}-{Long(a, "numeroComprobante")} no existe."));
                }
            }
            var key = (cuit, pto, tipo);
            Last.TryGetValue(key, out long last);
            if (nro != last + 1)
                errors.Add((103, $"El numeroComprobante debe ser el próximo a autorizar ({last + 1}). Consultar el método consultarUltimoComprobanteAutorizado."));
            if (errors.Count > 0) return Refused(caea, errors, now);

            if (!caea) code = NewCode();
            // A CAE always falls due 10 days after the emission date, and a CAEA voucher falls due
            // on the last day of its CAEA.
            var vto = caea ? grant!.Hasta : fecha!.Value.AddDays(10);
            var stored = Normalize(c!);
            foreach (var n in new[] { "codigoTipoAutorizacion", "codigoAutorizacion", "fechaVencimiento" })
                stored.Element(n)?.Remove();
            stored.Element("fechaEmision")!.AddAfterSelf(U("codigoTipoAutorizacion", caea ? "A" : "E"),
                U("codigoAutorizacion", code), U("fechaVencimiento", Date(vto)));
            Last[key] = nro;
            Issued[(cuit, pto, tipo, nro)] = new Voucher(stored, caea ? code : 0);
        }
        if (caea)
            return [U("resultado", "A"), U("fechaProceso", Stamp(now)),
                U("comprobanteCAEAResponse", U("codigoTipoComprobante", tipo), U("numeroPuntoVenta", pto),
                    U("numeroComprobante", nro), U("CAEA", code))];
        return [U("resultado", "A"),
            U("comprobanteResponse", U("codigoTipoComprobante", tipo), U("numeroPuntoVenta", pto), U("numeroComprobante", nro),
                U("fechaEmision", Date(fecha!.Value)), U("CAE", code), U("fechaVencimientoCAE", Date(fecha.Value.AddDays(10))))];
    }

    static object?[] Refused(bool caea, List<(int, string)> errors, DateTime now) =>
        caea ? [U("resultado", "R"), U("fechaProceso", Stamp(now)), Errors(errors)] : [U("resultado", "R"), Errors(errors)];

    static object?[] LastNumber(XElement op, JsonElement t, long cuit)
    {
        var r = Soap.Child(op, "consultaUltimoComprobanteAutorizadoRequest");
        int tipo = Int(r, "codigoTipoComprobante"), pto = Int(r, "numeroPuntoVenta");
        if (!Listed(t, "tiposComprobante", tipo.ToString(CultureInfo.InvariantCulture)))
            return [Error(101, "El campo codigoTipoComprobante no es válido. Consultar el método consultarTiposComprobante.")];
        if (PointOfSale(t, pto) == null)
            return [Error(102, $"El punto de venta {pto} no existe. Consultar el método consultarPuntosVenta.")];
        long last;
        lock (Gate) Last.TryGetValue((cuit, pto, tipo), out last);
        return [U("numeroComprobante", last)];
    }

    static object?[] Consult(XElement op, long cuit)
    {
        var r = Soap.Child(op, "consultaComprobanteRequest");
        lock (Gate)
            return Issued.TryGetValue((cuit, Int(r, "numeroPuntoVenta"), Int(r, "codigoTipoComprobante"), Long(r, "numeroComprobante")), out var v)
                ? [new XElement("comprobante", v.Comprobante.Nodes().Select(n => n is XElement e ? new XElement(e) : null))]
                : [Error(301, "No existe el comprobante consultado para la CUIT emisora.")];
    }

    /// <summary>The voucher this CUIT had authorized or informed with that point of sale, type and
    /// number (unqualified ComprobanteType children), for the invoice check stand-in.</summary>
    internal static XElement? Find(long cuit, int pto, int tipo, long nro)
    {
        lock (Gate)
            return Issued.TryGetValue((cuit, pto, tipo, nro), out var v) ? new XElement(v.Comprobante) : null;
    }

    static object?[] CaeaRequest(XElement op, long cuit)
    {
        var s = Soap.Child(op, "solicitudCAEA");
        int periodo = Int(s, "periodo"), orden = Int(s, "orden");
        int year = periodo / 100, month = periodo % 100;
        if (year < 2000 || year > 2100 || month < 1 || month > 12)
            return [Error(201, "El campo periodo debe tener el formato aaaamm.")];
        if (orden != 1 && orden != 2)
            return [Error(202, "El campo orden debe ser 1 (primera quincena) o 2 (segunda quincena).")];
        lock (Gate)
        {
            if (Caeas.ContainsKey((cuit, periodo, orden)))
                return [Error(203, "Ya existe un CAEA otorgado para el período y orden informados. Consultar el método consultarCAEA.")];
            // Each CAEA covers days 1 to 15 or 16 to the month's end, and its report deadline is 8
            // days after that. For example, periodo 202402 with orden 2 gives 16/02 to 29/02, with
            // a deadline of 08/03.
            var desde = new DateTime(year, month, orden == 1 ? 1 : 16);
            var hasta = orden == 1 ? new DateTime(year, month, 15) : new DateTime(year, month, DateTime.DaysInMonth(year, month));
            var c = new Caea(NewCode(), periodo, orden, desde, hasta, hasta.AddDays(8), DateTime.Now);
            Caeas[(cuit, periodo, orden)] = c;
            return [CaeaXml(c)];
        }
    }

    static object?[] CaeaConsult(XElement op, long cuit)
    {
        lock (Gate)
            return FindCaea(cuit, Long(op, "CAEA")) is { } c ? [CaeaXml(c)]
                : [Error(107, "El CAEA consultado no fue otorgado a la CUIT.")];
    }

    static object?[] CaeaBetween(XElement op, long cuit)
    {
        var desde = Day(op, "fechaDesde");
        var hasta = Day(op, "fechaHasta");
        if (desde == null || hasta == null || hasta < desde)
            return [Error(501, "Las fechas fechaDesde y fechaHasta deben formar un rango válido.")];
        lock (Gate)
        {
            var found = Caeas.Where(c => c.Key.Cuit == cuit && c.Value.Desde <= hasta && c.Value.Hasta >= desde)
                .Select(c => c.Value).OrderBy(c => c.Desde).ToList();
            return found.Count == 0 ? [Error(502, "No existen CAEA otorgados a la CUIT en el rango de fechas informado.")]
                : [U("arrayCAEAResponse", found.Select(CaeaXml))];
        }
    }

    /// <summary>informarCAEANoUtilizado (every point of sale) and ...PtoVta (one): refused when
    /// the CAEA has vouchers informed there or was reported already.</summary>
    static object?[] CaeaUnused(XElement op, JsonElement t, long cuit, bool onePoint)
    {
        long code = Long(op, "CAEA");
        int pto = onePoint ? Int(op, "numeroPuntoVenta") : 0;
        var now = DateTime.Now;
        string? error = null;
        int number = 0;
        lock (Gate)
        {
            var pv = onePoint ? PointOfSale(t, pto) : null;
            if (FindCaea(cuit, code) == null)
                (number, error) = (107, "El CAEA informado no fue otorgado a la CUIT.");
            else if (onePoint && (pv == null || Field(pv.Value, "emision") != "CAEA"))
                (number, error) = (102, $"El punto de venta {pto} no está habilitado para emitir comprobantes con CAEA.");
            else if (Issued.Any(i => i.Key.Cuit == cuit && i.Value.Caea == code && (!onePoint || i.Key.PtoVta == pto)))
                (number, error) = (302, "El CAEA tiene comprobantes informados" + (onePoint ? " para el punto de venta." : "."));
            else if (Unused.Contains((cuit, code, 0)) || Unused.Contains((cuit, code, pto)))
                (number, error) = (303, "El CAEA ya fue informado como no utilizado" + (onePoint ? " para el punto de venta." : "."));
            else
                Unused.Add((cuit, code, pto));
        }
        return error == null ? [U("resultado", "A"), U("fechaProceso", Stamp(now))]
            : [U("resultado", "R"), U("fechaProceso", Stamp(now)), Error(number, error)];
    }

    /// <summary>The CAEA points of sale that neither informed vouchers with this CAEA nor
    /// reported it unused.</summary>
    static object?[] CaeaPending(XElement op, JsonElement t, long cuit)
    {
        long code = Long(op, "CAEA");
        lock (Gate)
        {
            if (FindCaea(cuit, code) == null)
                return [Error(107, "El CAEA consultado no fue otorgado a la CUIT.")];
            var pending = Rows(t, "puntosVenta").Where(r => Field(r, "emision") == "CAEA").Where(r =>
            {
                int n = int.Parse(Field(r, "numeroPuntoVenta"), CultureInfo.InvariantCulture);
                return !Unused.Contains((cuit, code, 0)) && !Unused.Contains((cuit, code, n))
                    && !Issued.Any(i => i.Key.Cuit == cuit && i.Key.PtoVta == n && i.Value.Caea == code);
            }).ToList();
            return pending.Count == 0 ? [Error(304, "No existen puntos de venta sin informar para el CAEA.")]
                : [U("arrayPuntosVenta", pending.Select(PointXml))];
        }
    }

    static XElement PointXml(JsonElement r) =>
        U("puntoVenta", U("numeroPuntoVenta", Field(r, "numeroPuntoVenta")), U("bloqueado", Field(r, "bloqueado")),
            Field(r, "fechaBaja") == "" ? null : U("fechaBaja", Field(r, "fechaBaja")));

    static XElement PointsOfSale(JsonElement t, string? emision) =>
        U("arrayPuntosVenta", Rows(t, "puntosVenta").Where(r => emision == null || Field(r, "emision") == emision).Select(PointXml));

    static XElement List(JsonElement t, string list, string array, string item) =>
        U(array, Rows(t, list).Select(r => U(item, U("codigo", Field(r, "codigo")), U("descripcion", Field(r, "descripcion")))));

    static object?[] Rate(XElement op, JsonElement t)
    {
        string mon = Soap.Text(op, "codigoMoneda");
        if (!Listed(t, "monedas", mon))
            return [Error(105, "El campo codigoMoneda no es válido. Consultar el método consultarMonedas.")];
        // The rate is the single value stored for the currency in wsmtxca.json, the same on any
        // day.
        return t.GetProperty("cotizaciones").TryGetProperty(mon, out var v)
            ? [U("cotizacionMoneda", v.GetRawText())]
            : [Error(401, $"No existe cotización para la moneda {mon} en la fecha informada.")];
    }

    /// <summary>The receiver VAT conditions of the voucher type's class, from the wsfev1 list.</summary>
    static object?[] ReceiverConditions(XElement op, JsonElement t, StandInData data)
    {
        string tipo = Soap.Text(Soap.Child(op, "consultaCondicionesIVARequest"), "codigoTipoComprobante");
        var row = Rows(t, "tiposComprobante").Where(r => Field(r, "codigo") == tipo).Select(r => (JsonElement?)r).FirstOrDefault();
        if (row == null)
            return [Error(101, "El campo codigoTipoComprobante no es válido. Consultar el método consultarTiposComprobante.")];
        string clase = Field(row.Value, "clase");
        // Cmp_Clase may list several classes separated by "/", and a row is kept when the voucher
        // type's clase is one of them; a value such as A/B serves both class A and class B.
        var rows = data.Wsfev1.GetProperty("params").GetProperty("FEParamGetCondicionIvaReceptor").GetProperty("rows").EnumerateArray()
            .Where(r => Field(r, "Cmp_Clase").Split('/').Contains(clase));
        return [U("arrayCondicionesIVAReceptor", rows.Select(r => U("codigoDescripcion", U("codigo", Field(r, "Id")), U("descripcion", Field(r, "Desc")))))];
    }
}
