// Stand-in for the tax authority's former electronic invoice service wsfe (ServiceSoap binding,
// namespace http://ar.gov.afip.dif.facturaelectronica/, document/literal wrapped): the operations
// the proxy 001_WSAFIPFE/src/afipTest/Reference.vb calls. Each call's argAuth must carry a token
// and sign issued by the stand-in login service for "wsfe" and the CUIT of that certificate.
// Request ids, voucher numbers and CAEs are issued from this process's own state.
using System.Globalization;
using System.Security.Cryptography;
using System.Xml.Linq;

namespace StandIn;

public sealed class Wsfe : IStandInService
{
    static readonly XNamespace N = "http://ar.gov.afip.dif.facturaelectronica/";
    const string Service = "wsfe";
    /// <summary>Records a single FEAutRequest may carry (what FERecuperaQTYRequest answers).</summary>
    const int MaxRegistros = 250;

    sealed record Doc(long Numero, double Total, string Fecha, string Cae, string Vto);
    sealed record Lote(string Request, XElement Response);

    static readonly object Gate = new();
    /// <summary>
    /// Last, Issued, LastId and Lotes live only in memory, so a restart of the process forgets
    /// every number, request id, batch and CAE issued before it, whereas the real service keeps
    /// what it has authorized.
    /// </summary>
    static readonly Dictionary<(long Cuit, int PtoVta, int Tipo), long> Last = new();
    static readonly Dictionary<(long Cuit, int PtoVta, int Tipo), List<Doc>> Issued = new();
    static readonly Dictionary<long, long> LastId = new();
    static readonly Dictionary<(long Cuit, long Id), Lote> Lotes = new();

    public IEnumerable<string> Paths => ["/wsfe/service.asmx"];

    public async Task<IResult> Handle(HttpRequest request, StandInData data)
    {
        var q = await Soap.Read(request);
        if (q == null) return Soap.Fault(false, true, "Server was unable to read request.");
        string name = q.Operation.Name.LocalName;
        if (q.Operation.Name.Namespace != N || (!string.IsNullOrEmpty(q.Action) && q.Action != N.NamespaceName + name))
            return Soap.Fault(q.Is12, true, $"Server did not recognize the value of HTTP Header SOAPAction: {q.Action ?? name}.");
        var op = q.Operation;
        // FEDummy answers OK for the application, database and authentication servers without
        // checking anything, while the real service reports the actual state of those servers.
        object?[]? result = name switch
        {
            "FEDummy" => [E("appserver", "OK"), E("dbserver", "OK"), E("authserver", "OK")],
            "FERecuperaQTYRequest" => WithAuth(op, _ => [E("qty", E("value", MaxRegistros))], () => [E("qty", E("value", 0))]),
            "FEUltNroRequest" => WithAuth(op, UltNro, () => [E("nro", E("value", 0))]),
            "FERecuperaLastCMPRequest" => WithAuth(op, cuit => LastCmp(op, cuit), () => [E("cbte_nro", 0)]),
            "FEAutRequest" => WithAuth(op, cuit => Autorizar(op, cuit), () => []),
            "FEConsultaCAERequest" => WithAuth(op, cuit => ConsultaCae(op, cuit), () => [E("Resultado", 0)]),
            _ => null,
        };
        if (result == null)
            return Soap.Fault(q.Is12, true, $"Server did not recognize the value of HTTP Header SOAPAction: {q.Action ?? name}.");
        Log.Line($"wsfe {name} -> {Summary(result)}");
        return Soap.Reply(q.Is12, E(name + "Response", E(name + "Result", result)));
    }

    static XElement E(string name, params object?[] content) => new(N + name, content);

    static XElement RError(int code, string msg) => E("RError", E("percode", code), E("perrmsg", msg));

    static readonly XElement Ok = RError(0, "OK");

    static int Int(XElement? p, string name) =>
        int.TryParse(Soap.Text(p, name), NumberStyles.Integer, CultureInfo.InvariantCulture, out var v) ? v : 0;

    static long Long(XElement? p, string name) =>
        long.TryParse(Soap.Text(p, name), NumberStyles.Integer, CultureInfo.InvariantCulture, out var v) ? v : 0;

    static double Dbl(XElement? p, string name) =>
        double.TryParse(Soap.Text(p, name), NumberStyles.Float, CultureInfo.InvariantCulture, out var v) ? v : 0;

