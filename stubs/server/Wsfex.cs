// Stand-in for the tax authority's export invoice service in its two versions: wsfex (namespace
// http://ar.gov.afip.dif.fex/, path /wsfex/service.asmx) and wsfexv1 (namespace
// http://ar.gov.afip.dif.fexv1/, path /wsfexv1/service.asmx), ServiceSoap binding,
// document/literal wrapped: the operations the proxies 001_WSAFIPFE/src/xAFIPTest/Service.vb and
// xAFIP1/Service.vb call. Each call's Auth must carry a token and sign issued by the stand-in login
// service for "wsfex" and the CUIT of that certificate. Request ids, voucher numbers and CAEs are
// issued from this process's own state (one numbering for both versions, as the real service
// keeps one per CUIT); lookup lists and exchange rates come from wsfex.json.
using System.Globalization;
using System.Security.Cryptography;
using System.Text.Json;
using System.Text.RegularExpressions;
using System.Xml.Linq;

namespace StandIn;

/// <summary>
/// Serves both export-invoice versions from dictionaries held in this process and guarded by one
/// lock, so every Id, voucher and CAE it issued is lost when the process ends, unlike the real
/// service, which keeps them.
/// </summary>
public sealed class Wsfex : IStandInService
{
    static readonly XNamespace V0 = "http://ar.gov.afip.dif.fex/";
    static readonly XNamespace V1 = "http://ar.gov.afip.dif.fexv1/";
    const string Service = "wsfex";

    sealed record Doc(long Id, long Numero, string Fecha, XElement Cmp, string Cae, string Vto, string Proceso);

    static readonly object Gate = new();
    static readonly Dictionary<(long Cuit, int PtoVta, int Tipo), List<Doc>> Issued = new();
    static readonly Dictionary<long, long> LastId = new();
    static readonly Dictionary<(long Cuit, long Id), (string Request, Doc Doc)> ById = new();
    static JsonElement? table;

    public IEnumerable<string> Paths => ["/wsfex/service.asmx", "/wsfexv1/service.asmx"];

    /// <summary>One call: its version's namespace, its operation element and the data tables.</summary>
    sealed record Call(XNamespace N, XElement Op, JsonElement Data)
    {
        public bool V1 => N == Wsfex.V1;
        public XElement E(string name, params object?[] content) => new(N + name, content);
        public XElement Err(int code, string msg) => E("FEXErr", E("ErrCode", code), E("ErrMsg", msg));
        public XElement Ok => Err(0, "OK");
        public XElement Events => E("FEXEvents", E("EventCode", 0), E("EventMsg", "Ok"));
    }

    public async Task<IResult> Handle(HttpRequest request, StandInData data)
    {
        var q = await Soap.Read(request);
        if (q == null) return Soap.Fault(false, true, "Server was unable to read request.");
        var n = request.Path.Value!.StartsWith("/wsfexv1/", StringComparison.OrdinalIgnoreCase) ? V1 : V0;
        string name = q.Operation.Name.LocalName;
        if (q.Operation.Name.Namespace != n || (!string.IsNullOrEmpty(q.Action) && q.Action != n.NamespaceName + name))
            return Soap.Fault(q.Is12, true, $"Server did not recognize the value of HTTP Header SOAPAction: {q.Action ?? name}.");
        var c = new Call(n, q.Operation, Table(data));
        object?[]? result = name switch
        {
            "FEXDummy" => [c.E("AppServer", "OK"), c.E("DbServer", "OK"), c.E("AuthServer", "OK")],
            "FEXGetLast_CMP" => WithAuth(c, cuit => LastCmp(c, cuit)),
            "FEXGetLast_ID" => WithAuth(c, cuit => LastIdOf(c, cuit)),
            "FEXAuthorize" => WithAuth(c, cuit => Authorize(c, cuit)),
            "FEXGetCMP" => WithAuth(c, cuit => GetCmp(c, cuit)),
            "FEXCheck_Permiso" => WithAuth(c, _ => CheckPermiso(c)),
            "FEXGetPARAM_Ctz" => WithAuth(c, _ => Ctz(c)),
            "FEXGetPARAM_MON_CON_COTIZACION" when c.V1 => WithAuth(c, _ => MonConCotizacion(c)),
            _ when c.Data.GetProperty("params").TryGetProperty(name, out var list)
                && (!list.TryGetProperty("version", out var v) || v.GetInt32() == (c.V1 ? 1 : 0))
                => WithAuth(c, _ => Param(c, list)),
            _ => null,
        };
        if (result == null)
            return Soap.Fault(q.Is12, true, $"Server did not recognize the value of HTTP Header SOAPAction: {q.Action ?? name}.");
        Log.Line($"wsfex{(c.V1 ? "v1" : "")} {name} -> {Summary(result)}");
        return Soap.Reply(q.Is12, c.E(name + "Response", c.E(name + "Result", result)));
    }

