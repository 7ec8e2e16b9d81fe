// Stand-in for the tax authority's livestock settlement service wslsp (LspService, namespace
// http://serviciosjava.afip.gob.ar/wslsp/, document/literal wrapped, children unqualified): the
// operations the proxy 001_WSAFIPFE/src/lspAFIPTest/LspService.vb is called with for settlements
// (generarLiquidacion, generarAjuste, generarLiquidacionAvicola, generarAjusteAvicola,
// consultarLiquidacionPorNroComprobante, consultarLiquidacionAvicolaPorNroComp,
// consultarUltimoNroComprobantePorPtoVta), the code/description lists, the poultry concepts
// (consultarConceptosAvicola) and the localities of a province (consultarLocalidadesPorProvincia).
// Each call's auth must carry a token and sign issued by the stand-in login service for "wslsp"
// and the CUIT of that certificate. Numbers and CAEs come from this process's own state; codes and
// lists come from stubs/data/wslsp.json. Amounts are computed from the request.
using System.Globalization;
using System.Security.Cryptography;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

/// <summary>
/// Handle turns the wrapper element name ending in Req into the operation name, checks the
/// namespace, the SOAP action and the auth, then dispatches. Settlements and adjustments first
/// gather every validation error. Under Gate they then check the next number, and only on success
/// store the reply in Last and Issued, which later queries and adjustments read back.
/// </summary>
public sealed class Wslsp : IStandInService
{
    static readonly XNamespace N = "http://serviciosjava.afip.gob.ar/wslsp/";
    const string Service = "wslsp";
    static readonly CultureInfo Inv = CultureInfo.InvariantCulture;

    static readonly object Gate = new();
    /// <summary>
    /// These two tables live only in this process's static memory. After a restart every last
    /// number reads 0 and earlier settlements can no longer be queried or adjusted, unlike the real
    /// service, which keeps what it has authorized.
    /// </summary>
    static readonly Dictionary<(long Cuit, int PtoVta, int Tipo), long> Last = new();
    static readonly Dictionary<(long Cuit, int PtoVta, int Tipo, long Nro), XElement> Issued = new();
    static JsonElement? data;

    public IEnumerable<string> Paths => ["/wslsp/LspService"];

    public async Task<IResult> Handle(HttpRequest request, StandInData d)
    {
        data ??= JsonDocument.Parse(File.ReadAllText(Path.Combine(d.Folder, "wslsp.json"))).RootElement.Clone();
        var q = await Soap.Read(request);
        if (q == null) return Soap.Fault(false, true, "No se pudo interpretar el mensaje SOAP");
        var op = q.Operation;
        string name = op.Name.LocalName;
        string method = name.EndsWith("Req") ? char.ToLowerInvariant(name[0]) + name[1..^3] : "";
        if (op.Name.Namespace != N || method == ""
            || (!string.IsNullOrEmpty(q.Action) && q.Action != N.NamespaceName + method))
            return Soap.Fault(q.Is12, true, $"Operacion desconocida: {q.Action ?? name}");

        var lists = data.Value.GetProperty("listas");
        var (cuit, authError) = Auth(Soap.Child(op, "auth"));
        var sol = Soap.Child(op, "solicitud");
        XElement[] body = authError != null ? [Errores(authError.Value)] : method switch
        {
            "consultarUltimoNroComprobantePorPtoVta" => UltimoNro(sol, cuit),
            "generarLiquidacion" => Generar(sol, cuit, false),
            "generarLiquidacionAvicola" => Generar(sol, cuit, true),
            "generarAjuste" => Ajustar(sol, cuit, false),
            "generarAjusteAvicola" => Ajustar(sol, cuit, true),
            "consultarLocalidadesPorProvincia" => Localidades(sol),
            "consultarLiquidacionPorNroComprobante" => Consultar(sol, cuit, false),
            "consultarLiquidacionAvicolaPorNroComp" => Consultar(sol, cuit, true),
            _ when lists.TryGetProperty(method, out var list) => Lista(list),
            _ => [],
        };
        if (authError == null && body.Length == 0 && !lists.TryGetProperty(method, out _))
            return Soap.Fault(q.Is12, true, $"Operacion desconocida: {method}");
        Log.Line($"wslsp {method} -> {Summary(body)}");
        return Soap.Reply(q.Is12, new XElement(N + (name[..^3] + "Resp"), new XElement("respuesta", body)));
    }