    static string Summary(object?[] result)
    {
        var err = result.OfType<XElement>().FirstOrDefault(e => e.Name.LocalName == "RError");
        var res = result.OfType<XElement>().FirstOrDefault(e => e.Name.LocalName == "FecResp");
        return (res != null ? "resultado " + Soap.Text(res, "resultado") + " " : "")
            + (err != null ? "percode " + Soap.Text(err, "percode") : "ok");
    }

    /// <summary>Checks argAuth. On failure the answer holds the empty shape of the operation's
    /// result and an RError (1000 token, 1001 CUIT).</summary>
    static object?[] WithAuth(XElement op, Func<long, object?[]> body, Func<object?[]> empty)
    {
        var a = Soap.Child(op, "argAuth");
        string token = Soap.Text(a, "Token"), sign = Soap.Text(a, "Sign");
        var t = token == "" || sign == "" ? null : Wsaa.Find(token, sign);
        string? error = t == null ? "Usuario no autorizado a realizar esta operacion. ValidacionDeToken: No validaron las firmas digitales"
            : t.Expires <= DateTimeOffset.Now ? "Usuario no autorizado a realizar esta operacion. ValidacionDeToken: El token ha expirado"
            : t.Service != Service ? $"Usuario no autorizado a realizar esta operacion. ValidacionDeToken: El token no fue emitido para el servicio {Service}"
            : null;
        if (error != null) return [.. empty(), RError(1000, error)];
        if (Long(a, "cuit") != t!.Cuit)
            return [.. empty(), RError(1001, "La CUIT informada no corresponde a la del token")];
        return body(t.Cuit);
    }

    static object?[] UltNro(long cuit)
    {
        long id;
        lock (Gate) LastId.TryGetValue(cuit, out id);
        return [E("nro", E("value", id)), new XElement(Ok)];
    }

    static object?[] LastCmp(XElement op, long cuit)
    {
        var t = Soap.Child(op, "argTCMP");
        long last;
        lock (Gate) Last.TryGetValue((cuit, Int(t, "PtoVta"), Int(t, "TipoCbte")), out last);
        return [E("cbte_nro", last), new XElement(Ok)];
    }

    /// <summary>A copy with every element in the service namespace and no attributes.</summary>
    static XElement Normalize(XElement e) =>
        new(N + e.Name.LocalName,
            e.Nodes().Select<XNode, object?>(n => n is XElement c ? Normalize(c) : n is XText t ? new XText(t.Value) : null));

    /// <summary>FEAutRequest: a batch with a header id above the last one used by the CUIT. Each
    /// record's range must follow the last number of its point of sale and type (motivo 11); the
    /// same batch sent again under the same id gets its first answer again, as a reprocess.</summary>
    static object?[] Autorizar(XElement op, long cuit)
    {
        var fer = Soap.Child(op, "Fer");
        var cab = Soap.Child(fer, "Fecr");
        var dets = Soap.Child(fer, "Fedr")?.Elements().ToList() ?? [];
        long id = Long(cab, "id");
        int cant = Int(cab, "cantidadreg");
        if (cab == null || dets.Count == 0)
            return [RError(1002, "Fecr y Fedr son obligatorios")];
        if (cant != dets.Count)
            return [RError(1003, "cantidadreg no coincide con la cantidad de registros de Fedr")];
        if (cant > MaxRegistros)
            return [RError(1004, $"cantidadreg supera el maximo de {MaxRegistros} registros (FERecuperaQTYRequest)")];

