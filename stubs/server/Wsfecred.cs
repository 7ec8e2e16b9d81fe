// Stand-in for the tax authority's MiPyME credit invoice service wsfecred (FECredService,
// namespace http://ar.gob.afip.wsfecred/FECredService/, document/literal wrapped, answered on
// fwshomo's /wsfecred/FECredService): the operations the proxy 002_WSAFIPFEC/src/FECTest sends
// for the fec jobs: consultarObligadoRecepcion, consultarMontoObligadoRecepcion, consultarCtaCte,
// consultarCtasCtes, consultarComprobantes, consultarHistorialEstadosCtaCte,
// consultarHistorialEstadosComprobante, obtenerRemitos, aceptarFECred, rechazarFECred,
// informarCancelacionTotalFECred, informarFacturaAgtDptoCltv, consultarFacturasAgtDptoCltv,
// rechazarNotaDC and the lists consultarTiposMotivosRechazo, consultarTiposFormasCancelacion,
// consultarTiposAjustesOperacion and consultarTiposRetenciones.
// Each call's authRequest must carry a token and sign issued by the stand-in login service for
// "wsfecred" and that certificate's CUIT (else a SOAP fault). wsfecred.json holds the register
// of CUITs obliged to receive credit invoices, the minimum amounts by date, the code lists and
// the credit invoices the homologation environment holds (dated relative to the stand-in's
// start). Their current accounts live in memory and follow one state machine: Modificable ->
// Aceptada (by the buyer, expressly; or tacitly once the acceptance deadline has passed) or
// Rechazada (by the buyer, giving listed reasons); an accepted one -> InformadaAgDpto (the issuer
// placed it with a collective deposit agent) or CanceladaTotal (the buyer paid its accepted
// balance in listed forms). Each keeps its history of states. The debit/credit notes of
// wsfecred.json stay Recepcionado until their buyer rejects them.
using System.Globalization;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

/// <summary>
/// Keeps every account and note in static fields, loaded once from wsfecred.json on the first call,
/// so accepts, rejects and other changes last only while the process runs, unlike the real service,
/// which keeps them.
/// </summary>
public sealed class Wsfecred : IStandInService
{
    static readonly XNamespace N = "http://ar.gob.afip.wsfecred/FECredService/";
    const string Service = "wsfecred";

    sealed class Cuenta
    {
        public long Cod, Emisor, Receptor, NroCmp;
        public int CodTipoCmp, PtoVta;
        public required JsonElement Datos;
        public DateTime Emision, VenPago, VenAcep;
        public decimal Total, Saldo;
        public string Moneda = "PES";
        public string Estado = "Modificable";
        public DateTime FechaEstado;
        public string? TipoAcep;
        public decimal? SaldoAceptado;
        public List<(int Cod, string Desc, string Just)> Motivos = [];
        public List<(string Estado, DateTime Fecha)> Historial = [];
        public (long Cuit, string Razon, string IdCuenta, string Denominacion, DateTime Fecha)? Agente;
    }

    /// <summary>A debit or credit note on an account (wsfecred.json "notas"), which its buyer may reject.</summary>
    sealed class Nota
    {
        public required Cuenta Cuenta;
        public int CodTipoCmp, PtoVta;
        public long NroCmp;
        public List<(string Estado, DateTime Fecha)> Historial = [];
    }

    static readonly object Gate = new();
    static JsonElement? data;
    static List<Cuenta>? cuentas;
    static List<Nota>? notas;

    public IEnumerable<string> Paths => ["/wsfecred/FECredService"];