    static string Summary(XElement[] body) =>
        body.FirstOrDefault(e => e.Name == "errores") is XElement err
            ? "errores " + string.Join(",", err.Elements().Select(e => Soap.Text(e, "codigo")))
            : body.FirstOrDefault(e => e.Name == "cabecera") is XElement cab ? "cae " + Soap.Text(cab, "cae")
            : string.Join(" ", body.Select(e => e.Name.LocalName).Distinct());

    static XElement Errores(params (string Codigo, string Descripcion)[] errs) =>
        new("errores", errs.Select(e => new XElement("error", new XElement("codigo", e.Codigo), new XElement("descripcion", e.Descripcion))));

    static (long, (string, string)?) Auth(XElement? a)
    {
        string token = Soap.Text(a, "token"), sign = Soap.Text(a, "sign");
        var t = token == "" || sign == "" ? null : Wsaa.Find(token, sign);
        if (t == null) return (0, ("1001", "Token o firma invalidos"));
        if (t.Expires <= DateTimeOffset.Now) return (0, ("1002", "El token ha expirado"));
        if (t.Service != Service) return (0, ("1003", $"El token no fue emitido para el servicio {Service}"));
        if (Long(a, "cuit") != t.Cuit) return (0, ("1004", "La CUIT informada no corresponde al token"));
        return (t.Cuit, null);
    }

    static long Long(XElement? p, string name) =>
        long.TryParse(Soap.Text(p, name), NumberStyles.Integer, Inv, out var v) ? v : 0;

    static int Int(XElement? p, string name) => (int)Long(p, name);

    static decimal? Dec(XElement? p, string name) =>
        decimal.TryParse(Soap.Text(p, name), NumberStyles.Number, Inv, out var v) ? v : null;

    static string Money(decimal v) => Math.Round(v, 2, MidpointRounding.AwayFromZero).ToString("0.00", Inv);

    static bool Listed(string list, string element, string code) =>
        data!.Value.GetProperty("listas").GetProperty(list).GetProperty(element).EnumerateArray()
            .Any(r => r.GetProperty("codigo").GetString() == code);

    static XElement[] Lista(JsonElement list) =>
        list.EnumerateObject().SelectMany(p => p.Value.EnumerateArray().Select(r =>
            new XElement(p.Name, r.EnumerateObject().Select(f => new XElement(f.Name, f.Value.GetString()))))).ToArray();

    static XElement[] Localidades(XElement? sol)
    {
        string prov = Soap.Text(sol, "codProvincia");
        return data!.Value.GetProperty("localidades").TryGetProperty(prov, out var rows)
            ? Lista(JsonSerializer.SerializeToElement(new { localidad = rows }))
            : [Errores(("2050", $"No hay localidades para la provincia {prov}"))];
    }

    static XElement[] UltimoNro(XElement? sol, long cuit)
    {
        int pto = Int(sol, "puntoVenta"), tipo = Int(sol, "tipoComprobante");
        if (!Listed("consultarTiposComprobante", "tipoComprobante", tipo.ToString(Inv)))
            return [new XElement("nroComprobante", 0), Errores(("2001", $"El tipo de comprobante {tipo} no es valido"))];
        long last;
        lock (Gate) Last.TryGetValue((cuit, pto, tipo), out last);
        return [new XElement("nroComprobante", last)];
    }

