// Stand-in for the tax authority's fiscal bonus invoice service wsbfe (namespace
// http://ar.gov.afip.dif.bfe/, /wsbfe/service.asmx) and its version 1 wsbfev1 (namespace
// http://ar.gov.afip.dif.bfev1/, /wsbfev1/service.asmx), document/literal wrapped: the operations
// the proxies 001_WSAFIPFE/src/bAFIPTest and bAFIPTest1 call. Both versions keep one register of
// vouchers and take tickets of the login service for "wsbfe". Voucher, the engine below, also
// serves the surety insurance service (Wsseg.cs), whose operations have the same shape under the
// prefix SEG. Numbers, ids and CAEs come from this process's state; lists from stubs/data/<service>.json.
using System.Globalization;
using System.Security.Cryptography;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

public sealed class Wsbfe : IStandInService
{
    static readonly Voucher Engine = new("BFE", "wsbfe", "wsbfe.json", true, [],
        ("http://ar.gov.afip.dif.bfe/", false), ("http://ar.gov.afip.dif.bfev1/", true));

    public IEnumerable<string> Paths => ["/wsbfe/service.asmx", "/wsbfev1/service.asmx"];

    public Task<IResult> Handle(HttpRequest request, StandInData data) => Engine.Handle(request, data);
}

