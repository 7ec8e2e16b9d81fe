// Stand-in for the tax authority's milk settlement service wslum (LumService, namespace
// http://serviciosjava.afip.gob.ar/wslum/, document/literal wrapped, children unqualified): the
// operations the proxy 001_WSAFIPFE/src/lumAFIPTest/LumService.vb is called with for settlements
// (generarLiquidacion, consultarLiquidacionPorNroComprobante, consultarLiquidacionPorCae,
// consultarUltimoNroComprobantePorPtoVta), the code/description lists, the bonus/penalty codes by
// group (consultarBonificacionesPenalizaciones) and the localities of a province
// (consultarLocalidadesPorProvincia). Each call's auth must
// carry a token and sign issued by the stand-in login service for "wslum" and the CUIT of that
// certificate, which is the buyer that issues the settlement. Numbers and CAEs come from this
// process's own state; the settlement's voucher type, VAT rate, bonus/penalty and tax codes and the
// lists and localities come from stubs/data/wslum.json. Amounts are computed from the request.
using System.Globalization;
using System.Security.Cryptography;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

/// <summary>
/// Handle rejects any operation that is not one of the named ones or a listed code list before it
/// checks auth, and then dispatches to the matching method. Generar gathers every validation error
/// first. Under Gate it then checks the next number per CUIT and sale point and the CAE of any
/// adjustment, and on success stores the settlement in Last and Issued, which both query operations
/// read back.
/// </summary>
public sealed class Wslum : IStandInService
{
    static readonly XNamespace N = "http://serviciosjava.afip.gob.ar/wslum/";
    const string Service = "wslum";
    static readonly CultureInfo Inv = CultureInfo.InvariantCulture;

    static readonly object Gate = new();
    /// <summary>
    /// These two tables live only in this process's static memory. After a restart every last
    /// number reads 0, and earlier settlements can no longer be queried or named as the CAE to
    /// adjust, unlike the real service, which keeps what it has authorized.
    /// </summary>
    static readonly Dictionary<(long Cuit, int PtoVta), long> Last = new();
    static readonly Dictionary<(long Cuit, int PtoVta, long Nro), XElement> Issued = new();
    static JsonElement? data;

    public IEnumerable<string> Paths => ["/wslum/LumService"];

    public async Task<IResult> Handle(HttpRequest request, StandInData d)
    {
        data ??= JsonDocument.Parse(File.ReadAllText(Path.Combine(d.Folder, "wslum.json"))).RootElement.Clone();
        var q = await Soap.Read(request);
        if (q == null) return Soap.Fault(false, true, "No se pudo interpretar el mensaje SOAP");
        var op = q.Operation;
        string name = op.Name.LocalName;
        string method = name.EndsWith("Req") ? char.ToLowerInvariant(name[0]) + name[1..^3] : "";
        var lists = data.Value.GetProperty("listas");
        bool known = method is "generarLiquidacion" or "consultarLiquidacionPorNroComprobante" or "consultarLiquidacionPorCae"
            or "consultarUltimoNroComprobantePorPtoVta" or "consultarBonificacionesPenalizaciones" or "consultarLocalidadesPorProvincia"
            || lists.TryGetProperty(method, out _);
        if (op.Name.Namespace != N || !known || (!string.IsNullOrEmpty(q.Action) && q.Action != N.NamespaceName + method))
            return Soap.Fault(q.Is12, true, $"Operacion desconocida: {q.Action ?? name}");

        var (cuit, authError) = Auth(Soap.Child(op, "auth"));
        var sol = Soap.Child(op, "solicitud");
        XElement[] body = authError != null ? [Errores(authError.Value)] : method switch
        {
            "consultarUltimoNroComprobantePorPtoVta" => UltimoNro(sol, cuit),
            "generarLiquidacion" => Generar(sol, cuit),
            "consultarLiquidacionPorNroComprobante" => Consultar(cuit, x =>
                Long(sol, "cuitComprador") == cuit && Int(sol, "tipoComprobante") == Tipo
                && x.Key.PtoVta == Int(sol, "puntoVenta") && x.Key.Nro == Long(sol, "nroComprobante")),
            "consultarLiquidacionPorCae" => Consultar(cuit, x => Soap.Text(x.Value.Element("encabezado"), "cae") == Soap.Text(sol, "cae")),
            "consultarBonificacionesPenalizaciones" => BonificacionesPenalizaciones(),
            "consultarLocalidadesPorProvincia" => data.Value.GetProperty("localidades").TryGetProperty(Soap.Text(sol, "codProvincia"), out var rows)
                ? rows.EnumerateArray().Select(r => new XElement("localidad", new XElement("codigo", r.GetProperty("codigo").GetString()),
                    new XElement("descripcion", r.GetProperty("descripcion").GetString()))).ToArray()
                : [Errores(("2050", $"No hay localidades para la provincia {Soap.Text(sol, "codProvincia")}"))],
            _ => Lista(lists.GetProperty(method)),
        };
        Log.Line($"wslum {method} -> {Summary(body)}");
        return Soap.Reply(q.Is12, new XElement(N + (name[..^3] + "Resp"), new XElement("respuesta", body)));
    }