    /// <summary>A 14-digit authorization code.</summary>
    static long NewCae() =>
        RandomNumberGenerator.GetInt32(1, 10) * 10_000_000_000_000L
        + RandomNumberGenerator.GetInt32(0, 1_000_000) * 10_000_000L + RandomNumberGenerator.GetInt32(0, 10_000_000);

    static string Date(DateTime d) => d.ToString("yyyy-MM-dd", Inv);

    static bool ParseDate(string s, out DateTime d) =>
        DateTime.TryParseExact(s.Length >= 10 ? s[..10] : s, "yyyy-MM-dd", Inv, DateTimeStyles.None, out d);

    /// <summary>The next number check shared by settlements and adjustments.</summary>
    static (string, string)? NextNumber(long cuit, int pto, int tipo, long nro)
    {
        if (pto < 1 || pto > 99999) return ("2002", "El punto de venta debe estar entre 1 y 99999");
        Last.TryGetValue((cuit, pto, tipo), out long last);
        return nro == last + 1 ? null
            : ("2003", $"El numero de comprobante debe ser el siguiente al ultimo autorizado ({last}) para el punto de venta {pto} y tipo {tipo}");
    }

    /// <summary>Gastos and tributos: the amount is the one given or base times rate.</summary>
    static (List<XElement> Gastos, List<XElement> Tributos, decimal TotGastos, decimal IvaGastos, decimal TotTributos, List<(string, string)> Errs)
        Financiero(IEnumerable<XElement> gastos, IEnumerable<XElement> tributos, string gastosList, string tributosList, string tributoElement)
    {
        var errs = new List<(string, string)>();
        var g = new List<XElement>();
        var t = new List<XElement>();
        decimal totG = 0, ivaG = 0, totT = 0;
        foreach (var x in gastos)
        {
            string cod = Soap.Text(x, "codGasto");
            if (!Listed(gastosList, "gasto", cod)) errs.Add(("2020", $"El codigo de gasto {cod} no es valido"));
            decimal imp = Dec(x, "importe") ?? (Dec(x, "baseImponible") ?? 0) * (Dec(x, "alicuota") ?? 0) / 100m;
            decimal ali = Dec(x, "alicuotaIVA") ?? 0, iva = imp * ali / 100m;
            totG += imp; ivaG += iva;
            g.Add(new XElement("gasto", new XElement("codGasto", cod), new XElement("descripcion", Soap.Text(x, "descripcion")),
                Dec(x, "baseImponible") is decimal b ? new XElement("baseImponible", Money(b)) : null,
                Dec(x, "alicuota") is decimal a ? new XElement("alicuota", a.ToString(Inv)) : null,
                new XElement("importe", Money(imp)), new XElement("alicuotaIVA", ali.ToString(Inv)),
                new XElement("importeIVA", Money(iva)),
                Soap.Text(x, "tipoIVANulo") is var n && n != "" ? new XElement("tipoIVANulo", n) : null));
        }
        foreach (var x in tributos)
        {
            string cod = Soap.Text(x, "codTributo");
            if (!Listed(tributosList, tributoElement, cod)) errs.Add(("2021", $"El codigo de tributo {cod} no es valido"));
            decimal imp = Dec(x, "importe") ?? (Dec(x, "baseImponible") ?? 0) * (Dec(x, "alicuota") ?? 0) / 100m;
            totT += imp;
            t.Add(new XElement("tributo", new XElement("codTributo", cod), new XElement("descripcion", Soap.Text(x, "descripcion")),
                Dec(x, "baseImponible") is decimal b ? new XElement("baseImponible", Money(b)) : null,
                Dec(x, "alicuota") is decimal a ? new XElement("alicuota", a.ToString(Inv)) : null,
                new XElement("importe", Money(imp))));
        }
        return (g, t, totG, ivaG, totT, errs);
    }

