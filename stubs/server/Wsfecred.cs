// Stand-in for the tax authority's MiPyME credit invoice service wsfecred (FECredService,
// namespace http://ar.gob.afip.wsfecred/FECredService/, document/literal wrapped, answered on
// fwshomo's /wsfecred/FECredService): the operations the proxy 002_WSAFIPFEC/src/FECTest sends
// for the fec jobs: consultarObligadoRecepcion, consultarMontoObligadoRecepcion, consultarCtaCte,
// consultarComprobantes, aceptarFECred, rechazarFECred and the code lists
// consultarTiposMotivosRechazo / consultarTiposFormasCancelacion.
// Each call's authRequest must carry a token and sign issued by the stand-in login service for
// "wsfecred" and that certificate's CUIT (else a SOAP fault). wsfecred.json holds the register
// of CUITs obliged to receive credit invoices, the minimum amounts by date, the code lists and
// the credit invoices the homologation environment holds (dated relative to the stand-in's
// start). Their current accounts live in memory and follow one state machine: Modificable ->
// Aceptada (by the buyer, expressly; or tacitly once the acceptance deadline has passed) or
// Rechazada (by the buyer, giving listed reasons).
using System.Globalization;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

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
    }

    static readonly object Gate = new();
    static JsonElement? data;
    static List<Cuenta>? cuentas;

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
    }

    /// <summary>An account still open after its acceptance deadline is accepted tacitly.</summary>
    static void Tacitas()
    {
        foreach (var c in cuentas!.Where(c => c.Estado == "Modificable" && DateTime.Today > c.VenAcep))
        {
            c.Estado = "Aceptada";
            c.TipoAcep = "Tacita";
            c.SaldoAceptado = c.Saldo;
            c.FechaEstado = c.VenAcep.AddDays(1);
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
        E("estado", E("estado", c.Estado switch { "Aceptada" => "Aceptado", "Rechazada" => "Rechazado", _ => "Recepcionado" }),
            E("fechaHoraEstado", Time(c.FechaEstado))),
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

    static object?[] ConsultarComprobantes(XElement op, long cuit)
    {
        string rol = Soap.Text(op, "rolCUITRepresentada");
        if (rol is not ("Emisor" or "Receptor")) return [Formato("rolCUITRepresentada", "El rol debe ser Emisor o Receptor")];
        var fecha = Soap.Child(op, "fecha");
        if (!DateTime.TryParse(Soap.Text(fecha, "desde"), CultureInfo.InvariantCulture, DateTimeStyles.None, out var desde)
            || !DateTime.TryParse(Soap.Text(fecha, "hasta"), CultureInfo.InvariantCulture, DateTimeStyles.None, out var hasta) || hasta < desde)
            return [Formato("fecha", "El rango de fechas no es válido")];
        string tipoFecha = Soap.Text(fecha, "tipo");
        long contraparte = Long(op, "CUITContraparte"), codTipo = Long(op, "codTipoCmp"), codCta = Long(op, "codCtaCte");
        string estadoCta = Soap.Text(op, "estadoCtaCte");
        var rows = cuentas!.Where(c => (rol == "Emisor" ? c.Emisor : c.Receptor) == cuit)
            .Where(c => contraparte == 0 || (rol == "Emisor" ? c.Receptor : c.Emisor) == contraparte)
            .Where(c => codTipo == 0 || c.CodTipoCmp == codTipo)
            .Where(c => codCta == 0 || c.Cod == codCta)
            .Where(c => estadoCta == "" || c.Estado == estadoCta)
            .Where(c =>
            {
                DateTime? f = tipoFecha switch
                {
                    "VenPago" => c.VenPago, "VenAcep" => c.VenAcep,
                    "Acep" => c.TipoAcep != null ? c.FechaEstado.Date : null,
                    _ => c.Emision,
                };
                return f != null && f >= desde && f <= hasta;
            }).ToList();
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
        c.Estado = "Aceptada";
        c.TipoAcep = "Expresa";
        c.SaldoAceptado = saldo;
        c.FechaEstado = DateTime.Now;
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
        c.Estado = "Rechazada";
        c.Motivos = motivos.Select(m => (m.Cod, lista[m.Cod], m.Just)).ToList();
        c.FechaEstado = DateTime.Now;
        return Operacion(c);
    }
}
