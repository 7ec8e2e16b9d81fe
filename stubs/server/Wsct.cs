// Stand-in for the tax authority's tourism invoice service wsct (CTService, namespace
// http://ar.gob.afip.wsct/CTService/, document/literal wrapped, children unqualified): the
// operations the proxy 001_WSAFIPFE/src/turismoTest/CTService.vb is called with for vouchers
// (autorizarComprobante, consultarUltimoComprobanteAutorizado, consultarComprobanteTipoPVentaNro),
// the exchange rate (consultarCotizacion) and the code/description lists (voucher and document
// types, issuer-receiver relations, currencies, VAT rates and conditions, payment forms and the
// cards of each, item types, tourism item codes, other taxes, additional data types, countries
// and their CUITs, news). Each call's authRequest must carry a token and sign issued by
// the stand-in login service for "wsct" and the CUIT of that certificate. Numbers and CAEs come
// from this process's own state; codes, lists and rates come from stubs/data/wsct.json. A voucher is
// authorized when its codes are listed, its number follows the last one, its VAT subtotals add
// up to its items' VAT and its total is taxed + untaxed + exempt + VAT + other taxes - refund.
using System.Globalization;
using System.Security.Cryptography;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

public sealed class Wsct : IStandInService
{
    static readonly XNamespace N = "http://ar.gob.afip.wsct/CTService/";
    const string Service = "wsct";
    static readonly CultureInfo Inv = CultureInfo.InvariantCulture;

    static readonly object Gate = new();
    /// <summary>
    /// Last and Issued live only in memory, so each restart of the process starts every CUIT, point
    /// of sale and voucher type back at number 0 with no vouchers on record, whereas the real
    /// service keeps the vouchers it has authorized.
    /// </summary>
    static readonly Dictionary<(long Cuit, int PtoVta, int Tipo), long> Last = new();
    static readonly Dictionary<(long Cuit, int PtoVta, int Tipo, long Nro), XElement> Issued = new();
    static JsonElement? data;

    public IEnumerable<string> Paths => ["/wsct/CTService"];

    public async Task<IResult> Handle(HttpRequest request, StandInData d)
    {
        data ??= JsonDocument.Parse(File.ReadAllText(Path.Combine(d.Folder, "wsct.json"))).RootElement.Clone();
        var q = await Soap.Read(request);
        if (q == null) return Soap.Fault(false, true, "No se pudo interpretar el mensaje SOAP");
        var op = q.Operation;
        string name = op.Name.LocalName;
        string method = name.EndsWith("Request") ? name[..^7] : "";
        var lists = data.Value.GetProperty("listas");
        string? ret = method switch
        {
            "autorizarComprobante" or "consultarUltimoComprobanteAutorizado" => method + "Return",
            "consultarComprobanteTipoPVentaNro" => "consultarComprobanteReturn",
            "consultarCotizacion" => "consultarCotizacionReturn",
            _ when lists.TryGetProperty(method, out var l) => l.GetProperty("return").GetString(),
            _ => null,
        };
        if (op.Name.Namespace != N || ret == null || (!string.IsNullOrEmpty(q.Action) && q.Action != N.NamespaceName + method))
            return Soap.Fault(q.Is12, true, $"Operacion desconocida: {q.Action ?? name}");

        var (cuit, authError) = Auth(Soap.Child(op, "authRequest"));
        object?[] body = authError != null
            ? [Errores([authError.Value]), method == "autorizarComprobante" ? new XElement("resultado", "R") : null]
            : method switch
            {
                "autorizarComprobante" => Autorizar(Soap.Child(op, "comprobanteRequest"), cuit),
                "consultarUltimoComprobanteAutorizado" => Ultimo(op, cuit),
                "consultarComprobanteTipoPVentaNro" => Consultar(op, cuit),
                "consultarCotizacion" => Cotizacion(op),
                _ => Lista(lists.GetProperty(method), op),
            };
        Log.Line($"wsct {method} -> {Summary(body)}");
        return Soap.Reply(q.Is12, new XElement(N + (method + "Response"), new XElement(ret, body)));
    }

    static string Summary(object?[] body) =>
        string.Join(" ", body.OfType<XElement>().Select(e =>
            e.Name == "arrayErrores" ? "errores " + string.Join(",", e.Elements().Select(x => Soap.Text(x, "codigo")))
            : e.Name == "comprobanteResponse" ? "CAE " + Soap.Text(e, "CAE")
            : e.Name == "resultado" ? e.Value : e.Name.LocalName).Distinct());

    static XElement Errores(IEnumerable<(int Codigo, string Descripcion)> errs) =>
        new("arrayErrores", errs.Select(e => new XElement("codigoDescripcion", new XElement("codigo", e.Codigo), new XElement("descripcion", e.Descripcion))));