    static XElement Resumen(decimal bruto, decimal ivaBruto, decimal gastos, decimal ivaGastos, decimal tributos,
        (decimal Bonif, decimal Penal)? avicola = null) =>
        new("resumenTotales",
            new XElement("importeBruto", Money(bruto)), new XElement("importeIVASobreBruto", Money(ivaBruto)),
            new XElement("importeTotalGastos", Money(gastos)), new XElement("importeIVASobreGastos", Money(ivaGastos)),
            new XElement("importeTotalTributos", Money(tributos)),
            avicola is { } a ? new XElement("importeBonificaciones", Money(a.Bonif)) : null,
            avicola is { } p ? new XElement("importePenalizaciones", Money(p.Penal)) : null,
            new XElement("importeTotalNeto", Money(bruto + ivaBruto - gastos - ivaGastos - tributos + (avicola?.Bonif ?? 0) - (avicola?.Penal ?? 0))));

    static XElement Cabecera(long cae, DateTime fecha, int codOperacion, long cuit, int tipo, int pto, long nro) =>
        new("cabecera",
            codOperacion > 0 ? new XElement("codOperacion", codOperacion) : null,
            new XElement("cae", cae), new XElement("fechaVencimientoCae", Date(fecha.AddDays(10))),
            new XElement("nroCodigoBarras", $"{cuit}{tipo:D3}{pto:D5}{cae}{fecha.AddDays(10):yyyyMMdd}"),
            new XElement("fechaProcesoAFIP", Date(DateTime.Today)));