    public async Task<IResult> Handle(HttpRequest request, StandInData d)
    {
        var q = await Soap.Read(request);
        if (q == null) return Soap.Fault(false, true, "No se ha podido interpretar el mensaje SOAP");
        var op = q.Operation;
        string req = op.Name.LocalName;
        string name = req.EndsWith("Request") ? req[..^7] : req;
        if (op.Name.Namespace != N || (!string.IsNullOrEmpty(q.Action) && q.Action != N.NamespaceName + name))
            return Soap.Fault(q.Is12, true, $"Operación desconocida: {q.Action ?? req}");
        lock (Gate)
        {
            if (data == null) Load(d.Folder);
            var a = Soap.Child(op, "authRequest");
            string token = Soap.Text(a, "token"), sign = Soap.Text(a, "sign");
            var t = token == "" || sign == "" ? null : Wsaa.Find(token, sign);
            string? auth = t == null ? "Token y sign no válidos"
                : t.Expires <= DateTimeOffset.Now ? "El token ha expirado"
                : t.Service != Service ? $"El token no fue emitido para el servicio {Service}"
                : Long(a, "cuitRepresentada") != t.Cuit ? "La CUIT representada no está incluida en el token" : null;
            if (auth != null)
            {
                Log.Line($"wsfecred {name} -> fault {auth}");
                return Soap.Fault(q.Is12, true, auth);
            }
            long cuit = t!.Cuit;
            Tacitas();
            (string Return, object?[] Content)? result = name switch
            {
                "consultarObligadoRecepcion" => ("consultarObligadoRecepcionReturn", Obligado(op)),
                "consultarMontoObligadoRecepcion" => ("consultarMontoObligadoRecepcionReturn", Monto(op)),
                "consultarCtaCte" => ("consultarCtaCteReturn", ConsultarCtaCte(op, cuit)),
                "consultarComprobantes" => ("consultarCmpReturn", ConsultarComprobantes(op, cuit)),
                "aceptarFECred" => ("operacionFECredReturn", Aceptar(op, cuit)),
                "rechazarFECred" => ("operacionFECredReturn", Rechazar(op, cuit)),
                "consultarTiposMotivosRechazo" => ("codigoDescripcionReturn", [Lista("motivosRechazo")]),
                "consultarTiposFormasCancelacion" => ("codigoDescripcionReturn", [Lista("formasCancelacion")]),
                "consultarTiposAjustesOperacion" => ("codigoDescripcionReturn", [Lista("ajustesOperacion")]),
                "consultarTiposRetenciones" => ("consultarTiposRetencionesReturn", [Retenciones()]),
                "consultarCtasCtes" => ("consultarCtasCtesReturn", ConsultarCtasCtes(op, cuit)),
                "consultarHistorialEstadosCtaCte" => ("consultarHistorialEstadosCtaCteReturn", HistorialCtaCte(op, cuit)),
                "consultarHistorialEstadosComprobante" => ("consultarHistorialEstadosComprobanteReturn", HistorialComprobante(op, cuit)),
                "obtenerRemitos" => ("obtenerRemitosReturn", Remitos(op, cuit)),
                "informarCancelacionTotalFECred" => ("operacionFECredReturn", CancelacionTotal(op, cuit)),
                "informarFacturaAgtDptoCltv" => ("operacionFECredReturn", InformarAgente(op, cuit)),
                "consultarFacturasAgtDptoCltv" => ("consultarFacturasAgtDptoCltvReturn", FacturasAgente(op, cuit)),
                "rechazarNotaDC" => ("rechazarNotaDCReturn", RechazarNota(op, cuit)),
                _ => null,
            };
            if (result == null) return Soap.Fault(q.Is12, true, $"Operación desconocida: {name}");
            var errors = result.Value.Content.OfType<XElement>().FirstOrDefault(e => e.Name.LocalName.StartsWith("arrayErrores"));
            Log.Line($"wsfecred {name} -> " + (errors != null ? errors.Name.LocalName + " " + string.Join(",", errors.Descendants("codigo").Select(c => c.Value)) : "ok"));
            return Soap.Reply(q.Is12, new XElement(N + (name + "Response"), E(result.Value.Return, result.Value.Content)));
        }
    }

    static XElement E(string name, params object?[] content) => new(name, content);

