// Stand-in for the tax authority's grain settlement service wslpg (LpgService, document/literal
// wrapped, namespace http://serviciosjava.afip.gob.ar/wslpg/, path /wslpg/LpgService): the
// operations the proxy 001_WSAFIPFE/src/lpgAFIPTest calls to authorize a primary grain settlement
// (liquidacionAutorizar), adjust it (liquidacionAjustarUnificado), cancel it (liquidacionAnular),
// query it (liquidacionXCoeConsultar, liquidacionUltimoNroOrdenConsultar), the last order number
// of the grain certificates (cgConsultarUltimoNroOrden) and the lists in wslpg.json. Every call's
// auth must carry a token and sign issued by the stand-in login service for "wslpg" and the CUIT
// of that certificate. COEs and order numbers come from this process's own state; refusals come
// back in errores as the service gives them.
using System.Globalization;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

public sealed class Wslpg : IStandInService
{
    static readonly XNamespace N = "http://serviciosjava.afip.gob.ar/wslpg/";
    const string Service = "wslpg";
    const string Activa = "AC", Anulada = "AN";

    sealed class Liq
    {
        public long Coe, Cuit, PtoEmision, NroOrden, CoeAjustado;
        public string CodTipoOperacion = "", NroContrato = "", Estado = Activa;
        public required XElement Liquidacion;
        public required XElement Autorizacion;
    }

    static readonly object Gate = new();
    static readonly Dictionary<long, Liq> Liqs = new();
    static readonly Dictionary<(long Cuit, long PtoEmision), long> LastOrden = new();
    static readonly Dictionary<(long Cuit, long PtoEmision), long> LastOrdenCg = new();
    static long lastCoe;
    static JsonElement? data;

    public IEnumerable<string> Paths => ["/wslpg/LpgService"];

    public async Task<IResult> Handle(HttpRequest request, StandInData standIn)
    {
        var q = await Soap.Read(request);
        if (q == null) return Soap.Fault(false, true, "No se ha podido interpretar el mensaje SOAP");
        var op = q.Operation;
        var d = Data(standIn);
        string name = op.Name.LocalName;
        (string Resp, string Return, object?[]? Content) answer = op.Name.Namespace != N ? ("", "", null) : name switch
        {
            "liquidacionReq" => ("liquidacionResp", "liqReturn", WithAuth(op, cuit => Autorizar(op, cuit, d))),
            "liqConsXCoeReq" => ("liqConsXCoeResp", "liqConsReturn", WithAuth(op, cuit => ConsultarXCoe(op, cuit))),
            "liqUltNroOrdenReq" => ("liqUltNroOrdenResp", "liqUltNroOrdenReturn", WithAuth(op, cuit => UltimoNroOrden(op, cuit, LastOrden))),
            "cgConsultarUltimoNroOrdenReq" => ("cgConsultarUltimoNroOrdenResp", "liqUltNroOrdenReturn", WithAuth(op, cuit => UltimoNroOrden(op, cuit, LastOrdenCg))),
            "anulacionReq" => ("anulacionResp", "anulacionReturn", WithAuth(op, cuit => Anular(op, cuit))),
            "ajustarUnificadoReq" => ("ajustarUnificadoResp", "ajusteUnifReturn", WithAuth(op, cuit => Ajustar(op, cuit))),
            _ when d.GetProperty("listas").TryGetProperty(name, out var lista) =>
                (lista.GetProperty("resp").GetString()!, lista.GetProperty("return").GetString()!,
                 WithAuth(op, _ => [new XElement(lista.GetProperty("array").GetString()!,
                     lista.GetProperty("rows").EnumerateArray().Select(r => new XElement("codigoDescripcion",
                         new XElement("codigo", r.GetProperty("codigo").GetString()),
                         new XElement("descripcion", r.GetProperty("descripcion").GetString()))))])),
            _ => ("", "", null),
        };
        if (answer.Content == null)
            return Soap.Fault(q.Is12, true, $"Operacion desconocida: {op.Name}");
        var errores = answer.Content.OfType<XElement>().FirstOrDefault(e => e.Name.LocalName == "errores");
        Log.Line($"wslpg {name} -> " + (errores == null ? "ok" : string.Join(" | ", errores.Elements().Select(e => Soap.Text(e, "codigo") + " " + Soap.Text(e, "descripcion")))));
        return Soap.Reply(q.Is12, new XElement(N + answer.Resp, new XElement(answer.Return, answer.Content)));
    }