    /// <summary>generarLiquidacion (cattle, pigs) and generarLiquidacionAvicola (poultry).</summary>
    static XElement[] Generar(XElement? sol, long cuit, bool avicola)
    {
        var em = Soap.Child(sol, "emisor");
        var rec = Soap.Child(sol, "receptor");
        var dl = Soap.Child(sol, "datosLiquidacion");
        int pto = Int(em, "puntoVenta"), tipo = Int(em, "tipoComprobante"), codOp = Int(sol, "codOperacion");
        long nro = Long(em, "nroComprobante");
        var errs = new List<(string, string)>();
        if (em == null || rec == null || dl == null)
            return [Errores(("2000", "emisor, receptor y datosLiquidacion son obligatorios"))];
        string sfx = avicola ? "Avicola" : "";
        if (!Listed("consultarTiposComprobante", "tipoComprobante", tipo.ToString(Inv)))
            errs.Add(("2001", $"El tipo de comprobante {tipo} no es valido"));
        if (!avicola && !Listed("consultarOperaciones", "operacion", codOp.ToString(Inv)))
            errs.Add(("2004", $"El codigo de operacion {codOp} no es valido"));
        if (!Listed("consultarCaracteresParticipante", "caracter" + sfx, Soap.Text(em, "codCaracter")))
            errs.Add(("2005", "El caracter del emisor no es valido"));
        var op = avicola ? rec : Soap.Child(rec, "operador");
        long docReceptor = Long(op, avicola ? "nroDoc" : "cuit");
        if (avicola ? docReceptor <= 0 : docReceptor < 20_000_000_000L || docReceptor > 34_999_999_999L)
            errs.Add(("2006", "El documento del receptor no es valido"));
        if (docReceptor == cuit) errs.Add(("2007", "El receptor no puede ser el emisor"));
        if (!ParseDate(Soap.Text(dl, "fechaComprobante"), out var fecha))
            errs.Add(("2008", "La fecha del comprobante es obligatoria"));
        if (!avicola && !Listed("consultarMotivos", "motivo", Soap.Text(dl, "codMotivo")))
            errs.Add(("2009", "El codigo de motivo no es valido"));

        var items = Soap.Child(sol, "itemDetalleLiquidacion") == null ? new List<XElement>()
            : sol!.Elements("itemDetalleLiquidacion").ToList();
        if (items.Count == 0) errs.Add(("2010", "Debe informar al menos un item de la liquidacion"));
        decimal bruto = 0, ivaBruto = 0;
        var itemsResp = new List<XElement>();
        int n = 0;
        var alicuotas = data!.Value.GetProperty("alicuotasIVA").EnumerateArray().Select(a => a.GetDecimal()).ToList();
        foreach (var it in items)
        {
            n++;
            string cat = Soap.Text(it, "codCategoria");
            if ((!avicola || cat != "") && !Listed("consultarCategorias", "categoria" + sfx, cat))
                errs.Add(("2011", $"Item {n}: la categoria {cat} no es valida"));
            if (!avicola && !Listed("consultarTiposLiquidacion", "tipoLiquidacion", Soap.Text(it, "tipoLiquidacion")))
                errs.Add(("2012", $"Item {n}: el tipo de liquidacion no es valido"));
            long cant = Long(it, "cantidad");
            decimal precio = Dec(it, "precioUnitario") ?? 0;
            if (cant <= 0 || precio <= 0) errs.Add(("2013", $"Item {n}: cantidad y precio unitario deben ser mayores a cero"));
            decimal? ali = Dec(it, "alicuotaIVA");
            string nulo = Soap.Text(it, "tipoIVANulo");
            if (ali == null && nulo == "") errs.Add(("2014", $"Item {n}: informe alicuotaIVA o tipoIVANulo"));
            else if (ali != null && !alicuotas.Contains(ali.Value)) errs.Add(("2015", $"Item {n}: la alicuota de IVA {ali} no es valida"));
            decimal b = cant * precio, iva = b * (ali ?? 0) / 100m;
            bruto += b; ivaBruto += iva;
            var copy = new XElement("itemDetalleLiquidacion", new XElement("nroItem", n),
                it.Elements().Where(e => e.Name.LocalName is not ("importeBruto" or "importeIVA" or "importeTotal"))
                    .Select(e => new XElement(e.Name.LocalName, e.Nodes())));
            copy.Add(new XElement("importeBruto", Money(b)), new XElement("importeIVA", Money(iva)), new XElement("importeTotal", Money(b + iva)));
            itemsResp.Add(copy);
        }
        var fin = Financiero(sol!.Elements("gasto"), sol.Elements("tributo"), "consultarGastos", "consultarTributos", "tributo" + sfx);
        errs.AddRange(fin.Errs);

        lock (Gate)
        {
            if (NextNumber(cuit, pto, tipo, nro) is var e && e != null) errs.Insert(0, e.Value);
            if (errs.Count > 0) return [Errores(errs.ToArray())];
            long cae = NewCae();
            var resp = new XElement[]
            {
                Cabecera(cae, DateTime.Today, avicola ? 0 : codOp, cuit, tipo, pto, nro),
                Plain("emisor", em),
                avicola ? Plain("receptor", rec)
                    : new XElement("receptor", Plain("operador", op!).Elements(), new XElement("codCaracter", Soap.Text(rec, "codCaracter"))),
                Plain("datosLiquidacion", dl),
            }.Concat(sol.Elements().Where(x => x.Name.LocalName is "guia" or "dte" or "remito").Select(x => Plain(x.Name.LocalName, x)))
             .Concat(itemsResp).Concat(fin.Gastos).Concat(fin.Tributos)
             .Append(new XElement("datosAdicionales", Soap.Text(sol, "datosAdicionales")))
             .Append(Resumen(bruto, ivaBruto, fin.TotGastos, fin.IvaGastos, fin.TotTributos)).ToArray();
            Last[(cuit, pto, tipo)] = nro;
            Issued[(cuit, pto, tipo, nro)] = new XElement("r", new XAttribute("avicola", avicola), resp);
            return resp.Select(x => new XElement(x)).ToArray();
        }
    }

    /// <summary>A copy of a request part with its elements out of any namespace.</summary>
    static XElement Plain(string name, XElement e) =>
        new(name, e.Nodes().Select<XNode, object?>(c => c is XElement x ? Plain(x.Name.LocalName, x) : c is XText t ? new XText(t.Value) : null));