    static int Tipo => data!.Value.GetProperty("tipoComprobante").GetInt32();

    static string Summary(XElement[] body) =>
        body.FirstOrDefault(e => e.Name == "errores") is XElement err
            ? "errores " + string.Join(",", err.Elements().Select(e => Soap.Text(e, "codigo")))
            : body.FirstOrDefault(e => e.Name == "liquidacion") is XElement l ? "cae " + Soap.Text(l.Element("encabezado"), "cae")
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

    static decimal Dec(XElement? p, string name) =>
        decimal.TryParse(Soap.Text(p, name), NumberStyles.Float, Inv, out var v) ? v : 0;

    static string Money(decimal v) => Math.Round(v, 2, MidpointRounding.AwayFromZero).ToString("0.00", Inv);

    static string Date(DateTime d) => d.ToString("yyyy-MM-dd", Inv);

    static XElement[] Lista(JsonElement list) =>
        list.EnumerateObject().SelectMany(p => p.Value.EnumerateArray().Select(r =>
            new XElement(p.Name, new XElement("codigo", r.GetProperty("codigo").GetString()),
                new XElement("descripcion", r.GetProperty("descripcion").GetString())))).ToArray();

    /// <summary>One tipo a group of bonificacionesPenalizaciones, its codes as subtipos; a bonus adds (+),
    /// a penalty or debit takes off (-).</summary>
    static XElement[] BonificacionesPenalizaciones() =>
        data!.Value.GetProperty("grupos").EnumerateObject().Select(g => new XElement("tipo",
            new XElement("codigo", g.Name), new XElement("descripcion", g.Value.GetString()),
            data.Value.GetProperty("bonificacionesPenalizaciones").EnumerateArray()
                .Where(r => r.GetProperty("grupo").GetString() == g.Name)
                .Select(r => new XElement("subtipo", new XElement("codigo", r.GetProperty("codigo").GetString()),
                    new XElement("descripcion", r.GetProperty("descripcion").GetString()),
                    new XElement("signo", g.Name.StartsWith("bonificacion") ? "+" : "-"))))).ToArray();

    static JsonElement? Codigo(string list, string codigo) =>
        data!.Value.GetProperty(list).EnumerateArray().Cast<JsonElement?>()
            .FirstOrDefault(r => r!.Value.GetProperty("codigo").GetString() == codigo);

    static XElement[] UltimoNro(XElement? sol, long cuit)
    {
        int tipo = Int(sol, "tipoComprobante");
        if (tipo != Tipo)
            return [new XElement("nroComprobante", 0), Errores(("2001", $"El tipo de comprobante {tipo} no corresponde a una liquidacion de leche"))];
        long last;
        lock (Gate) Last.TryGetValue((cuit, Int(sol, "puntoVenta")), out last);
        return [new XElement("nroComprobante", last)];
    }