        string canon = Normalize(fer!).ToString(SaveOptions.DisableFormatting);
        lock (Gate)
        {
            if (Lotes.TryGetValue((cuit, id), out var lote))
            {
                if (lote.Request != canon)
                    return [RError(1005, $"El id {id} ya fue utilizado con otro lote. Consultar FEUltNroRequest")];
                var again = new XElement(lote.Response);
                again.Element(N + "FecResp")!.Element(N + "reproceso")!.Value = "S";
                return [.. again.Elements()];
            }
            LastId.TryGetValue(cuit, out long lastId);
            if (id <= lastId)
                return [RError(1006, $"El id debe ser mayor al ultimo utilizado ({lastId}). Consultar FEUltNroRequest")];

            var now = DateTime.Now;
            string hoy = now.ToString("yyyyMMdd", CultureInfo.InvariantCulture);
            var resp = new List<XElement>();
            int aprobados = 0;
            string motivoCab = "00";
            foreach (var d in dets)
            {
                int pto = Int(d, "punto_vta"), tipo = Int(d, "tipo_cbte");
                long desde = Long(d, "cbt_desde"), hasta = Long(d, "cbt_hasta");
                string fch = Soap.Text(d, "fecha_cbte");
                if (fch == "") fch = hoy;
                var key = (cuit, pto, tipo);
                Last.TryGetValue(key, out long last);
                string motivo = "00";
                if (desde != last + 1 || hasta < desde)
                    motivo = "11";
                else if (!DateTime.TryParseExact(fch, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, out _))
                    motivo = "06";
                string cae = "NULL", vto = "NULL";
                if (motivo == "00")
                {
                    cae = NewCode();
                    vto = DateTime.ParseExact(fch, "yyyyMMdd", CultureInfo.InvariantCulture).AddDays(10)
                        .ToString("yyyyMMdd", CultureInfo.InvariantCulture);
                    Last[key] = hasta;
                    if (!Issued.TryGetValue(key, out var docs)) Issued[key] = docs = [];
                    for (long n = desde; n <= hasta; n++)
                        docs.Add(new Doc(n, Dbl(d, "imp_total"), fch, cae, vto));
                    aprobados++;
                }
                else if (motivoCab == "00") motivoCab = motivo;
                resp.Add(E("FEDetalleResponse",
                    E("tipo_doc", Int(d, "tipo_doc")), E("nro_doc", Long(d, "nro_doc")), E("tipo_cbte", tipo),
                    E("punto_vta", pto), E("cbt_desde", desde), E("cbt_hasta", hasta),
                    E("imp_total", Soap.Text(d, "imp_total")), E("imp_tot_conc", Soap.Text(d, "imp_tot_conc")),
                    E("imp_neto", Soap.Text(d, "imp_neto")), E("impto_liq", Soap.Text(d, "impto_liq")),
                    E("impto_liq_rni", Soap.Text(d, "impto_liq_rni")), E("imp_op_ex", Soap.Text(d, "imp_op_ex")),
                    E("cae", cae), E("fecha_cbte", fch), E("fecha_serv_desde", Soap.Text(d, "fecha_serv_desde")),
                    E("fecha_serv_hasta", Soap.Text(d, "fecha_serv_hasta")), E("fecha_venc_pago", Soap.Text(d, "fecha_venc_pago")),
                    E("fecha_vto", vto), E("resultado", motivo == "00" ? "A" : "R"), E("motivo", motivo)));
            }
            LastId[cuit] = id;
            var answer = new XElement(N + "answer",
                E("FecResp", E("id", id), E("cuit", cuit), E("fecha_cae", hoy), E("cantidadreg", cant),
                    E("resultado", aprobados == dets.Count ? "A" : aprobados == 0 ? "R" : "P"),
                    E("motivo", motivoCab), E("reproceso", "N"), E("presta_serv", Int(cab, "presta_serv"))),
                E("FedResp", resp),
                new XElement(Ok));
            Lotes[(cuit, id)] = new Lote(canon, answer);
            return [.. new XElement(answer).Elements()];
        }
    }

    /// <summary>FEConsultaCAERequest: Resultado 1 when the emitter issued that voucher with that
    /// CAE, total and date; 0 otherwise.</summary>
    static object?[] ConsultaCae(XElement op, long cuit)
    {
        var r = Soap.Child(op, "argCAERequest");
        long emisor = Long(r, "cuit_emisor"), nro = Long(r, "cbt_nro");
        bool ok;
        lock (Gate)
        {
            var doc = Issued.TryGetValue((emisor, Int(r, "punto_vta"), Int(r, "tipo_cbte")), out var docs)
                ? docs.FirstOrDefault(x => x.Numero == nro) : null;
            ok = doc != null && doc.Cae == Soap.Text(r, "cae") && doc.Fecha == Soap.Text(r, "fecha_cbte")
                && Math.Abs(doc.Total - Dbl(r, "imp_total")) < 0.005;
        }
        return [E("Resultado", ok ? 1 : 0), new XElement(Ok)];
    }

    /// <summary>A 14-digit authorization code.</summary>
    static string NewCode() =>
        RandomNumberGenerator.GetInt32(1, 10).ToString(CultureInfo.InvariantCulture)
        + RandomNumberGenerator.GetInt32(0, 1_000_000).ToString("D6", CultureInfo.InvariantCulture)
        + RandomNumberGenerator.GetInt32(0, 10_000_000).ToString("D7", CultureInfo.InvariantCulture);
}