/// <summary>One voucher service: operations &lt;P&gt;Authorize, &lt;P&gt;GetCMP, &lt;P&gt;GetLast_CMP,
/// &lt;P&gt;GetLast_ID, &lt;P&gt;GetPARAM_* and &lt;P&gt;Dummy, answered in each of its namespaces (a
/// namespace marked v1 also takes the operations the json marks "v1").</summary>
public sealed class Voucher(string prefix, string service, string file, bool zona, string[] extraImportes,
    params (string Ns, bool V1)[] versions)
{
    // Error codes of this stand-in: authentication, then the checks of a voucher in the order made.
    const int ErrToken = 1000, ErrCuit = 1001, ErrId = 1010, ErrTipoCbte = 1011, ErrPtoVta = 1012,
        ErrNumero = 1013, ErrFecha = 1014, ErrTipoDoc = 1015, ErrMoneda = 1016, ErrZona = 1017,
        ErrItems = 1018, ErrItem = 1019, ErrTotal = 1020, ErrNoExiste = 1030, ErrCotizacion = 1031;

    sealed record Stored(string Request, XElement Result, XElement Cmp);

    readonly object gate = new();
    /// <summary>
    /// The last numbers and Ids live only in this object, so after a restart GetLast_CMP and
    /// GetLast_ID answer 0 and numbering starts again at 1, unlike the real service, which keeps
    /// its register of vouchers across sessions.
    /// </summary>
    readonly Dictionary<(long Cuit, int PtoVta, int Tipo), long> last = new();
    readonly Dictionary<(long Cuit, int PtoVta, int Tipo, long Nro), Stored> issued = new();
    readonly Dictionary<long, long> lastId = new();
    readonly Dictionary<(long Cuit, long Id), Stored> byId = new();
    JsonElement? lists;

    public async Task<IResult> Handle(HttpRequest request, StandInData data)
    {
        var q = await Soap.Read(request);
        if (q == null) return Soap.Fault(false, true, "Server was unable to read request.");
        var op = q.Operation;
        string name = op.Name.LocalName;
        var version = versions.FirstOrDefault(v => v.Ns == op.Name.NamespaceName);
        if (version.Ns == null || (!string.IsNullOrEmpty(q.Action) && q.Action != version.Ns + name))
            return Soap.Fault(q.Is12, true, $"Server did not recognize the value of HTTP Header SOAPAction: {q.Action ?? name}.");
        XNamespace n = version.Ns;
        var json = Lists(data);
        string op2 = name.StartsWith(prefix, StringComparison.Ordinal) ? name[prefix.Length..] : "";
        object?[]? result = op2 switch
        {
            "Dummy" => [E(n, "AppServer", "OK"), E(n, "DbServer", "OK"), E(n, "AuthServer", "OK")],
            "Authorize" => Authorize(n, op, json),
            "GetCMP" => WithAuth(n, Soap.Child(op, "Auth"), cuit => GetCmp(n, op, cuit)),
            "GetLast_CMP" => WithAuth(n, Soap.Child(op, "Auth"), cuit => LastCmp(n, op, cuit)),
            "GetLast_ID" => WithAuth(n, Soap.Child(op, "Auth"), cuit => LastId(n, cuit)),
            "GetCotizacion" when version.V1 && json.TryGetProperty("cotizaciones", out var ctz)
                => WithAuth(n, Soap.Child(op, "Auth"), _ => Cotizacion(n, op, ctz)),
            _ when json.GetProperty("params").TryGetProperty(op2, out var list)
                    && (version.V1 || !list.TryGetProperty("v1", out _))
                => WithAuth(n, Soap.Child(op, "Auth"), _ => Param(n, op, list)),
            _ => null,
        };
        if (result == null)
            return Soap.Fault(q.Is12, true, $"Server did not recognize the value of HTTP Header SOAPAction: {q.Action ?? name}.");
        Log.Line($"{service}{(version.V1 ? "v1" : "")} {name} -> {Summary(n, result)}");
        return Soap.Reply(q.Is12, E(n, name + "Response", E(n, name + "Result", result)));
    }

    JsonElement Lists(StandInData data)
    {
        lock (gate)
        {
            if (lists == null)
            {
                using var doc = JsonDocument.Parse(File.ReadAllText(Path.Combine(data.Folder, file)));
                lists = doc.RootElement.Clone();
            }
            return lists.Value;
        }
    }

    static XElement E(XNamespace n, string name, params object?[] content) => new(n + name, content);

    XElement Err(XNamespace n, int code, string msg) =>
        E(n, prefix + "Err", E(n, "ErrCode", code), E(n, "ErrMsg", msg));

    XElement Events(XNamespace n) => E(n, prefix + "Events", E(n, "EventCode", 0), E(n, "EventMsg", ""));

    string Summary(XNamespace n, object?[] result)
    {
        var err = result.OfType<XElement>().FirstOrDefault(e => e.Name.LocalName == prefix + "Err");
        string code = err?.Element(n + "ErrCode")?.Value ?? "";
        string res = result.OfType<XElement>().Select(e => e.Element(n + "Resultado")?.Value).FirstOrDefault(v => v != null) ?? "";
        return $"err {code} {res}".Trim();
    }

    static long Long(XElement? p, string name) =>
        long.TryParse(Soap.Text(p, name), NumberStyles.Integer, CultureInfo.InvariantCulture, out var v) ? v : 0;

    static decimal Dec(XElement? p, string name) =>
        decimal.TryParse(Soap.Text(p, name), NumberStyles.Float, CultureInfo.InvariantCulture, out var v) ? v : 0;

    static string Today => DateTime.Now.ToString("yyyyMMdd", CultureInfo.InvariantCulture);

    /// <summary>The ticket check: on failure the answer holds the error and events only, as does a
    /// body that answers an error of its own.</summary>
    object?[] WithAuth(XNamespace n, XElement? auth, Func<long, object?[]> body)
    {
        var (cuit, code, msg) = Check(auth);
        if (code != 0) return [Err(n, code, msg), Events(n)];
        var r = body(cuit);
        return r.OfType<XElement>().Any(e => e.Name.LocalName == prefix + "Err") ? r : [.. r, Err(n, 0, "OK"), Events(n)];
    }

    (long Cuit, int Code, string Msg) Check(XElement? auth)
    {
        string token = Soap.Text(auth, "Token"), sign = Soap.Text(auth, "Sign");
        if (token == "" || sign == "")
            return (0, ErrToken, "ValidacionDeToken: No se informaron Token y Sign");
        var t = Wsaa.Find(token, sign);
        if (t == null)
            return (0, ErrToken, "ValidacionDeToken: No validaron las firmas digitales");
        if (t.Expires <= DateTimeOffset.Now)
            return (0, ErrToken, "ValidacionDeToken: El token ha expirado");
        if (t.Service != service)
            return (0, ErrToken, $"ValidacionDeToken: El token no fue emitido para el servicio {service}");
        if (Long(auth, "Cuit") != t.Cuit)
            return (0, ErrCuit, "CUIT representada no incluida en Token");
        return (t.Cuit, 0, "");
    }

    bool Listed(JsonElement json, string param, string field, string value) =>
        json.GetProperty("params").GetProperty(param).GetProperty("rows").EnumerateArray()
            .Any(r => r.TryGetProperty(field, out var v) && v.ToString() == value);

    /// <summary>&lt;P&gt;Authorize: checks the voucher and, when it passes, registers it under the next
    /// number with a CAE. The same request sent again under its Id is answered again (Reproceso S).</summary>
    object?[] Authorize(XNamespace n, XElement op, JsonElement json)
    {
        var (cuit, code, msg) = Check(Soap.Child(op, "Auth"));
        var cmp = Soap.Child(op, "Cmp");
        long id = Long(cmp, "Id");
        XElement Result(string resultado, string cae, string vto, string fch, string reproceso, string obs) =>
            E(n, prefix + "ResultAuth", E(n, "Id", id), E(n, "Cuit", cuit), E(n, "Cae", cae), E(n, "Fch_venc_Cae", vto),
                E(n, "Fch_cbte", fch), E(n, "Resultado", resultado), E(n, "Reproceso", reproceso), E(n, "Obs", obs));
        object?[] Reject(int c, string m) => [Result("R", "NULL", "", Soap.Text(cmp, "Fecha_cbte"), "N", m), Err(n, c, m), Events(n)];
        if (code != 0) return Reject(code, msg);
        if (cmp == null) return Reject(ErrItems, "Cmp es obligatorio");

        string request = Canonical(cmp);
        int tipo = (int)Long(cmp, "Tipo_cbte"), pto = (int)Long(cmp, "Punto_vta");
        long nro = Long(cmp, "Cbte_nro");
        lock (gate)
        {
            if (byId.TryGetValue((cuit, id), out var again))
            {
                if (again.Request != request)
                    return Reject(ErrId, $"El Id {id} ya fue utilizado en otro requerimiento. Consultar metodo {prefix}GetLast_ID.");
                var r = new XElement(again.Result);
                r.Element(again.Result.Name.Namespace + "Reproceso")!.Value = "S";
                return [Renamed(n, r), Err(n, 0, "OK"), Events(n)];
            }
            lastId.TryGetValue(cuit, out long lid);
            if (id <= lid)
                return Reject(ErrId, $"El Id debe ser mayor al ultimo Id utilizado ({lid}). Consultar metodo {prefix}GetLast_ID.");
            if (!Listed(json, "GetPARAM_Tipo_Cbte", "Cbte_Id", tipo.ToString(CultureInfo.InvariantCulture)))
                return Reject(ErrTipoCbte, $"El campo Tipo_cbte no es valido. Consultar metodo {prefix}GetPARAM_Tipo_Cbte.");
            if (pto < 1 || pto > 9998)
                return Reject(ErrPtoVta, "El campo Punto_vta debe estar comprendido entre 1 y 9998.");
            last.TryGetValue((cuit, pto, tipo), out long prev);
            if (nro != prev + 1)
                return Reject(ErrNumero, $"El numero de comprobante no es el proximo a autorizar ({prev + 1}). Consultar metodo {prefix}GetLast_CMP.");
            string fch = Soap.Text(cmp, "Fecha_cbte");
            if (!DateTime.TryParseExact(fch, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, out var fecha))
                return Reject(ErrFecha, "El campo Fecha_cbte tiene un formato invalido (yyyymmdd).");
            if (!Listed(json, "GetPARAM_Tipo_doc", "Doc_Id", Soap.Text(cmp, "Tipo_doc")))
                return Reject(ErrTipoDoc, $"El campo Tipo_doc no es valido. Consultar metodo {prefix}GetPARAM_Tipo_doc.");
            if (!Listed(json, "GetPARAM_MON", "Mon_Id", Soap.Text(cmp, "Imp_moneda_Id")))
                return Reject(ErrMoneda, $"El campo Imp_moneda_Id no es valido. Consultar metodo {prefix}GetPARAM_MON.");
            if (zona && !Listed(json, "GetPARAM_Zonas", "Zon_Id", Soap.Text(cmp, "Zona")))
                return Reject(ErrZona, $"El campo Zona no es valido. Consultar metodo {prefix}GetPARAM_Zonas.");
            var items = Soap.Child(cmp, "Items")?.Elements().ToList() ?? [];
            if (items.Count == 0)
                return Reject(ErrItems, "El comprobante debe tener al menos un item.");
            foreach (var it in items)
            {
                if (!Listed(json, "GetPARAM_Tipo_IVA", "IVA_Id", Soap.Text(it, "Iva_id")))
                    return Reject(ErrItem, $"El campo Iva_id del item no es valido. Consultar metodo {prefix}GetPARAM_Tipo_IVA.");
                if (zona && !Listed(json, "GetPARAM_UMed", "Umed_Id", Soap.Text(it, "Pro_umed")))
                    return Reject(ErrItem, $"El campo Pro_umed del item no es valido. Consultar metodo {prefix}GetPARAM_UMed.");
            }
            decimal parts = new[] { "Imp_tot_conc", "Imp_neto", "Impto_liq", "Impto_liq_rni", "Imp_op_ex", "Imp_perc",
                "Imp_iibb", "Imp_perc_mun", "Imp_internos" }.Concat(extraImportes).Sum(f => Dec(cmp, f));
            if (Math.Abs(Dec(cmp, "Imp_total") - parts) > 0.01m)
                return Reject(ErrTotal, "El campo Imp_total debe ser igual a la suma de los importes que lo componen.");

            // The CAE is drawn at random, 14 digits with a nonzero first one, whereas the real
            // service issues its own code, so a CAE from this stub is known only to this process.
            string cae = RandomNumberGenerator.GetInt32(1, 10).ToString(CultureInfo.InvariantCulture)
                + RandomNumberGenerator.GetInt32(0, 10_000_000).ToString("D7", CultureInfo.InvariantCulture)
                + RandomNumberGenerator.GetInt32(0, 1_000_000).ToString("D6", CultureInfo.InvariantCulture);
            string vto = fecha.AddDays(10).ToString("yyyyMMdd", CultureInfo.InvariantCulture);
            var result = Result("A", cae, vto, fch, "N", "");
            var stored = new Stored(request, result, GetCmpR(n, cmp, cuit, cae, vto));
            last[(cuit, pto, tipo)] = nro;
            lastId[cuit] = id;
            issued[(cuit, pto, tipo, nro)] = stored;
            byId[(cuit, id)] = stored;
            return [new XElement(result), Err(n, 0, "OK"), Events(n)];
        }
    }

    /// <summary>The request with every element in one namespace and no attributes, as text.</summary>
    static string Canonical(XElement e) => Renamed("", e).ToString(SaveOptions.DisableFormatting);

    static XElement Renamed(XNamespace n, XElement e) =>
        new(n + e.Name.LocalName,
            e.Nodes().Select<XNode, object?>(x => x is XElement c ? Renamed(n, c) : x is XText t ? new XText(t.Value) : null));

    static readonly string[] Head = ["Id", "Tipo_doc", "Nro_doc", "Zona", "Tipo_cbte", "Punto_vta", "Cbte_nro",
        "Imp_total", "Imp_tot_conc", "Imp_neto", "Impto_liq", "Impto_liq_rni", "Imp_op_ex", "Imp_perc", "Imp_iibb",
        "Imp_perc_mun", "Imp_internos", "Imp_moneda_Id", "Imp_moneda_ctz", "Imp_otrib_prov"];

    /// <summary>What &lt;P&gt;GetCMP answers for a registered voucher: its fields in the order of the
    /// answer type, then the authorization.</summary>
    XElement GetCmpR(XNamespace n, XElement cmp, long cuit, string cae, string vto)
    {
        XElement? F(string name) => Soap.Child(cmp, name) is { } x ? Renamed(n, x) : null;
        var head = Head.Select(F).ToList();
        head.Insert(1, E(n, "Cuit", cuit));
        return E(n, prefix + "ResultGet", head,
            E(n, "Fecha_cbte_orig", Soap.Text(cmp, "Fecha_cbte")), E(n, "Fecha_cbte_cae", Today),
            E(n, "Fch_venc_Cae", vto), E(n, "Cae", cae), E(n, "Resultado", "A"), E(n, "Obs", ""),
            F("Items"), F("CanMisMonExt"), F("CondicionIVAReceptorId"));
    }

    object?[] GetCmp(XNamespace n, XElement op, long cuit)
    {
        var c = Soap.Child(op, "Cmp");
        var key = (cuit, (int)Long(c, "Punto_vta"), (int)Long(c, "Tipo_cbte"), Long(c, "Cbte_nro"));
        lock (gate)
            return issued.TryGetValue(key, out var s)
                ? [Renamed(n, s.Cmp)]
                : [Err(n, ErrNoExiste, "No existe el comprobante para los parametros ingresados."), Events(n)];
    }

    object?[] LastCmp(XNamespace n, XElement op, long cuit)
    {
        var a = Soap.Child(op, "Auth");
        var key = (cuit, (int)Long(a, "Pto_venta"), (int)Long(a, "Tipo_cbte"));
        lock (gate)
        {
            last.TryGetValue(key, out long nro);
            string fecha = issued.TryGetValue((key.cuit, key.Item2, key.Item3, nro), out var s)
                ? Soap.Text(s.Cmp, "Fecha_cbte_orig") : "";
            return [E(n, prefix + "Result_LastCMP", E(n, "Cbte_nro", nro), E(n, "Cbte_fecha", fecha))];
        }
    }

    object?[] LastId(XNamespace n, long cuit)
    {
        lock (gate)
        {
            lastId.TryGetValue(cuit, out long id);
            return [E(n, prefix + "ResultGet", E(n, "Id", id))];
        }
    }

    object?[] Cotizacion(XNamespace n, XElement op, JsonElement table)
    {
        string mon = Soap.Text(op, "MonId"), fch = Soap.Text(op, "FchCotiz");
        if (fch == "") fch = Today;
        if (!table.TryGetProperty(mon, out var v))
            return [Err(n, ErrCotizacion, $"No existe cotizacion para la moneda {mon}."), Events(n)];
        return [E(n, prefix + "ResultGet", E(n, "MonId", mon), E(n, "MonCotiz", v.GetRawText()), E(n, "FchCotiz", fch))];
    }

    /// <summary>A &lt;P&gt;GetPARAM_* list from the json; each row's fields become child elements in order.
    /// A ClaseCmp in the request keeps the rows whose Cmp_Clase names it.</summary>
    object?[] Param(XNamespace n, XElement op, JsonElement list)
    {
        string item = "Cls" + prefix + list.GetProperty("item").GetString()!;
        IEnumerable<JsonElement> rows = list.GetProperty("rows").EnumerateArray();
        string clase = Soap.Text(op, "ClaseCmp");
        if (clase != "")
            rows = rows.Where(r => !r.TryGetProperty("Cmp_Clase", out var c) || c.GetString()!.Split('/').Contains(clase));
        return [E(n, prefix + "ResultGet", rows.Select(r => E(n, item, r.EnumerateObject().Select(p =>
            E(n, p.Name, p.Value.ValueKind == JsonValueKind.String ? p.Value.GetString()! : p.Value.GetRawText())))))];
    }
}