    static JsonElement Data(StandInData standIn)
    {
        lock (Gate)
        {
            if (data == null)
            {
                data = JsonDocument.Parse(File.ReadAllText(Path.Combine(standIn.Folder, "wslpg.json"))).RootElement.Clone();
                lastCoe = data.Value.GetProperty("primerCoe").GetInt64() - 1;
            }
            return data.Value;
        }
    }

    static XElement Errores(params (string Codigo, string Descripcion)[] errors) =>
        new("errores", errors.Select(e => new XElement("error", new XElement("codigo", e.Codigo), new XElement("descripcion", e.Descripcion))));

    static long Long(XElement? p, string name) =>
        long.TryParse(Soap.Text(p, name), NumberStyles.Integer, CultureInfo.InvariantCulture, out var v) ? v : 0;

    static decimal Dec(XElement? p, string name) =>
        decimal.TryParse(Soap.Text(p, name), NumberStyles.Float, CultureInfo.InvariantCulture, out var v) ? v : 0;

    static string Num(decimal d) => Math.Round(d, 2, MidpointRounding.AwayFromZero).ToString("0.00", CultureInfo.InvariantCulture);

    /// <summary>Checks auth; on failure the answer holds only errores.</summary>
    static object?[] WithAuth(XElement op, Func<long, object?[]> body)
    {
        var a = Soap.Child(op, "auth");
        string token = Soap.Text(a, "token"), sign = Soap.Text(a, "sign");
        if (a == null || token == "" || sign == "")
            return [Errores(("1000", "No se informaron token y sign"))];
        var t = Wsaa.Find(token, sign);
        if (t == null)
            return [Errores(("1001", "Token o sign invalidos"))];
        if (t.Expires <= DateTimeOffset.Now)
            return [Errores(("1002", "El token ha expirado"))];
        if (t.Service != Service)
            return [Errores(("1003", $"El token no fue emitido para el servicio {Service}"))];
        if (Long(a, "cuit") != t.Cuit)
            return [Errores(("1004", $"La CUIT {Soap.Text(a, "cuit")} no esta incluida en el token"))];
        return body(t.Cuit);
    }

    /// <summary>Checks that nroOrden follows the last one of this CUIT and point of issue.</summary>
    static (string, string)? Orden(long cuit, long pto, long nro)
    {
        if (pto <= 0) return ("1200", "El punto de emision debe ser mayor a cero");
        LastOrden.TryGetValue((cuit, pto), out long last);
        if (nro != last + 1)
            return ("1201", $"El numero de orden {nro} no es correlativo: el ultimo autorizado para el punto de emision {pto} es {last}");
        return null;
    }

    static object?[] Autorizar(XElement op, long cuit, JsonElement d)
    {
        var liq = Soap.Child(op, "liquidacion");
        var errors = new List<(string, string)>();
        long pto = Long(liq, "ptoEmision"), nro = Long(liq, "nroOrden");
        string tipoOp = Soap.Text(liq, "codTipoOperacion"), grano = Soap.Text(liq, "codGrano");
        if (liq == null) return [Errores(("1100", "No se informo la liquidacion"))];
        if (Long(liq, "cuitComprador") != cuit)
            errors.Add(("1101", "La CUIT del comprador debe ser la CUIT representada"));
        if (!d.GetProperty("tiposOperacion").EnumerateArray().Any(e => e.GetString() == tipoOp))
            errors.Add(("1102", $"El tipo de operacion {tipoOp} no es valido. Consultar tipoOperacionXActividadConsultar"));
        if (!d.GetProperty("listas").GetProperty("tipoGranoReq").GetProperty("rows").EnumerateArray().Any(e => e.GetProperty("codigo").GetString() == grano))
            errors.Add(("1103", $"El codigo de grano {grano} no es valido. Consultar tipoGranoConsultar"));
        decimal alic = Dec(liq, "alicIvaOperacion");
        if (Soap.Child(liq, "alicIvaOperacion") != null && !d.GetProperty("ivaAlicuotas").EnumerateArray().Any(e => e.GetDecimal() == alic))
            errors.Add(("1104", $"La alicuota de IVA {alic.ToString(CultureInfo.InvariantCulture)} no es valida"));
        decimal precioRef = Dec(liq, "precioRefTn");
        if (precioRef <= 0) errors.Add(("1105", "El precio de referencia por tonelada debe ser mayor a cero"));
        long peso = (Soap.Child(liq, "certificados")?.Elements().Sum(c => Long(c, "pesoNeto")) ?? 0) + Long(liq, "pesoNetoSinCertificado");
        if (peso <= 0) errors.Add(("1106", "Se debe informar el peso neto en certificados o sin certificado"));