    static JsonElement Table(StandInData data)
    {
        lock (Gate)
            return table ??= JsonDocument.Parse(File.ReadAllText(Path.Combine(data.Folder, "wsfex.json"))).RootElement.Clone();
    }

    /// <summary>The first child with one of these local names (the versions spell a few fields
    /// differently, e.g. Tipo_cbte and Cbte_Tipo).</summary>
    static string Text(XElement? p, params string[] names) =>
        p?.Elements().FirstOrDefault(e => names.Contains(e.Name.LocalName, StringComparer.OrdinalIgnoreCase))?.Value.Trim() ?? "";

    static long Long(XElement? p, params string[] names) =>
        long.TryParse(Text(p, names), NumberStyles.Integer, CultureInfo.InvariantCulture, out var v) ? v : 0;

    static decimal Dec(XElement? p, string name) =>
        decimal.TryParse(Text(p, name), NumberStyles.Float, CultureInfo.InvariantCulture, out var v) ? v : 0;

    static string Summary(object?[] result)
    {
        var err = result.OfType<XElement>().FirstOrDefault(e => e.Name.LocalName == "FEXErr");
        var res = result.OfType<XElement>().FirstOrDefault(e => e.Name.LocalName == "FEXResultAuth");
        return (res != null ? "Resultado " + Text(res, "Resultado") + " " : "") + "ErrCode " + Text(err, "ErrCode");
    }

    /// <summary>Checks the token, sign and CUIT (in Auth, or for FEXGetLast_CMP in its own
    /// request). On failure the answer holds only FEXErr (1000 token, 1001 CUIT) and FEXEvents.</summary>
    static object?[] WithAuth(Call c, Func<long, object?[]> body)
    {
        var a = Soap.Child(c.Op, "Auth");
        string token = Text(a, "Token"), sign = Text(a, "Sign");
        var t = token == "" || sign == "" ? null : Wsaa.Find(token, sign);
        string? error = t == null ? "No validaron las firmas digitales del token"
            : t.Expires <= DateTimeOffset.Now ? "El token ha expirado"
            : t.Service != Service ? $"El token no fue emitido para el servicio {Service}"
            : null;
        if (error != null)
            return [c.Err(1000, "Usuario no autorizado a realizar esta operacion. ValidacionDeToken: " + error), c.Events];
        if (Long(a, "Cuit") != t!.Cuit)
            return [c.Err(1001, "La CUIT informada no corresponde a la del token"), c.Events];
        return body(t.Cuit);
    }

    static bool Listed(Call c, string param, string field, string value) =>
        c.Data.GetProperty("params").GetProperty(param).GetProperty("rows").EnumerateArray()
            .Any(r => r.GetProperty(field).ToString() == value);

    static string TipoParam(Call c) => c.V1 ? "FEXGetPARAM_Cbte_Tipo" : "FEXGetPARAM_Tipo_Cbte";

    static string Tipo(Call c) => c.V1 ? "Cbte_tipo" : "Tipo_cbte";

    static Doc? Find(long cuit, int pto, int tipo, long nro) =>
        Issued.TryGetValue((cuit, pto, tipo), out var docs) ? docs.FirstOrDefault(d => d.Numero == nro) : null;

    static long Last(long cuit, int pto, int tipo) =>
        Issued.TryGetValue((cuit, pto, tipo), out var docs) && docs.Count > 0 ? docs[^1].Numero : 0;

    static object?[] LastCmp(Call c, long cuit)
    {
        var a = Soap.Child(c.Op, "Auth");
        int pto = (int)Long(a, "Pto_venta"), tipo = (int)Long(a, "Tipo_cbte", "Cbte_Tipo");
        if (!Listed(c, TipoParam(c), "Cbte_Id", tipo.ToString(CultureInfo.InvariantCulture)))
            return [c.Err(1520, $"El tipo de comprobante {tipo} no es valido. Consultar {TipoParam(c)}"), c.Events];
        lock (Gate)
        {
            var docs = Issued.TryGetValue((cuit, pto, tipo), out var l) ? l : [];
            var last = docs.Count > 0 ? docs[^1] : null;
            return [c.E("FEXResult_LastCMP", c.E("Cbte_nro", last?.Numero ?? 0), c.E("Cbte_fecha", last?.Fecha ?? "")),
                    c.Ok, c.Events];
        }
    }