    static (long, (int, string)?) Auth(XElement? a)
    {
        string token = Soap.Text(a, "token"), sign = Soap.Text(a, "sign");
        var t = token == "" || sign == "" ? null : Wsaa.Find(token, sign);
        if (t == null) return (0, (1001, "Token o firma invalidos"));
        if (t.Expires <= DateTimeOffset.Now) return (0, (1002, "El token ha expirado"));
        if (t.Service != Service) return (0, (1003, $"El token no fue emitido para el servicio {Service}"));
        if (Long(a, "cuitRepresentada") != t.Cuit) return (0, (1004, "La CUIT representada no corresponde al token"));
        return (t.Cuit, null);
    }

    static long Long(XElement? p, string name) =>
        long.TryParse(Soap.Text(p, name), NumberStyles.Integer, Inv, out var v) ? v : 0;

    static int Int(XElement? p, string name) => (int)Long(p, name);

    static decimal Dec(XElement? p, string name) =>
        decimal.TryParse(Soap.Text(p, name), NumberStyles.Number, Inv, out var v) ? v : 0;

    static string Date(DateTime d) => d.ToString("yyyy-MM-dd", Inv);

    static bool Listed(string list, string code) =>
        data!.Value.GetProperty("listas").GetProperty(list).GetProperty("rows").EnumerateArray()
            .Any(r => r.GetProperty("codigo").GetRawText().Trim('"') == code);

    /// <summary>A list of wsct.json. A list with a "filter" (consultarTiposTarjeta: formaPago) answers
    /// the rows whose field of that name is the request's, without that field; the request's value
    /// must be a listed payment form.</summary>
    static object?[] Lista(JsonElement list, XElement op)
    {
        string item = list.GetProperty("item").GetString()!;
        IEnumerable<JsonElement> rows = list.GetProperty("rows").EnumerateArray();
        string? filter = list.TryGetProperty("filter", out var fl) ? fl.GetString() : null;
        if (filter != null)
        {
            string value = Soap.Text(op, filter);
            if (!Listed("consultarFormasPago", value)) return [Errores([(2015, $"La forma de pago {value} no es valida")])];
            rows = rows.Where(r => r.GetProperty(filter).GetRawText().Trim('"') == value);
        }
        return [new XElement(list.GetProperty("array").GetString()!, rows.Select(r =>
            new XElement(item, r.EnumerateObject().Where(p => p.Name != filter).Select(p =>
                new XElement(p.Name, p.Value.ValueKind == JsonValueKind.String ? p.Value.GetString() : p.Value.GetRawText())))))];
    }

    /// <summary>consultarCotizacion: the rate of a listed currency from wsct.json "cotizaciones", for a
    /// date that is not in the future.</summary>
    static object?[] Cotizacion(XElement op)
    {
        string moneda = Soap.Text(op, "codigoMoneda");
        if (!Listed("consultarMonedas", moneda)) return [Errores([(2008, $"La moneda {moneda} no es valida")])];
        if (DateTime.TryParse(Soap.Text(op, "fechaCotizacion"), Inv, DateTimeStyles.None, out var fecha) && fecha.Date > DateTime.Today)
            return [Errores([(2017, "La fecha de cotizacion no puede ser posterior a la fecha actual")])];
        if (!data!.Value.GetProperty("cotizaciones").TryGetProperty(moneda, out var v))
            return [Errores([(2016, $"No hay cotizacion para la moneda {moneda}")])];
        return [new XElement("cotizacionMoneda", v.GetRawText())];
    }

    static object?[] Ultimo(XElement op, long cuit)
    {
        int tipo = Int(op, "codigoTipoComprobante"), pto = Int(op, "numeroPuntoVenta");
        if (!Listed("consultarTiposComprobantes", tipo.ToString(Inv)))
            return [Errores([(2001, $"El tipo de comprobante {tipo} no es valido")])];
        lock (Gate)
        {
            Last.TryGetValue((cuit, pto, tipo), out long last);
            var doc = Issued.GetValueOrDefault((cuit, pto, tipo, last));
            return [new XElement("numeroComprobante", last), doc == null ? null : new XElement("fechaEmision", Soap.Text(doc, "fechaEmision"))];
        }
    }

    static object?[] Consultar(XElement op, long cuit)
    {
        lock (Gate)
            return Issued.TryGetValue((cuit, Int(op, "numeroPuntoVenta"), Int(op, "codigoTipoComprobante"), Long(op, "numeroComprobante")), out var doc)
                ? [new XElement(doc)]
                : [Errores([(2030, "No existe un comprobante para el tipo, punto de venta y numero informados")])];
    }

    /// <summary>A copy of a request part with its elements out of any namespace.</summary>
    static XElement Plain(string name, XElement e) =>
        new(name, e.Nodes().Select<XNode, object?>(c => c is XElement x ? Plain(x.Name.LocalName, x) : c is XText t ? new XText(t.Value) : null));