    static XElement[] Consultar(XElement? sol, long cuit, bool avicola)
    {
        var key = (cuit, Int(sol, "puntoVenta"), Int(sol, "tipoComprobante"), Long(sol, "nroComprobante"));
        lock (Gate)
        {
            if (!Issued.TryGetValue(key, out var doc) || (bool)doc.Attribute("avicola")! != avicola)
                return [Errores(("2030", "No existe una liquidacion para el punto de venta, tipo y numero informados"))];
            return doc.Elements().Select(x => new XElement(x)).ToArray();
        }
    }

    /// <summary>generarAjuste and generarAjusteAvicola: a credit (C) or debit (D) adjustment of an
    /// issued settlement (a poultry one for the latter, which may add bonuses and penalties of the
    /// poultry concepts), with its own number in the adjustment type that wslsp.json maps from the
    /// adjusted type.</summary>
    static XElement[] Ajustar(XElement? sol, long cuit, bool avicola)
    {
        var em = Soap.Child(sol, "emisor");
        var aj = Soap.Child(em, "comprobanteAAjustar");
        string tipoAjuste = Soap.Text(sol, "tipoAjuste");
        int pto = Int(em, "puntoVenta");
        long nro = Long(em, "nroComprobante");
        var orig = (cuit, Int(aj, "puntoVenta"), Int(aj, "tipoComprobante"), Long(aj, "nroComprobante"));
        if (em == null || aj == null) return [Errores(("2000", "emisor y comprobanteAAjustar son obligatorios"))];
        if (tipoAjuste is not ("C" or "D")) return [Errores(("2040", "El tipo de ajuste debe ser C (credito) o D (debito)"))];
        if (!ParseDate(Soap.Text(sol, "fechaComprobante"), out _)) return [Errores(("2008", "La fecha del comprobante es obligatoria"))];
        if (!data!.Value.GetProperty("tiposAjuste").TryGetProperty(orig.Item3.ToString(Inv), out var map))
            return [Errores(("2041", $"El tipo de comprobante {orig.Item3} no admite ajustes"))];
        int tipo = map.GetProperty(tipoAjuste).GetInt32();
        var errs = new List<(string, string)>();
        lock (Gate)
        {
            if (!Issued.TryGetValue(orig, out var doc) || (bool)doc.Attribute("avicola")! != avicola)
                return [Errores(("2042", "El comprobante a ajustar no existe para la CUIT emisora"))];
            var origItems = doc.Elements("itemDetalleLiquidacion").ToList();
            decimal bruto = 0, ivaBruto = 0;
            var items = new List<XElement>();
            foreach (var it in sol!.Elements("itemDetalleAjusteLiquidacion"))
            {
                int nItem = Int(it, "nroItemAjustar");
                var o = origItems.FirstOrDefault(x => Int(x, "nroItem") == nItem);
                if (o == null) { errs.Add(("2043", $"El item {nItem} no existe en el comprobante a ajustar")); continue; }
                var fis = Soap.Child(it, "ajusteFisico");
                var mon = Soap.Child(it, "ajusteMonetario");
                if ((fis == null) == (mon == null)) { errs.Add(("2044", $"Item {nItem}: informe un ajuste fisico o uno monetario")); continue; }
                long cant = fis != null ? Long(fis, "cantidad") : Long(o, "cantidad");
                decimal precio = mon != null ? Dec(mon, "precioUnitario") ?? 0 : Dec(o, "precioUnitario") ?? 0;
                if (cant <= 0 || precio <= 0) { errs.Add(("2013", $"Item {nItem}: cantidad y precio unitario deben ser mayores a cero")); continue; }
                decimal ali = Dec(o, "alicuotaIVA") ?? 0, b = cant * precio, iva = b * ali / 100m;
                bruto += b; ivaBruto += iva;
                items.Add(new XElement("itemDetalleLiquidacion", new XElement("nroItem", nItem),
                    o.Elements().Where(e => e.Name.LocalName is "cuitCliente" or "codCategoria").Select(e => new XElement(e)),
                    new XElement("cantidad", cant),
                    fis?.Elements().Where(e => e.Name.LocalName is "cantidadCabezas" or "cantidadKgVivo").Select(e => new XElement(e.Name.LocalName, e.Value)),
                    o.Elements().Where(e => e.Name.LocalName is "tipoLiquidacion").Select(e => new XElement(e)),
                    new XElement("precioUnitario", precio.ToString(Inv)), new XElement("alicuotaIVA", ali.ToString(Inv)),
                    new XElement("importeBruto", Money(b)), new XElement("importeIVA", Money(iva)), new XElement("importeTotal", Money(b + iva))));
            }
            var af = Soap.Child(sol, "ajusteFinanciero");
            var fin = Financiero(af?.Elements("gasto") ?? [], af?.Elements("tributo") ?? [], "consultarGastos", "consultarTributos", "tributo");
            errs.AddRange(fin.Errs);
            decimal bonif = 0, penal = 0;
            var bonifs = new List<XElement>();
            foreach (var x in avicola ? sol.Elements("bonificacionesPenalizaciones") : [])
            {
                string cod = Soap.Text(x, "codigo");
                var concepto = data!.Value.GetProperty("listas").GetProperty("consultarConceptosAvicola").GetProperty("concepto")
                    .EnumerateArray().FirstOrDefault(r => r.GetProperty("codigo").GetString() == cod);
                if (concepto.ValueKind == JsonValueKind.Undefined) { errs.Add(("2046", $"El concepto avicola {cod} no es valido")); continue; }
                decimal imp = Dec(x, "importe") ?? 0;
                if (concepto.GetProperty("tipo").GetString() == "B") bonif += imp; else penal += imp;
                bonifs.Add(new XElement("bonificacionPenalizacion", new XElement("codigo", cod),
                    new XElement("detalle", Soap.Text(x, "detalle")), new XElement("importe", Money(imp))));
            }
            if (items.Count == 0 && af == null && bonifs.Count == 0) errs.Add(("2045", "Debe informar al menos un item a ajustar o un ajuste financiero"));
            if (NextNumber(cuit, pto, tipo, nro) is var e && e != null) errs.Insert(0, e.Value);
            if (errs.Count > 0) return [Errores(errs.ToArray())];
            long cae = NewCae();
            var origEm = doc.Element("emisor");
            var resp = new List<XElement>
            {
                Cabecera(cae, DateTime.Today, 0, cuit, tipo, pto, nro),
                new("ajuste", new XElement("tipoAjuste", tipoAjuste), new XElement("modoAjuste", items.Count > 0 ? "I" : "F"),
                    new XElement("comprobanteAjustado", new XElement("tipoComprobante", orig.Item3),
                        new XElement("puntoVenta", orig.Item2), new XElement("nroComprobante", orig.Item4))),
                new("emisor", new XElement("puntoVenta", pto), new XElement("tipoComprobante", tipo), new XElement("nroComprobante", nro),
                    origEm?.Elements().Where(x => x.Name.LocalName is not ("puntoVenta" or "tipoComprobante" or "nroComprobante")).Select(x => new XElement(x))),
                new XElement(doc.Element("receptor")!),
            };
            resp.AddRange(items);
            resp.AddRange(bonifs);
            resp.AddRange(fin.Gastos);
            resp.AddRange(fin.Tributos);
            resp.Add(new XElement("datosAdicionales", Soap.Text(sol, "datosAdicionales")));
            resp.Add(Resumen(bruto, ivaBruto, fin.TotGastos, fin.IvaGastos, fin.TotTributos, avicola ? (bonif, penal) : null));
            Last[(cuit, pto, tipo)] = nro;
            Issued[(cuit, pto, tipo, nro)] = new XElement("r", new XAttribute("avicola", avicola), resp);
            return resp.Select(x => new XElement(x)).ToArray();
        }
    }
}