    static XElement[] Consultar(long cuit, Func<KeyValuePair<(long Cuit, int PtoVta, long Nro), XElement>, bool> match)
    {
        lock (Gate)
        {
            var doc = Issued.Where(x => x.Key.Cuit == cuit).FirstOrDefault(match).Value;
            return doc == null ? [Errores(("2030", "No existe una liquidacion para los datos informados"))] : [new XElement(doc)];
        }
    }

    /// <summary>A copy of a request part with its elements out of any namespace.</summary>
    static XElement Plain(string name, XElement e) =>
        new(name, e.Nodes().Select<XNode, object?>(c => c is XElement x ? Plain(x.Name.LocalName, x) : c is XText t ? new XText(t.Value) : null));

    static XElement Conceptos(string name, XElement? c, out decimal kg, out decimal importe)
    {
        decimal kgGB = Dec(c, "kgProduccionGB"), kgPR = Dec(c, "kgProduccionPR");
        decimal impGB = kgGB * Dec(c, "precioPorKgProduccionGB"), impPR = kgPR * Dec(c, "precioPorKgProduccionPR");
        kg = kgGB + kgPR;
        importe = impGB + impPR;
        return new XElement(name,
            new XElement("kgProduccionGB", kgGB.ToString(Inv)), new XElement("precioPorKgProduccionGB", Dec(c, "precioPorKgProduccionGB").ToString(Inv)),
            new XElement("importeProduccionGB", Money(impGB)),
            new XElement("kgProduccionPR", kgPR.ToString(Inv)), new XElement("precioPorKgProduccionPR", Dec(c, "precioPorKgProduccionPR").ToString(Inv)),
            new XElement("importeProduccionPR", Money(impPR)));
    }

    static string Pct(decimal part, decimal whole) => whole == 0 ? "0" : Math.Round(part * 100m / whole, 2).ToString(Inv);