    static object?[] Autorizar(XElement? c, long cuit)
    {
        if (c == null) return [Errores([(2000, "El comprobante es obligatorio")]), new XElement("resultado", "R")];
        int tipo = Int(c, "codigoTipoComprobante"), pto = Int(c, "numeroPuntoVenta");
        long nro = Long(c, "numeroComprobante");
        var errs = new List<(int, string)>();
        if (!Listed("consultarTiposComprobantes", tipo.ToString(Inv))) errs.Add((2001, $"El tipo de comprobante {tipo} no es valido"));
        if (pto < 1 || pto > 9998) errs.Add((2002, "El punto de venta debe estar entre 1 y 9998"));
        var fecha = DateTime.Today;
        if (Soap.Text(c, "fechaEmision") is var f && f != ""
            && !DateTime.TryParseExact(f.Length >= 10 ? f[..10] : f, "yyyy-MM-dd", Inv, DateTimeStyles.None, out fecha))
            errs.Add((2004, "La fecha de emision no es valida"));
        if (!Listed("consultarTiposDocumento", Soap.Text(c, "codigoTipoDocumento"))) errs.Add((2005, "El tipo de documento no es valido"));
        if (Soap.Text(c, "numeroDocumento") == "") errs.Add((2006, "El numero de documento es obligatorio"));
        if (!Listed("consultarRelacionEmisorReceptor", Soap.Text(c, "codigoRelacionEmisorReceptor")))
            errs.Add((2007, "La relacion emisor receptor no es valida"));
        string moneda = Soap.Text(c, "codigoMoneda");
        if (!Listed("consultarMonedas", moneda)) errs.Add((2008, $"La moneda {moneda} no es valida"));
        else if (moneda != "PES" && Dec(c, "cotizacionMoneda") <= 0) errs.Add((2009, "La cotizacion es obligatoria para moneda extranjera"));

        var items = Soap.Child(c, "arrayItems")?.Elements().ToList() ?? [];
        if (items.Count == 0) errs.Add((2010, "Debe informar al menos un item"));
        foreach (var it in items)
            if (!Listed("consultarTiposIVA", Soap.Text(it, "codigoAlicuotaIVA")))
                errs.Add((2011, $"El codigo de alicuota de IVA {Soap.Text(it, "codigoAlicuotaIVA")} no es valido"));
        decimal ivaItems = items.Sum(it => Dec(it, "importeIVA"));
        decimal ivaSubtotales = Soap.Child(c, "arraySubtotalesIVA")?.Elements().Sum(s => Dec(s, "importe")) ?? 0;
        if (ivaItems != ivaSubtotales) errs.Add((2012, "Los subtotales de IVA no coinciden con el IVA de los items"));
        decimal otros = Soap.Child(c, "arrayOtrosTributos")?.Elements().Sum(s => Dec(s, "importe")) ?? 0;
        if (otros != Dec(c, "importeOtrosTributos")) errs.Add((2013, "importeOtrosTributos no coincide con la suma de otros tributos"));
        decimal total = Dec(c, "importeGravado") + Dec(c, "importeNoGravado") + Dec(c, "importeExento")
            + ivaSubtotales + Dec(c, "importeOtrosTributos") - Dec(c, "importeReintegro");
        if (total != Dec(c, "importeTotal"))
            errs.Add((2014, $"El importe total debe ser gravado + no gravado + exento + IVA + otros tributos - reintegro ({total.ToString(Inv)})"));
        foreach (var fp in Soap.Child(c, "arrayFormasPago")?.Elements() ?? [])
            if (!Listed("consultarFormasPago", Soap.Text(fp, "codigo"))) errs.Add((2015, $"La forma de pago {Soap.Text(fp, "codigo")} no es valida"));

        lock (Gate)
        {
            Last.TryGetValue((cuit, pto, tipo), out long last);
            if (nro != last + 1)
                errs.Insert(0, (2003, $"El numero de comprobante debe ser el siguiente al ultimo autorizado ({last})"));
            if (errs.Count > 0) return [Errores(errs), new XElement("resultado", "R")];

            long cae = RandomNumberGenerator.GetInt32(1, 10) * 10_000_000_000_000L
                + RandomNumberGenerator.GetInt32(0, 1_000_000) * 10_000_000L + RandomNumberGenerator.GetInt32(0, 10_000_000);
            string emision = Date(fecha), vto = Date(fecha.AddDays(10));
            var doc = Plain("comprobante", c);
            doc.Elements().Where(x => x.Name.LocalName is "fechaEmision" or "codigoTipoAutorizacion" or "codigoAutorizacion" or "fechaVencimiento").Remove();
            doc.Element("numeroComprobante")!.AddAfterSelf(new XElement("fechaEmision", emision), new XElement("codigoTipoAutorizacion", "A"),
                new XElement("codigoAutorizacion", cae), new XElement("fechaVencimiento", vto));
            Last[(cuit, pto, tipo)] = nro;
            Issued[(cuit, pto, tipo, nro)] = doc;
            return [new XElement("comprobanteResponse", new XElement("cuit", cuit), new XElement("codigoTipoComprobante", tipo),
                        new XElement("numeroPuntoVenta", pto), new XElement("numeroComprobante", nro), new XElement("fechaEmision", emision),
                        new XElement("CAE", cae), new XElement("fechaVencimientoCAE", vto)),
                    new XElement("resultado", "A")];
        }
    }
}
