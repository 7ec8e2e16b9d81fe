// Stand-in for the tax authority's electronic invoice service wsfev1 (ServiceSoap binding,
// namespace http://ar.gov.afip.dif.FEV1/, document/literal wrapped): every operation the proxy
// 001_WSAFIPFE/src/f1AFIPTest/Service.vb calls. Each call's Auth must carry a token and sign
// issued by the stand-in login service for "wsfe" and the CUIT of that certificate. Numbers,
// CAEs and CAEAs are issued from this process's own state; lookup lists come from wsfev1.json.
using System.Globalization;
using System.Security.Cryptography;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

/// <summary>
/// Answers every wsfev1 call from dictionaries held in this process and guarded by one lock, so all
/// numbers, CAEs, CAEAs and no-movement reports it issued are lost when the process ends, while the
/// real service keeps them.
/// </summary>
public static class Wsfev1
{
    static readonly XNamespace N = "http://ar.gov.afip.dif.FEV1/";
    const string Service = "wsfe";
    const string NoData = "No existen datos en nuestros registros para los parametros ingresados.";

    sealed record Doc(long Desde, long Hasta, string Request, string Code, bool Caea, XElement Consulta);

    static readonly object Gate = new();
    static readonly Dictionary<(long Cuit, int PtoVta, int Tipo), long> Last = new();
    static readonly Dictionary<(long Cuit, int PtoVta, int Tipo), List<Doc>> Issued = new();
    static readonly Dictionary<(long Cuit, int Periodo, int Orden), XElement> Caeas = new();
    static readonly List<(long Cuit, string Caea, int PtoVta, string FchProceso)> SinMov = new();

    public static async Task<IResult> Handle(HttpRequest request, StandInData data)
    {
        var q = await Soap.Read(request);
        if (q == null) return Soap.Fault(false, true, "Server was unable to read request.");
        string name = q.Operation.Name.LocalName;
        if (!string.IsNullOrEmpty(q.Action) && q.Action != N.NamespaceName + name)
            return Soap.Fault(q.Is12, true, $"Server did not recognize the value of HTTP Header SOAPAction: {q.Action}.");
        var op = q.Operation;
        object?[]? result = op.Name.Namespace != N ? null : name switch
        {
            "FEDummy" => [E("AppServer", "OK"), E("DbServer", "OK"), E("AuthServer", "OK")],
            "FECompTotXRequest" => WithAuth(op, _ => [E("RegXReq", RegXReq(data))]),
            "FECompUltimoAutorizado" => WithAuth(op, cuit => UltimoAutorizado(op, cuit)),
            "FECAESolicitar" => WithAuth(op, cuit => Authorize(op, data, cuit, "FeCAEReq", false)),
            "FECAEARegInformativo" => WithAuth(op, cuit => Authorize(op, data, cuit, "FeCAEARegInfReq", true)),
            "FECompConsultar" => WithAuth(op, cuit => Consultar(op, cuit)),
            "FECAEASolicitar" => WithAuth(op, cuit => CaeaSolicitar(op, cuit)),
            "FECAEAConsultar" => WithAuth(op, cuit => CaeaConsultar(op, cuit)),
            "FECAEASinMovimientoInformar" => WithAuth(op, cuit => SinMovInformar(op, cuit)),
            "FECAEASinMovimientoConsultar" => WithAuth(op, cuit => SinMovConsultar(op, cuit)),
            "FEParamGetCotizacion" => WithAuth(op, _ => Cotizacion(op, data)),
            _ when data.Wsfev1.GetProperty("params").TryGetProperty(name, out var list)
                => WithAuth(op, _ => Param(op, name, list)),
            _ => null,
        };
        if (result == null)
            return Soap.Fault(q.Is12, true, $"Server did not recognize the value of HTTP Header SOAPAction: {q.Action ?? name}.");
        Log.Line($"wsfev1 {name} -> {Summary(result)}");
        return Soap.Reply(q.Is12, E(name + "Response", E(name + "Result", result)));
    }

    static XElement E(string name, params object?[] content) => new(N + name, content);