    static string Date(DateTime x) => x.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture);
    static string Time(DateTime x) => x.ToString("yyyy-MM-dd'T'HH:mm:sszzz", CultureInfo.InvariantCulture);
    static string Dec(decimal x) => x.ToString("0.00", CultureInfo.InvariantCulture);

    static long Long(XElement? p, string name) =>
        long.TryParse(Soap.Text(p, name), NumberStyles.Integer, CultureInfo.InvariantCulture, out var v) ? v : 0;

    static XElement Errores(int code, string text) =>
        E("arrayErrores", E("codigoDescripcion", E("codigo", code), E("descripcion", text)));

    static XElement Formato(string field, string text) =>
        E("arrayErroresFormato", E("codigoDescripcionString", E("codigo", field), E("descripcion", text)));

    static void Load(string folder)
    {
        data = JsonDocument.Parse(File.ReadAllText(Path.Combine(folder, "wsfecred.json"))).RootElement.Clone();
        var today = DateTime.Today;
        cuentas = data.Value.GetProperty("comprobantes").EnumerateArray().Select(c =>
        {
            var emision = today.AddDays(-c.GetProperty("emitidoHaceDias").GetInt32());
            var total = c.GetProperty("importeTotal").GetDecimal();
            return new Cuenta
            {
                Cod = c.GetProperty("codCtaCte").GetInt64(), Emisor = c.GetProperty("cuitEmisor").GetInt64(),
                Receptor = c.GetProperty("cuitReceptor").GetInt64(), CodTipoCmp = c.GetProperty("codTipoCmp").GetInt32(),
                PtoVta = c.GetProperty("ptoVta").GetInt32(), NroCmp = c.GetProperty("nroCmp").GetInt64(), Datos = c,
                Emision = emision, VenPago = emision.AddDays(c.GetProperty("diasPago").GetInt32()),
                VenAcep = emision.AddDays(data.Value.GetProperty("diasAceptacion").GetInt32()),
                Total = total, Saldo = total, FechaEstado = emision,
            };
        }).ToList();
        foreach (var c in cuentas) c.Historial.Add(("Modificable", c.Emision));
        notas = data.Value.GetProperty("notas").EnumerateArray().Select(n =>
        {
            var cuenta = cuentas.First(c => c.Cod == n.GetProperty("codCtaCte").GetInt64());
            var nota = new Nota
            {
                Cuenta = cuenta, CodTipoCmp = n.GetProperty("codTipoCmp").GetInt32(),
                PtoVta = n.GetProperty("ptoVta").GetInt32(), NroCmp = n.GetProperty("nroCmp").GetInt64(),
            };
            nota.Historial.Add(("Recepcionado", today.AddDays(-n.GetProperty("emitidoHaceDias").GetInt32())));
            return nota;
        }).ToList();
    }

    static void Pasar(Cuenta c, string estado, DateTime fecha)
    {
        c.Estado = estado;
        c.FechaEstado = fecha;
        c.Historial.Add((estado, fecha));
    }

    /// <summary>An account still open after its acceptance deadline is accepted tacitly.</summary>
    static void Tacitas()
    {
        foreach (var c in cuentas!.Where(c => c.Estado == "Modificable" && DateTime.Today > c.VenAcep))
        {
            c.TipoAcep = "Tacita";
            c.SaldoAceptado = c.Saldo;
            Pasar(c, "Aceptada", c.VenAcep.AddDays(1));
        }
    }

    static XElement Lista(string name) =>
        E("arrayCodigoDescripcion", data!.Value.GetProperty(name).EnumerateArray().Select(x =>
            E("codigoDescripcion", E("codigo", x.GetProperty("codigo").GetInt32()), E("descripcion", x.GetProperty("descripcion").GetString()))));

    /// <summary>Since when the CUIT is obliged to receive credit invoices, or null.</summary>
    static DateTime? Obligacion(long cuit)
    {
        foreach (var o in data!.Value.GetProperty("obligados").EnumerateArray())
            if (o.GetProperty("cuit").GetInt64() == cuit)
                return DateTime.Parse(o.GetProperty("desde").GetString()!, CultureInfo.InvariantCulture);
        return null;
    }

    static object?[] Obligado(XElement op)
    {
        long cuit = Long(op, "cuitConsultada");
        if (cuit < 20_000_000_000 || cuit > 34_999_999_999) return [Formato("cuitConsultada", "La CUIT consultada no es válida")];
        var o = Obligacion(cuit);
        return o == null ? [E("respuesta", "N")] : [E("respuesta", "S"), E("desde", Date(o.Value))];
    }

    static object?[] Monto(XElement op)
    {
        long cuit = Long(op, "cuitConsultada");
        if (cuit < 20_000_000_000 || cuit > 34_999_999_999) return [Formato("cuitConsultada", "La CUIT consultada no es válida")];
        if (!DateTime.TryParse(Soap.Text(op, "fechaEmision"), CultureInfo.InvariantCulture, DateTimeStyles.None, out var fecha))
            return [Formato("fechaEmision", "La fecha de emisión no es válida")];
        var vigente = data!.Value.GetProperty("montos").EnumerateArray()
            .Select(m => (Desde: DateTime.Parse(m.GetProperty("desde").GetString()!, CultureInfo.InvariantCulture), Monto: m.GetProperty("monto").GetDecimal()))
            .Where(m => m.Desde <= fecha).OrderBy(m => m.Desde).LastOrDefault();
        if (vigente.Desde == default)
            return [Errores(1201, "No hay monto mínimo vigente para la fecha de emisión informada")];
        var o = Obligacion(cuit);
        return [E("obligado", o != null && o.Value <= fecha ? "S" : "N"), E("montoDesde", Dec(vigente.Monto))];
    }

    /// <summary>The account named by idCtaCte: its code, or the invoice (idFactura).</summary>
    static Cuenta? Find(XElement? id)
    {
        if (Soap.Child(id, "codCtaCte") != null) return cuentas!.FirstOrDefault(c => c.Cod == Long(id, "codCtaCte"));
        var f = Soap.Child(id, "idFactura");
        return cuentas!.FirstOrDefault(c => c.Emisor == Long(f, "CUITEmisor") && c.CodTipoCmp == Long(f, "codTipoCmp")
            && c.PtoVta == Long(f, "ptoVta") && c.NroCmp == Long(f, "nroCmp"));
    }

    /// <summary>
    /// The authorization type here is always E, which means a CAE. The real service gives A for an
    /// invoice authorized by a CAEA.
    /// </summary>
    static object?[] ComprobanteFields(Cuenta c) =>
    [
        E("cuitEmisor", c.Emisor), E("razonSocialEmi", c.Datos.GetProperty("razonSocialEmi").GetString()),
        E("codTipoCmp", c.CodTipoCmp), E("ptovta", c.PtoVta), E("nroCmp", c.NroCmp),
        E("cuitReceptor", c.Receptor), E("razonSocialRecep", c.Datos.GetProperty("razonSocialRecep").GetString()),
        E("tipoCodAuto", "E"), E("codAutorizacion", c.Datos.GetProperty("codAutorizacion").GetInt64()),
        E("fechaEmision", Date(c.Emision)), E("fechaPuestaDispo", Date(c.Emision)),
        E("fechaVenPago", Date(c.VenPago)), E("fechaVenAcep", Date(c.VenAcep)),
        E("importeTotal", Dec(c.Total)), E("codMoneda", c.Moneda), E("cotizacionMoneda", "1"),
        E("CBUEmisor", c.Datos.GetProperty("CBUEmisor").GetString()),
        E("esAnulacion", "N"), E("esPostAceptacion", "N"),
        E("codCtaCte", c.Cod),
        E("estado", E("estado", EstadoCmp(c.Estado)), E("fechaHoraEstado", Time(c.FechaEstado))),
        c.TipoAcep != null ? E("tipoAcep", c.TipoAcep) : null,
        c.TipoAcep != null ? E("fechaHoraAcep", Time(c.FechaEstado)) : null,
        c.Motivos.Count > 0 ? E("arrayMotivosRechazo", c.Motivos.Select(m => E("motivoRechazo",
            E("codMotivo", m.Cod), E("descMotivo", m.Desc), E("justificacion", m.Just)))) : null,
    ];

    static bool Parte(Cuenta c, long cuit) => cuit == c.Emisor || cuit == c.Receptor;

    static object?[] ConsultarCtaCte(XElement op, long cuit)
    {
        var c = Find(Soap.Child(op, "idCtaCte"));
        if (c == null || !Parte(c, cuit)) return [Errores(1301, "No existe la cuenta corriente para la CUIT representada")];
        return
        [
            E("ctaCte", E("codCtaCte", c.Cod), E("factura", ComprobanteFields(c)),
                E("importeTotalFC", Dec(c.Total)), E("saldo", Dec(c.Saldo)),
                c.SaldoAceptado is decimal s ? E("saldoAceptado", Dec(s)) : null,
                E("codMoneda", c.Moneda), E("cotizacionMonedaUlt", "1"),
                E("estadoCtaCte", E("estado", c.Estado), E("fechaHoraEstado", Time(c.FechaEstado)))),
        ];
    }

    /// <summary>The invoice's state that an account's state stands for.</summary>
    static string EstadoCmp(string cuenta) => cuenta switch
    {
        "Aceptada" or "CanceladaTotal" => "Aceptado", "Rechazada" => "Rechazado", "InformadaAgDpto" => "InformadaAgDpto", _ => "Recepcionado",
    };

    /// <summary>The date of an account that a date filter's tipo names, or null where it has none.</summary>
    static DateTime? FechaDe(Cuenta c, string tipo) => tipo switch
    {
        "VenPago" => c.VenPago, "VenAcep" => c.VenAcep,
        "Acep" => c.TipoAcep != null ? c.Historial.First(h => h.Estado == "Aceptada").Fecha.Date : null,
        "InfoAgDptoCltv" => c.Agente?.Fecha.Date,
        _ => c.Emision,
    };

    /// <summary>The date range of a FiltroFechaType, or null when it is not valid.</summary>
    static (DateTime Desde, DateTime Hasta, string Tipo)? Rango(XElement? fecha) =>
        DateTime.TryParse(Soap.Text(fecha, "desde"), CultureInfo.InvariantCulture, DateTimeStyles.None, out var desde)
        && DateTime.TryParse(Soap.Text(fecha, "hasta"), CultureInfo.InvariantCulture, DateTimeStyles.None, out var hasta) && hasta >= desde
            ? (desde, hasta, Soap.Text(fecha, "tipo")) : null;

    static object?[] ConsultarComprobantes(XElement op, long cuit)
    {
        string rol = Soap.Text(op, "rolCUITRepresentada");
        if (rol is not ("Emisor" or "Receptor")) return [Formato("rolCUITRepresentada", "El rol debe ser Emisor o Receptor")];
        if (Rango(Soap.Child(op, "fecha")) is not var (desde, hasta, tipoFecha)) return [Formato("fecha", "El rango de fechas no es válido")];
        long contraparte = Long(op, "CUITContraparte"), codTipo = Long(op, "codTipoCmp"), codCta = Long(op, "codCtaCte");
        string estadoCta = Soap.Text(op, "estadoCtaCte");
        var rows = cuentas!.Where(c => (rol == "Emisor" ? c.Emisor : c.Receptor) == cuit)
            .Where(c => contraparte == 0 || (rol == "Emisor" ? c.Receptor : c.Emisor) == contraparte)
            .Where(c => codTipo == 0 || c.CodTipoCmp == codTipo)
            .Where(c => codCta == 0 || c.Cod == codCta)
            .Where(c => estadoCta == "" || c.Estado == estadoCta)
            .Where(c => FechaDe(c, tipoFecha) is DateTime f && f >= desde && f <= hasta).ToList();
        // Every match comes back in a single page: nroPagina is always 1 and hayMas always N,
        // whatever page the request asks for. The real service splits long results into pages that
        // the caller walks through by page number.
        return
        [
            E("nroPagina", 1), E("hayMas", "N"),
            rows.Count > 0 ? E("arrayComprobantes", rows.Select(c => E("comprobante", ComprobanteFields(c)))) : null,
            rows.Count == 0 ? E("arrayObservaciones", E("codigoDescripcion", E("codigo", 1302), E("descripcion", "No se encontraron comprobantes para los filtros informados"))) : null,
        ];
    }

    static object?[] Operacion(Cuenta c) =>
        [E("idCtaCte", E("codCtaCte", c.Cod)), E("estadoCtaCte", E("estado", c.Estado), E("fechaHoraEstado", Time(c.FechaEstado)))];

    /// <summary>Checks shared by accept and reject: the account exists, the represented CUIT is
    /// its buyer and it is still open.</summary>
    static (Cuenta?, object?[]?) Abierta(XElement op, long cuit)
    {
        var c = Find(Soap.Child(op, "idCtaCte"));
        if (c == null || !Parte(c, cuit)) return (null, [Errores(1301, "No existe la cuenta corriente para la CUIT representada")]);
        if (c.Receptor != cuit) return (null, [Errores(1401, "Solo el receptor de la factura puede aceptarla o rechazarla")]);
        if (c.Estado != "Modificable")
            return (null, [..Operacion(c), Errores(1402, $"La cuenta corriente no es modificable (estado {c.Estado})")]);
        return (c, null);
    }

    static object?[] Aceptar(XElement op, long cuit)
    {
        var (c, error) = Abierta(op, cuit);
        if (c == null) return error!;
        if (!decimal.TryParse(Soap.Text(op, "saldoAceptado"), NumberStyles.Number, CultureInfo.InvariantCulture, out var saldo))
            return [Formato("saldoAceptado", "El saldo aceptado es obligatorio")];
        if (saldo != c.Saldo)
            return [..Operacion(c), Errores(1403, $"El saldo aceptado ({Dec(saldo)}) no coincide con el saldo de la cuenta corriente ({Dec(c.Saldo)})")];
        if (Soap.Text(op, "codMoneda") != c.Moneda)
            return [..Operacion(c), Errores(1404, "La moneda no coincide con la de la cuenta corriente")];
        c.TipoAcep = "Expresa";
        c.SaldoAceptado = saldo;
        Pasar(c, "Aceptada", DateTime.Now);
        return Operacion(c);
    }

    static object?[] Rechazar(XElement op, long cuit)
    {
        var (c, error) = Abierta(op, cuit);
        if (c == null) return error!;
        var lista = data!.Value.GetProperty("motivosRechazo").EnumerateArray()
            .ToDictionary(m => m.GetProperty("codigo").GetInt32(), m => m.GetProperty("descripcion").GetString()!);
        var motivos = Soap.Child(op, "arrayMotivosRechazo")?.Elements().Select(m => (Cod: (int)Long(m, "codMotivo"), Just: Soap.Text(m, "justificacion"))).ToList() ?? [];
        if (motivos.Count == 0) return [..Operacion(c), Errores(1405, "Debe informar al menos un motivo de rechazo")];
        var malo = motivos.FirstOrDefault(m => !lista.ContainsKey(m.Cod));
        if (malo != default) return [..Operacion(c), Errores(1406, $"El motivo de rechazo {malo.Cod} no existe (consultarTiposMotivosRechazo)")];
        c.Motivos = motivos.Select(m => (m.Cod, lista[m.Cod], m.Just)).ToList();
        Pasar(c, "Rechazada", DateTime.Now);
        return Operacion(c);
    }

    static XElement IdComprobante(string name, long emisor, long tipo, long pto, long nro) =>
        E(name, E("CUITEmisor", emisor), E("codTipoCmp", tipo), E("ptoVta", pto), E("nroCmp", nro));

    static XElement IdFactura(string name, Cuenta c) => IdComprobante(name, c.Emisor, c.CodTipoCmp, c.PtoVta, c.NroCmp);

    static object?[] Retenciones() =>
    [
        E("arrayTiposRetenciones", data!.Value.GetProperty("retenciones").EnumerateArray().Select(r => E("tipoRetencion",
            E("codigoJurisdiccion", r.GetProperty("codigoJurisdiccion").GetInt32()),
            E("descripcionJurisdiccion", r.GetProperty("descripcionJurisdiccion").GetString()),
            E("porcentajeRetencion", r.GetProperty("porcentajeRetencion").GetRawText())))),
    ];

    /// <summary>consultarCtasCtes: the accounts where the represented CUIT has the role given, by
    /// counterpart, state and (when given) a date range, in one page.</summary>
    static object?[] ConsultarCtasCtes(XElement op, long cuit)
    {
        string rol = Soap.Text(op, "rolCUITRepresentada");
        if (rol is not ("Emisor" or "Receptor")) return [Formato("rolCUITRepresentada", "El rol debe ser Emisor o Receptor")];
        var fecha = Soap.Child(op, "fecha");
        var rango = Rango(fecha);
        if (fecha != null && rango == null) return [Formato("fecha", "El rango de fechas no es válido")];
        long contraparte = Long(op, "CUITContraparte");
        string estado = Soap.Text(op, "estadoCtaCte");
        var rows = cuentas!.Where(c => (rol == "Emisor" ? c.Emisor : c.Receptor) == cuit)
            .Where(c => contraparte == 0 || (rol == "Emisor" ? c.Receptor : c.Emisor) == contraparte)
            .Where(c => estado == "" || c.Estado == estado)
            .Where(c => rango is not var (desde, hasta, tipo) || FechaDe(c, tipo) is DateTime f && f >= desde && f <= hasta).ToList();
        // This gives the same single page as consultarComprobantes, with no paging however many
        // accounts match.
        return
        [
            E("nroPagina", 1), E("hayMas", "N"),
            rows.Count > 0 ? E("arrayInfosCtaCte", rows.Select(c => E("infoCtaCte", E("codCtaCte", c.Cod), IdFactura("idFacturaCredito", c),
                E("cuitEmisor", c.Emisor), E("razonSocialEmi", c.Datos.GetProperty("razonSocialEmi").GetString()),
                E("cuitReceptor", c.Receptor), E("razonSocialRecep", c.Datos.GetProperty("razonSocialRecep").GetString()),
                E("importeTotalFC", Dec(c.Total)), E("saldo", Dec(c.Saldo)), E("codMoneda", c.Moneda), E("cotizacionMonedaUlt", "1"),
                E("estadoCtaCte", E("estado", c.Estado), E("fechaHoraEstado", Time(c.FechaEstado)))))) : null,
            rows.Count == 0 ? E("arrayObservaciones", E("codigoDescripcion", E("codigo", 1302), E("descripcion", "No se encontraron cuentas corrientes para los filtros informados"))) : null,
        ];
    }

    static object?[] HistorialCtaCte(XElement op, long cuit)
    {
        var c = Find(Soap.Child(op, "idCtaCte"));
        if (c == null || !Parte(c, cuit)) return [Errores(1301, "No existe la cuenta corriente para la CUIT representada")];
        return [E("idCtaCte", E("codCtaCte", c.Cod)), E("arrayHistorialEstados", c.Historial.Select(h =>
            E("estadoHistorico", E("estado", h.Estado), E("fechaHoraEstado", Time(h.Fecha)))))];
    }

    /// <summary>The invoice or note named by an IdComprobanteType: its account and, for a note, the note.</summary>
    static (Cuenta? Cuenta, Nota? Nota) Comprobante(XElement? id)
    {
        long emisor = Long(id, "CUITEmisor"), tipo = Long(id, "codTipoCmp"), pto = Long(id, "ptoVta"), nro = Long(id, "nroCmp");
        var c = cuentas!.FirstOrDefault(c => c.Emisor == emisor && c.CodTipoCmp == tipo && c.PtoVta == pto && c.NroCmp == nro);
        if (c != null) return (c, null);
        var n = notas!.FirstOrDefault(n => n.Cuenta.Emisor == emisor && n.CodTipoCmp == tipo && n.PtoVta == pto && n.NroCmp == nro);
        return (n?.Cuenta, n);
    }

    static object?[] HistorialComprobante(XElement op, long cuit)
    {
        var id = Soap.Child(op, "idComprobante");
        var (c, n) = Comprobante(id);
        if (c == null || !Parte(c, cuit)) return [Errores(1501, "No existe el comprobante para la CUIT representada")];
        var historial = n != null ? n.Historial
            : c.Historial.Select(h => (Estado: EstadoCmp(h.Estado), h.Fecha)).Where((h, i) => i == 0 || EstadoCmp(c.Historial[i - 1].Estado) != h.Estado).ToList();
        return [IdComprobante("idComprobante", Long(id, "CUITEmisor"), Long(id, "codTipoCmp"), Long(id, "ptoVta"), Long(id, "nroCmp")),
            E("arrayHistorialEstados", historial.Select(h => E("estadoHistorico", E("estado", h.Estado), E("fechaHoraEstado", Time(h.Fecha)))))];
    }

    /// <summary>obtenerRemitos: the shipping notes an invoice lists (wsfecred.json "remitos" of the invoice).</summary>
    static object?[] Remitos(XElement op, long cuit)
    {
        var (c, n) = Comprobante(Soap.Child(op, "idComprobante"));
        if (c == null || n != null || !Parte(c, cuit)) return [Errores(1501, "No existe el comprobante para la CUIT representada")];
        var remitos = c.Datos.TryGetProperty("remitos", out var r) ? r.EnumerateArray().ToList() : [];
        return [remitos.Count == 0 ? null : E("arrayIdsRemitos", remitos.Select(x => IdComprobante("idsComprobantes",
            x.GetProperty("CUITEmisor").GetInt64(), x.GetProperty("codTipoCmp").GetInt64(), x.GetProperty("ptoVta").GetInt64(), x.GetProperty("nroCmp").GetInt64())))];
    }

    /// <summary>informarCancelacionTotalFECred: the buyer tells that an accepted account was paid in
    /// full, in listed forms, for its accepted balance.</summary>
    static object?[] CancelacionTotal(XElement op, long cuit)
    {
        var c = Find(Soap.Child(op, "idCtaCte"));
        if (c == null || !Parte(c, cuit)) return [Errores(1301, "No existe la cuenta corriente para la CUIT representada")];
        if (c.Receptor != cuit) return [..Operacion(c), Errores(1601, "Solo el receptor de la factura puede informar su cancelacion total")];
        if (c.Estado is not ("Aceptada" or "InformadaAgDpto"))
            return [..Operacion(c), Errores(1602, $"Solo se cancela una cuenta corriente aceptada (estado {c.Estado})")];
        var formas = data!.Value.GetProperty("formasCancelacion").EnumerateArray().Select(f => f.GetProperty("codigo").GetInt64()).ToHashSet();
        var dadas = Soap.Child(op, "arrayFormasCancelacion")?.Elements().Select(f => Long(f, "codigo")).ToList() ?? [];
        if (dadas.Count == 0 || dadas.Any(f => !formas.Contains(f)))
            return [..Operacion(c), Errores(1603, "Las formas de cancelacion deben ser de consultarTiposFormasCancelacion")];
        if (!decimal.TryParse(Soap.Text(op, "importeCancelacion"), NumberStyles.Number, CultureInfo.InvariantCulture, out var importe))
            return [Formato("importeCancelacion", "El importe de cancelacion es obligatorio")];
        decimal saldo = c.SaldoAceptado ?? c.Saldo;
        if (importe != saldo)
            return [..Operacion(c), Errores(1604, $"El importe de cancelacion ({Dec(importe)}) no coincide con el saldo aceptado ({Dec(saldo)})")];
        c.Saldo = 0;
        Pasar(c, "CanceladaTotal", DateTime.Now);
        return Operacion(c);
    }

    /// <summary>informarFacturaAgtDptoCltv: the issuer tells that an accepted account was placed in
    /// an account of a collective deposit agent.</summary>
    static object?[] InformarAgente(XElement op, long cuit)
    {
        var c = Find(Soap.Child(op, "idCtaCte"));
        if (c == null || !Parte(c, cuit)) return [Errores(1301, "No existe la cuenta corriente para la CUIT representada")];
        if (c.Emisor != cuit) return [..Operacion(c), Errores(1701, "Solo el emisor de la factura puede informarla a un agente de deposito colectivo")];
        if (c.Estado != "Aceptada") return [..Operacion(c), Errores(1702, $"Solo se informa una cuenta corriente aceptada (estado {c.Estado})")];
        var a = Soap.Child(op, "ctaAgente");
        long agente = Long(a, "cuitAgente");
        if (agente < 20_000_000_000 || agente > 34_999_999_999) return [Formato("ctaAgente.cuitAgente", "La CUIT del agente no es válida")];
        if (Soap.Text(a, "idCuenta") == "") return [Formato("ctaAgente.idCuenta", "La cuenta en el agente es obligatoria")];
        var now = DateTime.Now;
        c.Agente = (agente, Soap.Text(a, "razonSocialAgente"), Soap.Text(a, "idCuenta"), Soap.Text(a, "denominacion"), now);
        Pasar(c, "InformadaAgDpto", now);
        return Operacion(c);
    }

    /// <summary>consultarFacturasAgtDptoCltv: the invoices of the represented CUIT informed to an
    /// agent, of one account when its id is given, within the date range.</summary>
    static object?[] FacturasAgente(XElement op, long cuit)
    {
        var id = Soap.Child(op, "idCtaCte");
        if (Rango(Soap.Child(op, "filtroFecha")) is not var (desde, hasta, tipo)) return [Formato("filtroFecha", "El rango de fechas no es válido")];
        var una = id != null && id.HasElements ? Find(id) : null;
        if (id != null && id.HasElements && (una == null || !Parte(una, cuit)))
            return [Errores(1301, "No existe la cuenta corriente para la CUIT representada")];
        var rows = cuentas!.Where(c => c.Agente != null && Parte(c, cuit) && (una == null || c == una))
            .Where(c => FechaDe(c, tipo) is DateTime f && f >= desde && f <= hasta).ToList();
        return [rows.Count == 0 ? null : E("arrayFacturasAgtDptoCltv", rows.Select(c => E("facturaInformada", IdFactura("idFactura", c),
            E("infoAgtDptoCltv", E("cuitAgente", c.Agente!.Value.Cuit), E("razonSocialAgente", c.Agente.Value.Razon),
                E("idCuenta", c.Agente.Value.IdCuenta), E("denominacion", c.Agente.Value.Denominacion)))))];
    }

    /// <summary>rechazarNotaDC: the buyer rejects a received debit or credit note, giving listed reasons.</summary>
    static object?[] RechazarNota(XElement op, long cuit)
    {
        var id = Soap.Child(op, "idComprobante");
        var (c, n) = Comprobante(id);
        if (n == null || !Parte(c!, cuit)) return [Errores(1501, "No existe la nota de debito o credito para la CUIT representada")];
        var ident = IdComprobante("idComprobante", c!.Emisor, n.CodTipoCmp, n.PtoVta, n.NroCmp);
        if (c.Receptor != cuit) return [ident, Errores(1801, "Solo el receptor de la nota puede rechazarla")];
        if (n.Historial[^1].Estado != "Recepcionado") return [ident, Errores(1802, $"La nota ya no esta pendiente (estado {n.Historial[^1].Estado})")];
        var lista = data!.Value.GetProperty("motivosRechazo").EnumerateArray().Select(m => m.GetProperty("codigo").GetInt64()).ToHashSet();
        var motivos = Soap.Child(op, "arrayMotivosRechazo")?.Elements().Select(m => Long(m, "codMotivo")).ToList() ?? [];
        if (motivos.Count == 0) return [ident, Errores(1405, "Debe informar al menos un motivo de rechazo")];
        if (motivos.Where(m => !lista.Contains(m)).Select(m => (long?)m).FirstOrDefault() is long malo)
            return [ident, Errores(1406, $"El motivo de rechazo {malo} no existe (consultarTiposMotivosRechazo)")];
        n.Historial.Add(("Rechazado", DateTime.Now));
        return [ident];
    }
}