    static XElement[] Generar(XElement? sol, long cuit)
    {
        var liq = Soap.Child(sol, "liquidacion");
        var tambero = Soap.Child(sol, "tambero");
        var tambo = Soap.Child(sol, "tambo");
        var bal = Soap.Child(sol, "balanceLitrosPorcentajesSolidos");
        if (liq == null || tambero == null || tambo == null || bal == null)
            return [Errores(("2000", "liquidacion, tambero, tambo y balanceLitrosPorcentajesSolidos son obligatorios"))];
        int pto = Int(liq, "puntoVenta");
        long nro = Long(liq, "nroComprobante");
        var errs = new List<(string, string)>();
        if (pto < 1 || pto > 99999) errs.Add(("2002", "El punto de venta debe estar entre 1 y 99999"));
        if (!DateTime.TryParseExact(Soap.Text(liq, "fechaComprobante"), "yyyy-MM-dd", Inv, DateTimeStyles.None, out var fecha))
            errs.Add(("2008", "La fecha del comprobante es obligatoria"));
        if (Soap.Text(liq, "periodo") == "") errs.Add(("2009", "El periodo liquidado es obligatorio"));
        long cuitTambero = Long(tambero, "cuit");
        if (cuitTambero < 20_000_000_000L || cuitTambero > 34_999_999_999L) errs.Add(("2006", "La CUIT del tambero no es valida"));
        if (cuitTambero == cuit) errs.Add(("2007", "El tambero no puede ser el comprador"));
        if (Long(tambo, "nroTamboInterno") <= 0) errs.Add(("2010", "El numero de tambo interno es obligatorio"));

        long remitidos = Long(bal, "litrosRemitidos"), decomisados = Long(bal, "litrosDecomisados");
        if (remitidos <= 0) errs.Add(("2011", "Los litros remitidos deben ser mayores a cero"));
        if (decomisados < 0 || decomisados > remitidos) errs.Add(("2012", "Los litros decomisados no pueden superar a los remitidos"));
        long netos = remitidos - decomisados;
        decimal grasa = Dec(bal, "kgGrasa"), proteina = Dec(bal, "kgProteina");

        var mi = Conceptos("conceptoBasicoMercadoInterno", Soap.Child(sol, "conceptosBasicosMercadoInterno"), out var kgMI, out var impMI);
        var me = Conceptos("conceptoBasicoMercadoExterno", Soap.Child(sol, "conceptosBasicosMercadoExterno"), out var kgME, out var impME);
        decimal basico = impMI + impME;
        if (basico <= 0) errs.Add(("2013", "Debe informar kilos y precio de produccion para el mercado interno o externo"));

        decimal bonCal = 0, penCal = 0, bonCom = 0, debCom = 0;
        var bonif = new List<XElement>();
        foreach (var b in sol!.Elements("bonificacionPenalizacion"))
        {
            string cod = Soap.Text(b, "codigo");
            if (Codigo("bonificacionesPenalizaciones", cod) is not JsonElement row)
            {
                errs.Add(("2020", $"El codigo de bonificacion o penalizacion {cod} no es valido"));
                continue;
            }
            decimal imp = Soap.Text(b, "importe") != "" ? Dec(b, "importe") : Math.Round(basico * Dec(b, "porcentaje") / 100m, 2);
            switch (row.GetProperty("grupo").GetString())
            {
                case "bonificacionCalidad": bonCal += imp; break;
                case "penalizacionCalidad": penCal += imp; break;
                case "bonificacionComercial": bonCom += imp; break;
                default: debCom += imp; break;
            }
            bonif.Add(new XElement("bonificacionPenalizacion", new XElement("codigo", cod),
                new XElement("descripcion", row.GetProperty("descripcion").GetString()),
                new XElement("detalle", Soap.Text(b, "detalle")), new XElement("resultado", Soap.Text(b, "resultado")),
                Soap.Text(b, "porcentaje") != "" ? new XElement("porcentaje", Dec(b, "porcentaje").ToString(Inv)) : null,
                new XElement("importe", Money(imp))));
        }
        decimal total = basico + bonCal - penCal + bonCom - debCom;
        decimal alicuota = data!.Value.GetProperty("alicuotaIVA").GetDecimal(), iva = total * alicuota / 100m;

        decimal otros = 0;
        var impuestos = new List<XElement>();
        foreach (var o in sol.Elements("otroImpuesto"))
        {
            string cod = Soap.Text(o, "codigo");
            if (Codigo("otrosImpuestos", cod) is not JsonElement row)
            {
                errs.Add(("2021", $"El codigo de impuesto {cod} no es valido"));
                continue;
            }
            decimal imp = Soap.Text(o, "importe") != "" ? Dec(o, "importe") : Dec(o, "baseImponible") * Dec(o, "alicuota") / 100m;
            otros += imp;
            impuestos.Add(new XElement("otroImpuesto", new XElement("codigo", cod),
                new XElement("descripcion", row.GetProperty("descripcion").GetString()),
                new XElement("alicuota", Dec(o, "alicuota").ToString(Inv)), new XElement("baseImponible", Money(Dec(o, "baseImponible"))),
                new XElement("detalle", Soap.Text(o, "detalle")), new XElement("importe", Money(imp))));
        }

        var ajuste = Soap.Child(liq, "ajuste");
        lock (Gate)
        {
            if (ajuste != null && Soap.Text(ajuste, "caeAAjustar") is var caeAjustar && caeAjustar != ""
                && !Issued.Any(x => x.Key.Cuit == cuit && Soap.Text(x.Value.Element("encabezado"), "cae") == caeAjustar))
                errs.Add(("2040", "El CAE a ajustar no corresponde a una liquidacion de la CUIT"));
            Last.TryGetValue((cuit, pto), out long last);
            if (nro != last + 1)
                errs.Insert(0, ("2003", $"El numero de comprobante debe ser el siguiente al ultimo autorizado ({last}) para el punto de venta {pto}"));
            if (errs.Count > 0) return [Errores(errs.ToArray())];

            long cae = RandomNumberGenerator.GetInt32(1, 10) * 10_000_000_000_000L
                + RandomNumberGenerator.GetInt32(0, 1_000_000) * 10_000_000L + RandomNumberGenerator.GetInt32(0, 10_000_000);
            decimal kgSU = kgMI + kgME;
            var doc = new XElement("liquidacion",
                new XElement("encabezado",
                    new XElement("cae", cae), new XElement("tipoComprobante", Tipo), new XElement("nroComprobante", nro),
                    new XElement("fechaComprobante", Date(fecha)), new XElement("periodo", Soap.Text(liq, "periodo")),
                    new XElement("fechaVencimiento", Date(DateTime.Today.AddDays(10))), new XElement("fecha", Date(DateTime.Today)),
                    new XElement("puntoVenta", pto), new XElement("cuitComprador", cuit),
                    liq.Elements().Where(x => x.Name.LocalName is "condicionVenta").Select(x => Plain("condicionVenta", x)),
                    new XElement("datosAdicionales", Soap.Text(liq, "datosAdicionales"))),
                ajuste == null ? null : Plain("ajuste", ajuste),
                new XElement("tambero", new XElement("cuit", cuitTambero), new XElement("iibb", Soap.Text(tambero, "iibb"))),
                Plain("tambo", tambo),
                new XElement("balanceLitrosPorcentajesSolidos",
                    new XElement("litrosRemitidos", remitidos), new XElement("litrosDecomisados", decomisados),
                    new XElement("litrosNetosLiquidados", netos),
                    new XElement("kgGrasa", grasa.ToString(Inv)), new XElement("kgProteina", proteina.ToString(Inv)),
                    new XElement("kgSolidosUtiles", (grasa + proteina).ToString(Inv)),
                    new XElement("porcentajeGrasa", Pct(grasa, netos)), new XElement("porcentajeProteina", Pct(proteina, netos)),
                    new XElement("porcentajeSolidosUtiles", Pct(grasa + proteina, netos)),
                    new XElement("porcentajeKgSolidosUtilesMI", Pct(kgMI, kgSU)), new XElement("porcentajeKgSolidosUtilesME", Pct(kgME, kgSU))),
                mi, me, bonif, impuestos,
                new XElement("resumenKgRemitidos",
                    new XElement("kgSolidosUtilesMI", kgMI.ToString(Inv)),
                    new XElement("precioPromedioPorKgMI", kgMI == 0 ? "0" : Money(impMI / kgMI)), new XElement("importeSolidosUtilesMI", Money(impMI)),
                    new XElement("kgSolidosUtilesME", kgME.ToString(Inv)),
                    new XElement("precioPromedioPorKgME", kgME == 0 ? "0" : Money(impME / kgME)), new XElement("importeSolidosUtilesME", Money(impME)),
                    new XElement("precioPromedioPorKgLiquidacion", kgSU == 0 ? "0" : Money(total / kgSU))),
                new XElement("resumenTotales",
                    new XElement("totalBasico", Money(basico)),
                    new XElement("totalBonificacionesCalidad", Money(bonCal)), new XElement("totalPenalizacionesCalidad", Money(penCal)),
                    new XElement("totalBonificacionesComerciales", Money(bonCom)), new XElement("totalDebitosComerciales", Money(debCom)),
                    new XElement("totalOtrosImpuestos", Money(otros)), new XElement("totalLiquidacion", Money(total)),
                    new XElement("alicuotaIVA", alicuota.ToString(Inv)), new XElement("importeIVA", Money(iva)),
                    new XElement("totalNetoLiquidacion", Money(total + iva - otros))),
                sol.Elements("remito").Select(r => new XElement("remito", r.Value.Trim())));
            Last[(cuit, pto)] = nro;
            Issued[(cuit, pto, nro)] = doc;
            return [new XElement(doc)];
        }
    }
}