    static XElement Errors(int code, string msg) =>
        E("Errors", E("Err", E("Code", code), E("Msg", msg)));

    static XElement Obs(IEnumerable<(int Code, string Msg)> obs) =>
        E("Observaciones", obs.Select(o => E("Obs", E("Code", o.Code), E("Msg", o.Msg))));

    static int Int(XElement? p, string name) =>
        int.TryParse(Soap.Text(p, name), NumberStyles.Integer, CultureInfo.InvariantCulture, out var v) ? v : 0;

    static long Long(XElement? p, string name) =>
        long.TryParse(Soap.Text(p, name), NumberStyles.Integer, CultureInfo.InvariantCulture, out var v) ? v : 0;

    static int RegXReq(StandInData data) => data.Wsfev1.GetProperty("RegXReq").GetInt32();

    static string Summary(object?[] result) =>
        string.Join(" ", result.OfType<XElement>().Select(e =>
            e.Name.LocalName == "Errors" ? "Err " + string.Join(",", e.Descendants(N + "Code").Select(c => c.Value))
            : e.Element(N + "Resultado")?.Value is string r ? e.Name.LocalName + " " + r
            : e.Name.LocalName));

    /// <summary>Checks Auth; on failure the answer holds only Errors (600/601).</summary>
    static object?[] WithAuth(XElement op, Func<long, object?[]> body)
    {
        var a = Soap.Child(op, "Auth");
        string token = Soap.Text(a, "Token"), sign = Soap.Text(a, "Sign");
        if (token == "" || sign == "")
            return [Errors(600, "ValidacionDeToken: No se informaron Token y Sign")];
        var t = Wsaa.Find(token, sign);
        if (t == null)
            return [Errors(600, "ValidacionDeToken: No validaron las firmas digitales")];
        if (t.Expires <= DateTimeOffset.Now)
            return [Errors(600, "ValidacionDeToken: El token ha expirado")];
        if (t.Service != Service)
            return [Errors(600, $"ValidacionDeToken: El token no fue emitido para el servicio {Service}")];
        if (Long(a, "Cuit") != t.Cuit)
            return [Errors(601, "CUIT representada no incluida en Token")];
        return body(t.Cuit);
    }

    static object?[] UltimoAutorizado(XElement op, long cuit)
    {
        int pto = Int(op, "PtoVta"), tipo = Int(op, "CbteTipo");
        long last;
        lock (Gate) Last.TryGetValue((cuit, pto, tipo), out last);
        return [E("PtoVta", pto), E("CbteTipo", tipo), E("CbteNro", last)];
    }

    /// <summary>FECAESolicitar (caea false) and FECAEARegInformativo (caea true).</summary>
    static object?[] Authorize(XElement op, StandInData data, long cuit, string reqName, bool caea)
    {
        var req = Soap.Child(op, reqName);
        var cab = Soap.Child(req, "FeCabReq");
        var dets = Soap.Child(req, "FeDetReq")?.Elements().ToList() ?? [];
        int cant = Int(cab, "CantReg"), pto = Int(cab, "PtoVta"), tipo = Int(cab, "CbteTipo");
        if (cab == null || dets.Count == 0)
            return [Errors(10000, "FeCabReq y FeDetReq son obligatorios")];
        if (cant != dets.Count)
            return [Errors(10001, "CantReg debe coincidir con la cantidad de registros de FeDetReq")];
        if (cant > RegXReq(data))
            return [Errors(10002, $"CantReg supera el maximo de {RegXReq(data)} registros por request (FECompTotXRequest)")];
        if (!Listed(data, "FEParamGetTiposCbte", tipo))
            return [Errors(10007, "El campo CbteTipo no es valido. Consultar metodo FEParamGetTiposCbte.")];
        if (pto < 1 || pto > 99998)
            return [Errors(10008, "El campo PtoVta debe estar comprendido entre 1 y 99998")];