    static object?[] LastIdOf(Call c, long cuit)
    {
        long id;
        lock (Gate) LastId.TryGetValue(cuit, out id);
        return [c.E("FEXResultGet", c.E("Id", id)), c.Ok, c.Events];
    }

    /// <summary>A copy with every element in this version's namespace and no attributes.</summary>
    static XElement Normalize(XNamespace n, XElement e) =>
        new(n + e.Name.LocalName,
            e.Nodes().Select<XNode, object?>(x => x is XElement ch ? Normalize(n, ch) : x is XText t ? new XText(t.Value) : null));

    /// <summary>The rules the export voucher must meet; null when it meets them all.</summary>
    static (int, string)? Check(Call c, long cuit, XElement cmp, long id)
    {
        int tipo = (int)Long(cmp, "Tipo_cbte", "Cbte_Tipo"), pto = (int)Long(cmp, "Punto_vta");
        long nro = Long(cmp, "Cbte_nro");
        LastId.TryGetValue(cuit, out long lastId);
        if (id <= lastId)
            return (1510, $"El Id debe ser mayor al ultimo utilizado ({lastId}). Consultar FEXGetLast_ID");
        if (!Listed(c, TipoParam(c), "Cbte_Id", tipo.ToString(CultureInfo.InvariantCulture)))
            return (1520, $"El tipo de comprobante {tipo} no es valido. Consultar {TipoParam(c)}");
        if (pto < 1 || pto > 99998)
            return (1525, "El punto de venta debe estar comprendido entre 1 y 99998");
        long last = Last(cuit, pto, tipo);
        if (nro != last + 1)
            return (1530, $"El numero de comprobante debe ser el siguiente al ultimo autorizado ({last}). Consultar FEXGetLast_CMP");
        if (!DateTime.TryParseExact(Text(cmp, "Fecha_cbte"), "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, out _))
            return (1540, "El campo Fecha_cbte debe tener el formato yyyymmdd");
        string expo = Text(cmp, "Tipo_expo"), permiso = Text(cmp, "Permiso_existente");
        if (!Listed(c, "FEXGetPARAM_Tipo_Expo", "Tex_Id", expo))
            return (1550, "El tipo de exportacion no es valido. Consultar FEXGetPARAM_Tipo_Expo");
        int permisos = Soap.Child(cmp, "Permisos")?.Elements().Count() ?? 0;
        if (tipo == 19 && expo == "1" ? permiso is not ("S" or "N") : permiso != "")
            return (1560, "Permiso_existente debe ser S o N solo para facturas de exportacion de bienes; si no, vacio");
        if (permiso == "S" ? permisos == 0 : permisos > 0)
            return (1565, "Se informan permisos de embarque solo cuando Permiso_existente es S, y entonces al menos uno");
        if (!Listed(c, "FEXGetPARAM_DST_pais", "DST_Codigo", Text(cmp, "Dst_cmp")))
            return (1570, "El pais de destino no es valido. Consultar FEXGetPARAM_DST_pais");
        if (!Listed(c, "FEXGetPARAM_MON", "Mon_Id", Text(cmp, "Moneda_Id")))
            return (1580, "La moneda no es valida. Consultar FEXGetPARAM_MON");
        if (Dec(cmp, "Moneda_ctz") <= 0)
            return (1585, "El campo Moneda_ctz es obligatorio y debe ser mayor a 0");
        if (!Listed(c, "FEXGetPARAM_Idiomas", "Idi_Id", Text(cmp, "Idioma_cbte")))
            return (1590, "El idioma no es valido. Consultar FEXGetPARAM_Idiomas");
        string inc = Text(cmp, "Incoterms");
        if (inc != "" && !Listed(c, "FEXGetPARAM_Incoterms", "Inc_Id", inc))
            return (1595, "El incoterms no es valido. Consultar FEXGetPARAM_Incoterms");
        var items = Soap.Child(cmp, "Items")?.Elements().ToList() ?? [];
        if (items.Count == 0)
            return (1600, "El comprobante debe tener al menos un item");
        if (Math.Abs(items.Sum(i => Dec(i, "Pro_total_item")) - Dec(cmp, "Imp_total")) > 0.01m)
            return (1610, "Imp_total debe ser igual a la suma de Pro_total_item de los items");
        return null;
    }

    /// <summary>FEXAuthorize. The same voucher sent again under the same Id gets its first answer
    /// again as a reprocess (Reproceso S).</summary>
    static object?[] Authorize(Call c, long cuit)
    {
        var cmp = Soap.Child(c.Op, "Cmp");
        if (cmp == null) return [c.Err(1500, "El campo Cmp es obligatorio"), c.Events];
        long id = Long(cmp, "Id");
        string canon = Normalize(c.N, cmp).ToString(SaveOptions.DisableFormatting);
        Doc doc;
        string reproceso = "N";
        lock (Gate)
        {
            if (ById.TryGetValue((cuit, id), out var prev) && prev.Request == canon)
            {
                doc = prev.Doc;
                reproceso = "S";
            }
            else
            {
                if (Check(c, cuit, cmp, id) is (int code, string msg))
                    return [c.Err(code, msg), c.Events];
                string fch = Text(cmp, "Fecha_cbte");
                doc = new Doc(id, Long(cmp, "Cbte_nro"), fch, Normalize(c.N, cmp), NewCode(),
                    DateTime.ParseExact(fch, "yyyyMMdd", CultureInfo.InvariantCulture).AddDays(10).ToString("yyyyMMdd", CultureInfo.InvariantCulture),
                    DateTime.Now.ToString("yyyyMMdd", CultureInfo.InvariantCulture));
                int tipo = (int)Long(cmp, "Tipo_cbte", "Cbte_Tipo"), pto = (int)Long(cmp, "Punto_vta");
                if (!Issued.TryGetValue((cuit, pto, tipo), out var docs)) Issued[(cuit, pto, tipo)] = docs = [];
                docs.Add(doc);
                LastId[cuit] = id;
                ById[(cuit, id)] = (canon, doc);
            }
        }
        var cm = doc.Cmp;
        return [c.E("FEXResultAuth", c.E("Id", doc.Id), c.E("Cuit", cuit),
                    c.E(Tipo(c), Text(cm, "Tipo_cbte", "Cbte_Tipo")), c.E("Punto_vta", Text(cm, "Punto_vta")),
                    c.E("Cbte_nro", doc.Numero), c.E("Cae", doc.Cae), c.E("Fch_venc_Cae", doc.Vto),
                    c.E("Fch_cbte", doc.Fecha), c.E("Resultado", "A"), c.E("Reproceso", reproceso), c.E("Motivos_Obs", "")),
                c.Ok, c.Events];
    }

    static object?[] GetCmp(Call c, long cuit)
    {
        var q = Soap.Child(c.Op, "Cmp");
        int tipo = (int)Long(q, "Tipo_cbte", "Cbte_tipo"), pto = (int)Long(q, "Punto_vta");
        Doc? doc;
        lock (Gate) doc = Find(cuit, pto, tipo, Long(q, "Cbte_nro"));
        if (doc == null)
            return [c.Err(1020, "No existe el comprobante solicitado para la CUIT, punto de venta y tipo informados"), c.Events];
        // The voucher as sent, under this version's names, plus what was granted.
        var fields = doc.Cmp.Elements().Select(e =>
            e.Name.LocalName is "Tipo_cbte" or "Cbte_Tipo" ? c.E(Tipo(c), e.Value) : Normalize(c.N, e)).ToList();
        return [c.E("FEXResultGet", fields, c.E("Fecha_cbte_cae", doc.Proceso), c.E("Fch_venc_Cae", doc.Vto),
                    c.E("Cae", doc.Cae), c.E("Resultado", "A"), c.E("Motivos_Obs", "")),
                c.Ok, c.Events];
    }

    /// <summary>FEXCheck_Permiso: Status OK when the shipping permit is well formed (2 digits of
    /// year, 3 of customs office, 4 letters and digits of kind, 6 digits and a check letter) and the
    /// destination is a listed country; NO when the permit is malformed.</summary>
    static object?[] CheckPermiso(Call c)
    {
        string permiso = Soap.Text(c.Op, "ID_Permiso");
        string dst = Soap.Text(c.Op, "Dst_merc");
        if (!Listed(c, "FEXGetPARAM_DST_pais", "DST_Codigo", dst))
            return [c.Err(1570, "El pais de destino no es valido. Consultar FEXGetPARAM_DST_pais"), c.Events];
        // Only the shape of the permit is tested here, so a well-formed permit gets OK even if it
        // was never registered. The real service checks the permit against customs records for
        // that destination.
        bool ok = Regex.IsMatch(permiso, "^[0-9]{2}[0-9]{3}[A-Z]{2}[0-9A-Z]{2}[0-9]{6}[A-Z]$");
        return [c.E("FEXResultGet", c.E("Status", ok ? "OK" : "NO")), c.Ok, c.Events];
    }

    static string Fecha(string s) => s == "" ? DateTime.Now.ToString("yyyyMMdd", CultureInfo.InvariantCulture) : s;

    static bool ValidDate(string s) =>
        DateTime.TryParseExact(s, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, out var d) && d <= DateTime.Today;

    static object?[] Ctz(Call c)
    {
        string mon = Soap.Text(c.Op, "Mon_id"), fch = Fecha(Soap.Text(c.Op, "FchCotiz"));
        if (!ValidDate(fch))
            return [c.Err(1640, "La fecha de cotizacion debe tener el formato yyyymmdd y no ser futura"), c.Events];
        // The rate is taken from wsfex.json by currency only. The date is checked and echoed but
        // never changes the rate, while the real service answers the rate in force on that date.
        if (!c.Data.GetProperty("cotizaciones").TryGetProperty(mon, out var v))
            return [c.Err(1630, $"No existe cotizacion para la moneda {mon}. Consultar FEXGetPARAM_MON"), c.Events];
        return [c.E("FEXResultGet", c.E("Mon_ctz", v.GetRawText()), c.E("Mon_fecha", fch)), c.Ok, c.Events];
    }

    /// <summary>wsfexv1 FEXGetPARAM_MON_CON_COTIZACION: the listed currencies that have a rate, with
    /// it, for the date asked (today when empty).</summary>
    static object?[] MonConCotizacion(Call c)
    {
        string fch = Fecha(Soap.Text(c.Op, "Fecha_CTZ"));
        if (!ValidDate(fch))
            return [c.Err(1640, "La fecha de cotizacion debe tener el formato yyyymmdd y no ser futura"), c.Events];
        var ctz = c.Data.GetProperty("cotizaciones");
        // As in Ctz, each listed currency gets the one rate from wsfex.json whatever Fecha_CTZ
        // says, while the real service gives the rates for that date.
        var rows = c.Data.GetProperty("params").GetProperty("FEXGetPARAM_MON").GetProperty("rows").EnumerateArray()
            .Where(r => ctz.TryGetProperty(r.GetProperty("Mon_Id").GetString()!, out _))
            .Select(r => c.E("ClsFEXResponse_Mon_CON_Cotizacion",
                c.E("Mon_Id", r.GetProperty("Mon_Id").GetString()), c.E("Mon_Ds", r.GetProperty("Mon_Ds").GetString()),
                c.E("Mon_ctz", ctz.GetProperty(r.GetProperty("Mon_Id").GetString()!).GetRawText()), c.E("Fecha_ctz", fch)))
            .ToList();
        return [c.E("FEXResultGet", rows), c.Ok, c.Events];
    }

    /// <summary>An FEXGetPARAM_* list from wsfex.json: each row's fields become child elements, in
    /// order, of an element named by the list's "item".</summary>
    static object?[] Param(Call c, JsonElement list)
    {
        string item = list.GetProperty("item").GetString()!;
        var items = list.GetProperty("rows").EnumerateArray().Select(r => c.E(item,
            r.EnumerateObject().Select(p => c.E(p.Name, p.Value.ValueKind == JsonValueKind.String ? p.Value.GetString()! : p.Value.GetRawText()))))
            .ToList();
        return [c.E("FEXResultGet", items), c.Ok, c.Events];
    }

    /// <summary>A 14-digit authorization code.</summary>
    static string NewCode() =>
        RandomNumberGenerator.GetInt32(1, 10).ToString(CultureInfo.InvariantCulture)
        + RandomNumberGenerator.GetInt32(0, 1_000_000).ToString("D6", CultureInfo.InvariantCulture)
        + RandomNumberGenerator.GetInt32(0, 10_000_000).ToString("D7", CultureInfo.InvariantCulture);
}