        lock (Gate)
        {
            if (Orden(cuit, pto, nro) is { } e) errors.Add(e);
            if (errors.Count > 0) return [Errores([.. errors])];

            // Price per tonne from the reference price, its grade factor (percent) and the freight.
            decimal factor = Soap.Child(liq, "factorEnt") != null ? Dec(liq, "factorEnt") / 100m : 1m;
            decimal precio = Math.Round(precioRef * factor - Dec(liq, "precioFleteTn"), 2, MidpointRounding.AwayFromZero);
            decimal subTotal = Math.Round(precio * peso / 1000m, 2, MidpointRounding.AwayFromZero);
            decimal iva = Math.Round(subTotal * alic / 100m, 2, MidpointRounding.AwayFromZero);
            decimal deducciones = Soap.Child(op, "deducciones")?.Elements().Sum(x => Dec(x, "baseCalculo")) ?? 0;
            decimal retenciones = Soap.Child(op, "retenciones")?.Elements().Sum(x => Dec(x, "baseCalculo") * Dec(x, "alicuota") / 100m) ?? 0;
            decimal neto = subTotal + iva - deducciones - retenciones;

            var l = new Liq
            {
                Coe = ++lastCoe, Cuit = cuit, PtoEmision = pto, NroOrden = nro, CodTipoOperacion = tipoOp,
                NroContrato = Soap.Text(liq, "numeroContrato"),
                Liquidacion = new XElement("liquidacion", liq.Elements()),
                Autorizacion = new XElement("autorizacion"),
            };
            l.Autorizacion.Add(
                new XElement("ptoEmision", pto), new XElement("nroOrden", nro),
                new XElement("codTipoOperacion", tipoOp),
                new XElement("fechaLiquidacion", DateTime.Today.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)),
                new XElement("precioOperacion", Num(precio)), new XElement("subTotal", Num(subTotal)),
                new XElement("importeIva", Num(iva)), new XElement("operacionConIva", Num(subTotal + iva)),
                new XElement("totalPesoNeto", peso),
                new XElement("totalDeduccion", Num(deducciones)), new XElement("totalRetencion", Num(retenciones)),
                new XElement("totalRetencionAfip", Num(retenciones)), new XElement("totalOtrasRetenciones", Num(0)),
                new XElement("totalNetoAPagar", Num(neto)), new XElement("totalPagoSegunCondicion", Num(neto)),
                new XElement("coe", l.Coe),
                l.NroContrato != "" ? new XElement("numeroContrato", l.NroContrato) : null,
                new XElement("estado", Activa));
            Liqs[l.Coe] = l;
            LastOrden[(cuit, pto)] = nro;
            return [l.Autorizacion];
        }
    }

    static object?[] ConsultarXCoe(XElement op, long cuit)
    {
        long coe = Long(op, "coe");
        lock (Gate)
        {
            if (!Liqs.TryGetValue(coe, out var l) || l.Cuit != cuit)
                return [Errores(("1300", $"No existe una liquidacion con COE {coe} para la CUIT {cuit}"))];
            var aut = new XElement(l.Autorizacion);
            aut.Element("estado")!.Value = l.Estado;
            return [new XElement(l.Liquidacion), aut];
        }
    }

    static object?[] UltimoNroOrden(XElement op, long cuit, Dictionary<(long, long), long> last)
    {
        long pto = Long(op, "ptoEmision");
        if (pto <= 0) return [Errores(("1200", "El punto de emision debe ser mayor a cero"))];
        lock (Gate)
        {
            last.TryGetValue((cuit, pto), out long nro);
            return [new XElement("nroOrden", nro)];
        }
    }

    static object?[] Anular(XElement op, long cuit)
    {
        long coe = Long(op, "coe");
        lock (Gate)
        {
            if (!Liqs.TryGetValue(coe, out var l) || l.Cuit != cuit)
                return [new XElement("resultado", "R"), Errores(("1300", $"No existe una liquidacion con COE {coe} para la CUIT {cuit}"))];
            if (l.Estado == Anulada)
                return [new XElement("coe", coe), new XElement("resultado", "R"), Errores(("1301", $"La liquidacion con COE {coe} ya esta anulada"))];
            if (Liqs.Values.Any(a => a.CoeAjustado == coe && a.Estado == Activa))
                return [new XElement("coe", coe), new XElement("resultado", "R"), Errores(("1302", $"La liquidacion con COE {coe} tiene ajustes activos"))];
            l.Estado = Anulada;
            return [new XElement("coe", coe), new XElement("resultado", "A")];
        }
    }

    static object?[] Ajustar(XElement op, long cuit)
    {
        var b = Soap.Child(op, "ajusteBase");
        XElement? credito = Soap.Child(op, "ajusteCredito"), debito = Soap.Child(op, "ajusteDebito");
        long pto = Long(b, "ptoEmision"), nro = Long(b, "nroOrden"), coeAjustado = Long(b, "coeAjustado");
        lock (Gate)
        {
            if (!Liqs.TryGetValue(coeAjustado, out var orig) || orig.Cuit != cuit)
                return [Errores(("1300", $"No existe una liquidacion con COE {coeAjustado} para la CUIT {cuit}"))];
            if (orig.Estado != Activa)
                return [Errores(("1401", $"La liquidacion con COE {coeAjustado} no esta activa: no se puede ajustar"))];
            if (credito == null && debito == null)
                return [Errores(("1402", "Se debe informar un ajuste de credito o de debito"))];
            if (Orden(cuit, pto, nro) is { } e) return [Errores(e)];

            // The adjusted part: the price and weight differences and the amount they make.
            static XElement Parte(string name, XElement? a) => new(name,
                new XElement("precioOperacion", Num(Dec(a, "diferenciaPrecioOperacion"))),
                new XElement("subTotal", Num(Dec(a, "diferenciaPrecioOperacion") * Long(a, "diferenciaPesoNeto") / 1000m)),
                new XElement("totalPesoNeto", Long(a, "diferenciaPesoNeto")));

            var l = new Liq
            {
                Coe = ++lastCoe, Cuit = cuit, PtoEmision = pto, NroOrden = nro, CoeAjustado = coeAjustado,
                CodTipoOperacion = orig.CodTipoOperacion, NroContrato = orig.NroContrato,
                Liquidacion = new XElement(orig.Liquidacion),
                Autorizacion = new XElement("autorizacion"),
            };
            var resp = new XElement("ajusteUnificado",
                new XElement("ptoEmision", pto), new XElement("nroOrden", nro),
                l.NroContrato != "" ? new XElement("nroContrato", l.NroContrato) : null,
                new XElement("codTipoOperacion", l.CodTipoOperacion),
                new XElement("coeAjustado", coeAjustado), new XElement("coe", l.Coe),
                credito != null ? Parte("ajusteCredito", credito) : null,
                debito != null ? Parte("ajusteDebito", debito) : null,
                new XElement("estado", Activa));
            l.Autorizacion.Add(new XElement("ptoEmision", pto), new XElement("nroOrden", nro),
                new XElement("codTipoOperacion", l.CodTipoOperacion), new XElement("codTipoAjuste", credito != null ? "C" : "D"),
                new XElement("coe", l.Coe), new XElement("coeAjustado", coeAjustado), new XElement("estado", Activa));
            Liqs[l.Coe] = l;
            LastOrden[(cuit, pto)] = nro;
            return [resp];
        }
    }
}