        var now = DateTime.Now;
        string proc = now.ToString("yyyyMMddHHmmss", CultureInfo.InvariantCulture);
        var detResp = new List<XElement>();
        int approved = 0, repeated = 0;
        lock (Gate)
        {
            var key = (cuit, pto, tipo);
            if (!Issued.TryGetValue(key, out var docs)) Issued[key] = docs = [];
            foreach (var d in dets)
            {
                long desde = Long(d, "CbteDesde"), hasta = Long(d, "CbteHasta");
                string fch = Soap.Text(d, "CbteFch");
                if (fch == "") fch = now.ToString("yyyyMMdd", CultureInfo.InvariantCulture);
                string canon = Normalize(d).ToString(SaveOptions.DisableFormatting);
                string caeaCode = caea ? Soap.Text(d, "CAEA") : "";
                Last.TryGetValue(key, out long last);
                var obs = new List<(int, string)>();
                string code = "", vto = "";

                var same = docs.FirstOrDefault(x => x.Desde == desde && x.Request == canon);
                if (same != null)
                {
                    // The same record sent again: the real service answers it again (Reproceso S).
                    code = same.Code;
                    vto = Soap.Text(same.Consulta, "FchVto");
                    repeated++;
                }
                else
                {
                    // Only the numbering, the order of CbteDesde and CbteHasta, the date format
                    // and, for CAEA records, the grant are checked here. The real service also
                    // rejects records whose amounts, VAT or document data do not add up, and this
                    // stub approves them.
                    if (desde != last + 1)
                        obs.Add((10016, "El numero o fecha del comprobante no se corresponde con el proximo a autorizar. Consultar metodo FECompUltimoAutorizado."));
                    if (hasta < desde)
                        obs.Add((10011, "El campo CbteHasta debe ser mayor o igual a CbteDesde."));
                    if (!DateTime.TryParseExact(fch, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, out var date))
                        obs.Add((10036, "El campo CbteFch tiene un formato invalido (yyyymmdd)."));
                    XElement? grant = caea ? FindCaea(cuit, caeaCode) : null;
                    if (caea && grant == null)
                        obs.Add((1502, "El CAEA informado no fue otorgado a la CUIT emisora."));
                    if (obs.Count == 0)
                    {
                        // The CAE is a random 14-digit number, and its due date is the voucher
                        // date plus 10 days. The real service issues the code and the due date
                        // itself.
                        code = caea ? caeaCode : NewCode();
                        vto = caea ? Soap.Text(grant, "FchVigHasta")
                                   : date.AddDays(10).ToString("yyyyMMdd", CultureInfo.InvariantCulture);
                        Last[key] = hasta;
                        docs.Add(new Doc(desde, hasta, canon, code, caea,
                            Consulta(d, fch, code, vto, proc, pto, tipo, caea)));
                    }
                }
                if (obs.Count == 0) approved++;
                detResp.Add(E(caea ? "FECAEADetResponse" : "FECAEDetResponse",
                    E("Concepto", Int(d, "Concepto")), E("DocTipo", Int(d, "DocTipo")), E("DocNro", Long(d, "DocNro")),
                    E("CbteDesde", desde), E("CbteHasta", hasta), E("CbteFch", fch),
                    E("Resultado", obs.Count == 0 ? "A" : "R"),
                    obs.Count > 0 ? Obs(obs) : null,
                    caea ? E("CAEA", caeaCode) : new[] { E("CAE", code), E("CAEFchVto", vto) }));
            }
        }
        string res = approved == dets.Count ? "A" : approved == 0 ? "R" : "P";
        return [E("FeCabResp", E("Cuit", cuit), E("PtoVta", pto), E("CbteTipo", tipo), E("FchProceso", proc),
                    E("CantReg", cant), E("Resultado", res), E("Reproceso", repeated > 0 && repeated == approved ? "S" : "N")),
                E("FeDetResp", detResp)];
    }

    static bool Listed(StandInData data, string param, int id) =>
        data.Wsfev1.GetProperty("params").GetProperty(param).GetProperty("rows").EnumerateArray()
            .Any(r => r.GetProperty("Id").GetRawText().Trim('"') == id.ToString(CultureInfo.InvariantCulture));

    /// <summary>A 14-digit authorization code.</summary>
    static string NewCode() =>
        RandomNumberGenerator.GetInt32(1, 10).ToString(CultureInfo.InvariantCulture)
        + RandomNumberGenerator.GetInt32(0, 1_000_000).ToString("D6", CultureInfo.InvariantCulture)
        + RandomNumberGenerator.GetInt32(0, 10_000_000).ToString("D7", CultureInfo.InvariantCulture);

    /// <summary>A copy with every element in the service namespace and no attributes (no namespace
    /// declarations, no xsi:type naming a request type).</summary>
    static XElement Normalize(XElement e) =>
        new(N + e.Name.LocalName,
            e.Nodes().Select<XNode, object?>(n => n is XElement c ? Normalize(c) : n is XText t ? new XText(t.Value) : null));

    /// <summary>What FECompConsultar answers for an issued record (FECompConsResponse).</summary>
    static XElement Consulta(XElement det, string fch, string code, string vto, string proc, int pto, int tipo, bool caea)
    {
        var fields = Normalize(det).Elements().Where(x => x.Name.LocalName is not ("CAEA" or "CbteFchHsGen")).ToList();
        var f = fields.FirstOrDefault(x => x.Name.LocalName == "CbteFch");
        if (f != null) f.Value = fch;
        else fields.Insert(fields.FindIndex(x => x.Name.LocalName == "CbteHasta") + 1, E("CbteFch", fch));
        return E("ResultGet", fields, E("Resultado", "A"), E("CodAutorizacion", code),
            E("EmisionTipo", caea ? "CAEA" : "CAE"), E("FchVto", vto), E("FchProceso", proc),
            E("PtoVta", pto), E("CbteTipo", tipo));
    }

    static object?[] Consultar(XElement op, long cuit)
    {
        var r = Soap.Child(op, "FeCompConsReq");
        int tipo = Int(r, "CbteTipo"), pto = Int(r, "PtoVta");
        long nro = Long(r, "CbteNro");
        lock (Gate)
        {
            var doc = Issued.TryGetValue((cuit, pto, tipo), out var docs)
                ? docs.FirstOrDefault(x => x.Desde <= nro && nro <= x.Hasta) : null;
            return doc == null ? [Errors(602, NoData)] : [new XElement(doc.Consulta)];
        }
    }

    /// <summary>The FECompConsultar record (ResultGet) of the voucher this CUIT had issued with that
    /// point of sale, type and number, for the invoice check stand-in.</summary>
    internal static XElement? Find(long cuit, int pto, int tipo, long nro)
    {
        lock (Gate)
            return Issued.TryGetValue((cuit, pto, tipo), out var docs)
                && docs.FirstOrDefault(x => x.Desde <= nro && nro <= x.Hasta) is { } d ? new XElement(d.Consulta) : null;
    }

    static XElement? FindCaea(long cuit, string code) =>
        Caeas.Where(c => c.Key.Cuit == cuit && Soap.Text(c.Value, "CAEA") == code).Select(c => c.Value).FirstOrDefault();

    static object?[] CaeaSolicitar(XElement op, long cuit)
    {
        int periodo = Int(op, "Periodo"), orden = Int(op, "Orden");
        int year = periodo / 100, month = periodo % 100;
        if (year < 2000 || year > 2100 || month < 1 || month > 12)
            return [Errors(15003, "El campo Periodo debe tener el formato yyyymm.")];
        if (orden != 1 && orden != 2)
            return [Errors(15004, "El campo Orden debe ser 1 (primera quincena) o 2 (segunda quincena).")];
        lock (Gate)
        {
            if (Caeas.ContainsKey((cuit, periodo, orden)))
                return [Errors(15008, "Existe un CAEA otorgado para el periodo y orden informados. Consultar metodo FECAEAConsultar.")];
            var desde = new DateTime(year, month, orden == 1 ? 1 : 16);
            var hasta = orden == 1 ? new DateTime(year, month, 15) : new DateTime(year, month, DateTime.DaysInMonth(year, month));
            string D(DateTime d) => d.ToString("yyyyMMdd", CultureInfo.InvariantCulture);
            var get = E("ResultGet", E("CAEA", NewCode()), E("Periodo", periodo), E("Orden", orden),
                E("FchVigDesde", D(desde)), E("FchVigHasta", D(hasta)), E("FchTopeInf", D(hasta.AddDays(8))),
                E("FchProceso", DateTime.Now.ToString("yyyyMMddHHmmss", CultureInfo.InvariantCulture)));
            Caeas[(cuit, periodo, orden)] = get;
            return [new XElement(get)];
        }
    }

    static object?[] CaeaConsultar(XElement op, long cuit)
    {
        lock (Gate)
            return Caeas.TryGetValue((cuit, Int(op, "Periodo"), Int(op, "Orden")), out var get)
                ? [new XElement(get)] : [Errors(602, NoData)];
    }

    static object?[] SinMovInformar(XElement op, long cuit)
    {
        int pto = Int(op, "PtoVta");
        string caea = Soap.Text(op, "CAEA");
        string proc = DateTime.Now.ToString("yyyyMMddHHmmss", CultureInfo.InvariantCulture);
        string? error = null;
        lock (Gate)
        {
            if (FindCaea(cuit, caea) == null)
                error = "El CAEA informado no fue otorgado a la CUIT emisora.";
            else if (Issued.Any(i => i.Key.Cuit == cuit && i.Key.PtoVta == pto && i.Value.Any(d => d.Caea && d.Code == caea)))
                error = "El CAEA tiene comprobantes informados para el punto de venta.";
            else if (SinMov.Any(s => s.Cuit == cuit && s.Caea == caea && s.PtoVta == pto))
                error = "Ya se informo el CAEA sin movimiento para el punto de venta.";
            else
                SinMov.Add((cuit, caea, pto, proc));
        }
        return [E("CAEA", caea), E("FchProceso", proc), E("PtoVta", pto), E("Resultado", error == null ? "A" : "R"),
                error == null ? null : Errors(1502, error)];
    }

    static object?[] SinMovConsultar(XElement op, long cuit)
    {
        int pto = Int(op, "PtoVta");
        string caea = Soap.Text(op, "CAEA");
        lock (Gate)
        {
            var rows = SinMov.Where(s => s.Cuit == cuit && (caea == "" || s.Caea == caea) && (pto == 0 || s.PtoVta == pto))
                .Select(s => E("FECAEASinMov", E("CAEA", s.Caea), E("FchProceso", s.FchProceso), E("PtoVta", s.PtoVta)))
                .ToList();
            return rows.Count == 0 ? [Errors(602, NoData)] : [E("ResultGet", rows)];
        }
    }

    static object?[] Cotizacion(XElement op, StandInData data)
    {
        string mon = Soap.Text(op, "MonId"), fch = Soap.Text(op, "FchCotiz");
        if (fch == "") fch = DateTime.Now.ToString("yyyyMMdd", CultureInfo.InvariantCulture);
        // The rate is looked up in wsfev1.json by currency alone. FchCotiz is only echoed back, so
        // every date gets the same rate, while the real service answers the rate for the date
        // asked.
        if (!data.Wsfev1.GetProperty("cotizaciones").TryGetProperty(mon, out var v))
            return [Errors(602, NoData)];
        return [E("ResultGet", E("MonId", mon), E("MonCotiz", v.GetRawText()), E("FchCotiz", fch))];
    }

    /// <summary>An FEParamGet* list from wsfev1.json; each row's fields become child elements in order.</summary>
    static object?[] Param(XElement op, string name, JsonElement list)
    {
        string item = list.GetProperty("item").GetString()!;
        IEnumerable<JsonElement> rows = list.GetProperty("rows").EnumerateArray();
        string clase = Soap.Text(op, "ClaseCmp");
        if (clase != "")
            rows = rows.Where(r => !r.TryGetProperty("Cmp_Clase", out var c) || c.GetString()!.Split('/').Contains(clase));
        var items = rows.Select(r => E(item, r.EnumerateObject().Select<JsonProperty, XElement>(p =>
            E(p.Name, p.Value.ValueKind == JsonValueKind.String ? p.Value.GetString()! : p.Value.GetRawText())))).ToList();
        return items.Count == 0 ? [Errors(602, NoData)] : [E("ResultGet", items)];
    }
}
