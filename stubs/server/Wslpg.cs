// Stand-in for the tax authority's grain settlement service wslpg (LpgService, document/literal
// wrapped, namespace http://serviciosjava.afip.gob.ar/wslpg/, path /wslpg/LpgService): the
// operations the proxy 001_WSAFIPFE/src/lpgAFIPTest calls for the lpg and cg methods. Settlements:
// authorize (liquidacionAutorizar, lpgAutorizarAnticipo), adjust (liquidacionAjustarUnificado,
// liquidacionAjustarContrato), cancel (liquidacionAnular, lpgAnularContraDocumento,
// lpgCancelarAnticipo), query (liquidacionXCoeConsultar, liquidacionXNroOrdenConsultar,
// liquidacionUltimoNroOrdenConsultar, liquidacionPorContratoConsultar, ajusteXCoeConsultar,
// ajusteXNroOrdenConsultar, ajustePorContratoConsultar) and the lists in wslpg.json. Grain
// certificates: cgAutorizar, cgConsultarXCoe, cgConsultarXNroOrden, cgConsultarUltimoNroOrden,
// cgSolicitarAnulacion, cgConfirmarAnulacion, cgInformarCalidad, cgBuscarCtg (the CTGs of its
// primary certificates) and cgBuscarCertConSaldoDisponible. Secondary settlements (the lpg methods
// with lpgVersion 1): lsgAutorizar, lsgConsultarXCoe, lsgConsultarXNroOrden,
// lsgConsultarUltimoNroOrden, lsgConsultarXContrato, lsgAnular, lsgAnularContraDocumento,
// lsgAjustarXCoe and lsgAjustarXContrato, numbered apart from the primary ones, their COEs from the
// same count. And dummy. Every call but dummy must carry in auth a token and sign issued by the
// stand-in login service for "wslpg" and the CUIT of that certificate. COEs, order numbers, states
// and the kilos left on a certificate come from this process's own state; refusals come back in
// errores as the service gives them, a settlement's malformed seller CUIT in erroresFormato.
using System.Globalization;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

public sealed class Wslpg : IStandInService
{
    static readonly XNamespace N = "http://serviciosjava.afip.gob.ar/wslpg/";
    const string Service = "wslpg";
    const string Activa = "AC", Anulada = "AN", PendienteAnulacion = "PA";

    /// <summary>A settlement (Tipo "liquidacion" or "anticipo") or a document on one: "ajuste",
    /// "contrato" (adjustment of a contract), "cancelacion" (of an advance) or "contradocumento".</summary>
    sealed class Liq
    {
        public long Coe, Cuit, PtoEmision, NroOrden, CoeAjustado;
        public string CodTipoOperacion = "", NroContrato = "", Estado = Activa, Tipo = "liquidacion";
        public required XElement Liquidacion;
        public required XElement Autorizacion;
        /// <summary>The ajusteUnificado an adjustment answered.</summary>
        public XElement? Ajuste;
    }

    /// <summary>A grain certificate: its header and part (primaria, retiroTransferencia or
    /// preexistente) as sent, its authorization and the kilos withdrawn or transferred from it.</summary>
    sealed class Cert
    {
        public long Coe, Cuit, PtoEmision, NroOrden, CoeOrigen;
        public string Estado = Activa;
        public decimal PesoNeto, Retirado;
        public required XElement Cabecera;
        public required XElement Parte;
        public required XElement Autorizacion;
        public DateTime Fecha = DateTime.Today;
    }

    static readonly object Gate = new();
    static readonly Dictionary<long, Liq> Liqs = new();
    static readonly Dictionary<long, Cert> Certs = new();
    static readonly Dictionary<(long Cuit, long PtoEmision), long> LastOrden = new();
    static readonly Dictionary<(long Cuit, long PtoEmision), long> LastOrdenCg = new();
    /// <summary>Secondary settlements and the documents on them, numbered apart; their COEs come from the same count.</summary>
    static readonly Dictionary<long, Liq> Lsgs = new();
    static readonly Dictionary<(long Cuit, long PtoEmision), long> LastOrdenLsg = new();
    static long lastCoe;
    static JsonElement? data;

    public IEnumerable<string> Paths => ["/wslpg/LpgService"];

    public async Task<IResult> Handle(HttpRequest request, StandInData standIn)
    {
        // In this stub, dummy always answers OK for appserver, dbserver and authserver and checks
        // none of them, unlike the live service, whose dummy reports the actual state of each.
        var q = await Soap.Read(request);
        // dummy is document/bare without parameters: its body is empty and its action names it.
        if (q == null && request.Headers["SOAPAction"].ToString().Trim('"') == N.NamespaceName + "dummy")
            return Soap.Reply(false, new XElement(N + "dummyResp", new XElement("return",
                new XElement("appserver", "OK"), new XElement("dbserver", "OK"), new XElement("authserver", "OK"))));
        if (q == null) return Soap.Fault(false, true, "No se ha podido interpretar el mensaje SOAP");
        var op = q.Operation;
        var d = Data(standIn);
        string name = op.Name.LocalName;
        (string Resp, string Return, object?[]? Content) answer = op.Name.Namespace != N ? ("", "", null) : name switch
        {
            "liquidacionReq" => ("liquidacionResp", "liqReturn", WithAuth(op, cuit => Autorizar(op, cuit, d))),
            "LpgAutorizarAnticipoReq" => ("LpgAutorizarAnticipoResp", "liqReturn", WithAuth(op, cuit => Autorizar(Soap.Child(op, "anticipo"), cuit, d, "anticipo"))),
            "liqConsXCoeReq" => ("liqConsXCoeResp", "liqConsReturn", WithAuth(op, cuit => Consultar(cuit, l => l.Coe == Long(op, "coe"), $"con COE {Long(op, "coe")}"))),
            "liqConsXNroOrdenReq" => ("liqConsXNroOrdenResp", "liqConsReturn", WithAuth(op, cuit => Consultar(cuit,
                l => l.PtoEmision == Long(op, "ptoEmision") && l.NroOrden == Long(op, "nroOrden"), $"con punto de emision {Long(op, "ptoEmision")} y numero de orden {Long(op, "nroOrden")}"))),
            "liquidacionPorContratoConsultarReq" => ("liquidacionPorContratoConsultarResp", "liqPorContratoCons", WithAuth(op, cuit => PorContrato(op, cuit, Liqs))),
            "ajusteXCoeConsReq" => ("ajusteXcoeConsResp", "ajusteConsReturn", WithAuth(op, cuit => ConsultarAjuste(cuit, l => l.Coe == Long(op, "coe"), $"con COE {Long(op, "coe")}"))),
            "ajusteXNroOrdenConsReq" => ("ajusteXNroOrdenConsResp", "ajusteXNroOrdenConsReturn", WithAuth(op, cuit => ConsultarAjuste(cuit,
                l => l.PtoEmision == Long(op, "ptoEmision") && l.NroOrden == Long(op, "nroOrden"), $"con punto de emision {Long(op, "ptoEmision")} y numero de orden {Long(op, "nroOrden")}"))),
            "ajustePorContratoConsultarReq" => ("ajustePorContratoConsultarResp", "ajusteContratoReturn", WithAuth(op, cuit => ConsultarAjuste(cuit,
                l => l.Tipo == "contrato" && l.NroContrato == Soap.Text(op, "nroContrato"), $"para el contrato {Soap.Text(op, "nroContrato")}"))),
            "liqUltNroOrdenReq" => ("liqUltNroOrdenResp", "liqUltNroOrdenReturn", WithAuth(op, cuit => UltimoNroOrden(op, cuit, LastOrden))),
            "cgConsultarUltimoNroOrdenReq" => ("cgConsultarUltimoNroOrdenResp", "liqUltNroOrdenReturn", WithAuth(op, cuit => UltimoNroOrden(op, cuit, LastOrdenCg))),
            "anulacionReq" => ("anulacionResp", "anulacionReturn", WithAuth(op, cuit => Anular(op, cuit, Liqs))),
            "LpgAnularContraDocumentoReq" => ("LpgAnularContraDocumentoResp", "liqConsReturn", WithAuth(op, cuit => Contradocumento(op, cuit))),
            "LpgCancelarAnticipoReq" => ("LpgCancelarAnticipoResp", "liqConsReturn", WithAuth(op, cuit => CancelarAnticipo(op, cuit))),
            "ajustarUnificadoReq" => ("ajustarUnificadoResp", "ajusteUnifReturn", WithAuth(op, cuit => Ajustar(op, cuit))),
            "ajustarContratoReq" => ("ajustarContratoResp", "ajusteContratoReturn", WithAuth(op, cuit => AjustarContrato(op, cuit))),
            "lsgAutorizarReq" => ("lsgAutorizarResp", "oReturn", WithAuth(op, cuit => LsgAutorizar(op, cuit, d))),
            "lsgConsultarXCoeReq" => ("lsgConsultarXCoeResp", "oReturn", WithAuth(op, cuit => LsgConsultar(cuit, l => l.Coe == Long(op, "coe"), $"con COE {Long(op, "coe")}"))),
            "lsgConsultarXNroOrdenReq" => ("lsgConsultarXNroOrdenResp", "oReturn", WithAuth(op, cuit => LsgConsultar(cuit,
                l => l.PtoEmision == Long(op, "ptoEmision") && l.NroOrden == Long(op, "nroOrden"), $"con punto de emision {Long(op, "ptoEmision")} y numero de orden {Long(op, "nroOrden")}"))),
            "lsgConsultarUltimoNroOrdenReq" => ("lsgConsultarUltimoNroOrdenResp", "liqUltNroOrdenReturn", WithAuth(op, cuit => UltimoNroOrden(op, cuit, LastOrdenLsg))),
            "lsgConsultarXContratoReq" => ("lsgConsultarXContratoResp", "liqPorContratoCons", WithAuth(op, cuit => PorContrato(op, cuit, Lsgs))),
            "lsgAnularReq" => ("lsgAnularResp", "anulacionReturn", WithAuth(op, cuit => Anular(op, cuit, Lsgs))),
            "LsgAnularContraDocumentoReq" => ("LsgAnularContraDocumentoResp", "liqConsReturn", WithAuth(op, cuit => LsgContradocumento(op, cuit))),
            "lsgAjustarXCoeReq" => ("lsgAjustarXCoeResp", "oReturn", WithAuth(op, cuit => LsgAjustar(op, cuit, false))),
            "lsgAjustarXContratoReq" => ("lsgAjustarXContratoResp", "oReturn", WithAuth(op, cuit => LsgAjustar(op, cuit, true))),
            "cgAutorizarReq" => ("cgAutorizarResp", "oReturn", WithAuth(op, cuit => CgAutorizar(op, cuit, d))),
            "cgConsultarXCoeReq" => ("cgConsultarXCoeResp", "oReturn", WithAuth(op, cuit => CgConsultar(cuit, c => c.Coe == Long(op, "coe"), $"con COE {Long(op, "coe")}"))),
            "CgConsultarXNroOrdenReq" => ("CgConsultarXNroOrdenResp", "oReturn", WithAuth(op, cuit => CgConsultar(cuit,
                c => c.Cuit == cuit && c.PtoEmision == Long(op, "ptoEmision") && c.NroOrden == Long(op, "nroOrden"), $"con punto de emision {Long(op, "ptoEmision")} y numero de orden {Long(op, "nroOrden")}"))),
            "cgSolicitarAnulacionReq" => ("cgSolicitarAnulacionResp", "oReturn", WithAuth(op, cuit => CgAnulacion(op, cuit, Activa, PendienteAnulacion))),
            "cgConfirmarAnulacionReq" => ("cgConfirmarAnulacionResp", "oReturn", WithAuth(op, cuit => CgAnulacion(op, cuit, PendienteAnulacion, Anulada))),
            "CgInformarCalidadReq" => ("CgInformarCalidadResp", "oReturn", WithAuth(op, cuit => CgInformarCalidad(op, cuit))),
            "cgBuscarCtgReq" => ("cgBuscarCtgResp", "oReturn", WithAuth(op, cuit => CgBuscarCtg(op, cuit))),
            "cgBuscarCertConSaldoDisponibleReq" => ("cgBuscarCertConSaldoDisponibleResp", "oReturn", WithAuth(op, cuit => CgConSaldo(op, cuit))),
            _ when d.GetProperty("listas").TryGetProperty(name, out var lista) =>
                (lista.GetProperty("resp").GetString()!, lista.GetProperty("return").GetString()!, WithAuth(op, _ => Lista(op, lista))),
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
    static (string, string)? Orden(long cuit, long pto, long nro) => Orden(cuit, pto, nro, LastOrden);

    static (string, string)? Orden(long cuit, long pto, long nro, Dictionary<(long, long), long> lastOrden)
    {
        if (pto <= 0) return ("1200", "El punto de emision debe ser mayor a cero");
        lastOrden.TryGetValue((cuit, pto), out long last);
        if (nro != last + 1)
            return ("1201", $"El numero de orden {nro} no es correlativo: el ultimo autorizado para el punto de emision {pto} es {last}");
        return null;
    }

    /// <summary>A settlement, or an advance (anticipo) whose request holds the same parts.</summary>
    static object?[] Autorizar(XElement? op, long cuit, JsonElement d, string tipo = "liquidacion")
    {
        var liq = Soap.Child(op, "liquidacion");
        var errors = new List<(string, string)>();
        long pto = Long(liq, "ptoEmision"), nro = Long(liq, "nroOrden");
        string tipoOp = Soap.Text(liq, "codTipoOperacion"), grano = Soap.Text(liq, "codGrano");
        if (liq == null) return [Errores(("1100", "No se informo la liquidacion"))];
        // A seller CUIT that is not one of eleven digits is a format fault, answered in erroresFormato next to errores.
        var formato = Long(liq, "cuitVendedor") is < 20_000_000_000 or > 34_999_999_999
            ? new XElement("erroresFormato", Errores(("cuitVendedor", "La CUIT del vendedor no es valida")).Elements()) : null;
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
            if (errors.Count > 0 || formato != null) return [errors.Count > 0 ? Errores([.. errors]) : null, formato];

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
                Coe = ++lastCoe, Cuit = cuit, PtoEmision = pto, NroOrden = nro, CodTipoOperacion = tipoOp, Tipo = tipo,
                NroContrato = Soap.Text(liq, tipo == "anticipo" ? "nroContrato" : "numeroContrato"),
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

    /// <summary>The settlement or document of this CUIT that matches, with its current state.</summary>
    static object?[] Consultar(long cuit, Func<Liq, bool> match, string datos)
    {
        lock (Gate)
        {
            var l = Liqs.Values.FirstOrDefault(x => x.Cuit == cuit && match(x));
            if (l == null)
                return [Errores(("1300", $"No existe una liquidacion {datos} para la CUIT {cuit}"))];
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

    /// <summary>liquidacionAnular on the primary settlements, lsgAnular on the secondary ones.</summary>
    static object?[] Anular(XElement op, long cuit, Dictionary<long, Liq> docs)
    {
        long coe = Long(op, "coe");
        lock (Gate)
        {
            if (!docs.TryGetValue(coe, out var l) || l.Cuit != cuit)
                return [new XElement("resultado", "R"), Errores(("1300", $"No existe una liquidacion con COE {coe} para la CUIT {cuit}"))];
            if (l.Estado == Anulada)
                return [new XElement("coe", coe), new XElement("resultado", "R"), Errores(("1301", $"La liquidacion con COE {coe} ya esta anulada"))];
            if (docs.Values.Any(a => a.CoeAjustado == coe && a.Estado == Activa))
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

            // The adjusted part: the price and weight differences, the amount they make and its
            // VAT at the rate of the adjusted settlement.
            decimal alic = Dec(orig.Liquidacion, "alicIvaOperacion");
            var totales = new decimal[6];
            XElement? Parte(string name, XElement? a, int signo)
            {
                if (a == null) return null;
                decimal sub = Dec(a, "diferenciaPrecioOperacion") * Long(a, "diferenciaPesoNeto") / 1000m;
                return ParteAjuste(name, a, sub, alic == 10.5m ? sub * 0.105m : 0, alic == 21m ? sub * 0.21m : 0, signo, totales,
                    new XElement("precioOperacion", Num(Dec(a, "diferenciaPrecioOperacion"))), new XElement("totalPesoNeto", Long(a, "diferenciaPesoNeto")));
            }

            var l = new Liq
            {
                Coe = ++lastCoe, Cuit = cuit, PtoEmision = pto, NroOrden = nro, CoeAjustado = coeAjustado,
                CodTipoOperacion = orig.CodTipoOperacion, NroContrato = orig.NroContrato, Tipo = "ajuste",
                Liquidacion = new XElement(orig.Liquidacion),
                Autorizacion = new XElement("autorizacion"),
            };
            var resp = new XElement("ajusteUnificado",
                new XElement("ptoEmision", pto), new XElement("nroOrden", nro),
                l.NroContrato != "" ? new XElement("nroContrato", l.NroContrato) : null,
                new XElement("codTipoOperacion", l.CodTipoOperacion),
                new XElement("coeAjustado", coeAjustado), new XElement("coe", l.Coe),
                Parte("ajusteCredito", credito, -1), Parte("ajusteDebito", debito, 1),
                TotalesUnificados(totales), new XElement("estado", Activa));
            l.Autorizacion.Add(new XElement("ptoEmision", pto), new XElement("nroOrden", nro),
                new XElement("codTipoOperacion", l.CodTipoOperacion), new XElement("codTipoAjuste", credito != null ? "C" : "D"),
                new XElement("coe", l.Coe), new XElement("coeAjustado", coeAjustado), new XElement("estado", Activa));
            l.Ajuste = resp;
            Liqs[l.Coe] = l;
            LastOrden[(cuit, pto)] = nro;
            return [new XElement(resp)];
        }
    }

    /// <summary>A list of wslpg.json; one with "por" has its rows by the value of that request parameter.</summary>
    static object?[] Lista(XElement op, JsonElement lista)
    {
        var rows = lista.GetProperty("rows");
        if (lista.TryGetProperty("por", out var por))
        {
            string param = por.GetString()!, valor = Soap.Text(op, param);
            if (!rows.TryGetProperty(valor, out rows))
                return [Errores(("1700", $"No hay datos para {param} {valor}"))];
        }
        return [new XElement(lista.GetProperty("array").GetString()!, rows.EnumerateArray().Select(r =>
        {
            var cd = new XElement("codigoDescripcion", new XElement("codigo", r.GetProperty("codigo").GetString()),
                new XElement("descripcion", r.GetProperty("descripcion").GetString()));
            return r.TryGetProperty("valor", out var v) ? new XElement("gradoEnt", cd, new XElement("valor", v.GetRawText())) : cd;
        }))];
    }

    /// <summary>The COEs of the settlements of a contract among docs (primary or secondary), filtered by the parties and grain given.</summary>
    static object?[] PorContrato(XElement op, long cuit, Dictionary<long, Liq> docs)
    {
        string contrato = Soap.Text(op, "nroContrato");
        bool Es(Liq l, string campo, string param) => Long(op, param) == 0 || Long(l.Liquidacion, campo) == Long(op, param);
        lock (Gate)
        {
            var coes = docs.Values.Where(l => l.Cuit == cuit && l.Tipo is "liquidacion" or "anticipo" && l.NroContrato == contrato
                && Es(l, "cuitComprador", "cuitComprador") && Es(l, "cuitVendedor", "cuitVendedor")
                && Es(l, "cuitCorredor", "cuitCorredor") && Es(l, "codGrano", "codGrano")).Select(l => l.Coe).ToList();
            if (coes.Count == 0)
                return [Errores(("1500", $"No existen liquidaciones del contrato {contrato} para los datos informados"))];
            return [new XElement("coeRelacionados", coes.Select(c => new XElement("coe", c)))];
        }
    }

    /// <summary>The adjustment of this CUIT that matches, with its current state.</summary>
    static object?[] ConsultarAjuste(long cuit, Func<Liq, bool> match, string datos)
    {
        lock (Gate)
        {
            var l = Liqs.Values.LastOrDefault(x => x.Cuit == cuit && x.Ajuste != null && match(x));
            if (l == null)
                return [Errores(("1300", $"No existe un ajuste {datos} para la CUIT {cuit}"))];
            var a = new XElement(l.Ajuste!) { Name = "ajusteUnificado" };
            a.Element("estado")!.Value = l.Estado;
            return [a];
        }
    }

    /// <summary>A document numbered ptoEmision/nroOrden on the settlement coeAjustado, its amounts
    /// those of that settlement; the caller has checked the number.</summary>
    static Liq Documento(Liq orig, long pto, long nro, string tipo, string? codTipoAjuste)
    {
        var l = new Liq
        {
            Coe = ++lastCoe, Cuit = orig.Cuit, PtoEmision = pto, NroOrden = nro, CoeAjustado = orig.Coe, Tipo = tipo,
            CodTipoOperacion = orig.CodTipoOperacion, NroContrato = orig.NroContrato,
            Liquidacion = new XElement(orig.Liquidacion), Autorizacion = new XElement(orig.Autorizacion),
        };
        l.Autorizacion.Element("ptoEmision")!.Value = pto.ToString(CultureInfo.InvariantCulture);
        l.Autorizacion.Element("nroOrden")!.Value = nro.ToString(CultureInfo.InvariantCulture);
        l.Autorizacion.Element("coe")!.Value = l.Coe.ToString(CultureInfo.InvariantCulture);
        l.Autorizacion.Element("estado")!.Value = Activa;
        l.Autorizacion.Element("coe")!.AddAfterSelf(new XElement("coeAjustado", orig.Coe));
        if (codTipoAjuste != null) l.Autorizacion.Element("codTipoOperacion")!.AddAfterSelf(new XElement("codTipoAjuste", codTipoAjuste));
        Liqs[l.Coe] = l;
        LastOrden[(orig.Cuit, pto)] = nro;
        return l;
    }

    /// <summary>lpgAnularContraDocumento: annuls a settlement with a counter-document of its own number.</summary>
    static object?[] Contradocumento(XElement op, long cuit)
    {
        var b = Soap.Child(op, "anulacionBase");
        long coe = Long(b, "coeAnular"), pto = Long(b, "puntoEmision"), nro = Long(b, "nroOrden");
        lock (Gate)
        {
            if (!Liqs.TryGetValue(coe, out var orig) || orig.Cuit != cuit)
                return [Errores(("1300", $"No existe una liquidacion con COE {coe} para la CUIT {cuit}"))];
            if (orig.Estado != Activa)
                return [Errores(("1301", $"La liquidacion con COE {coe} ya esta anulada"))];
            if (Liqs.Values.Any(a => a.CoeAjustado == coe && a.Estado == Activa))
                return [Errores(("1302", $"La liquidacion con COE {coe} tiene ajustes activos"))];
            if (Orden(cuit, pto, nro) is { } e) return [Errores(e)];
            var l = Documento(orig, pto, nro, "contradocumento", null);
            orig.Estado = Anulada;
            return [new XElement(l.Liquidacion), new XElement(l.Autorizacion)];
        }
    }

    /// <summary>lpgCancelarAnticipo: cancels an advance with a credit document of its own number.</summary>
    static object?[] CancelarAnticipo(XElement op, long cuit)
    {
        long coe = Long(op, "coe"), pto = Long(op, "ptoEmision"), nro = Long(op, "nroOrden");
        lock (Gate)
        {
            if (!Liqs.TryGetValue(coe, out var orig) || orig.Cuit != cuit || orig.Tipo != "anticipo")
                return [Errores(("1404", $"No existe un anticipo con COE {coe} para la CUIT {cuit}"))];
            if (orig.Estado != Activa || Liqs.Values.Any(a => a.Tipo == "cancelacion" && a.CoeAjustado == coe))
                return [Errores(("1405", $"El anticipo con COE {coe} ya fue cancelado o anulado"))];
            if (Orden(cuit, pto, nro) is { } e) return [Errores(e)];
            var l = Documento(orig, pto, nro, "cancelacion", "C");
            return [new XElement(l.Liquidacion), new XElement(l.Autorizacion)];
        }
    }

    /// <summary>liquidacionAjustarContrato: a credit and/or debit by amounts on the settlements of
    /// a contract, each part at the VAT rate of its amount.</summary>
    static object?[] AjustarContrato(XElement op, long cuit)
    {
        var b = Soap.Child(op, "ajusteBase");
        XElement? credito = Soap.Child(op, "ajusteCredito"), debito = Soap.Child(op, "ajusteDebito");
        long pto = Long(b, "ptoEmision"), nro = Long(b, "nroOrden");
        string contrato = Soap.Text(b, "nroContrato");
        lock (Gate)
        {
            var liq = Liqs.Values.FirstOrDefault(l => l.Cuit == cuit && l.Tipo is "liquidacion" or "anticipo" && l.NroContrato == contrato && l.Estado == Activa);
            if (contrato == "" || liq == null)
                return [Errores(("1403", $"No existen liquidaciones activas del contrato {contrato} para la CUIT {cuit}"))];
            if (credito == null && debito == null)
                return [Errores(("1402", "Se debe informar un ajuste de credito o de debito"))];
            if (Orden(cuit, pto, nro) is { } e) return [Errores(e)];

            var totales = new decimal[6];
            XElement? Parte(string name, XElement? a, int signo)
            {
                if (a == null) return null;
                decimal i105 = Dec(a, "importeAjustarIva105"), i21 = Dec(a, "importeAjustarIva21");
                return ParteAjuste(name, a, Dec(a, "importeAjustarIva0") + i105 + i21, i105 * 0.105m, i21 * 0.21m, signo, totales);
            }
            var l = new Liq
            {
                Coe = ++lastCoe, Cuit = cuit, PtoEmision = pto, NroOrden = nro, Tipo = "contrato",
                CodTipoOperacion = liq.CodTipoOperacion, NroContrato = contrato,
                Liquidacion = new XElement(liq.Liquidacion), Autorizacion = new XElement("autorizacion"),
            };
            var resp = new XElement("ajusteContrato",
                new XElement("ptoEmision", pto), new XElement("nroOrden", nro), new XElement("nroContrato", contrato),
                new XElement("codTipoOperacion", l.CodTipoOperacion), new XElement("coe", l.Coe),
                Parte("ajusteCredito", credito, -1), Parte("ajusteDebito", debito, 1),
                TotalesUnificados(totales), new XElement("estado", Activa));
            l.Autorizacion.Add(new XElement("ptoEmision", pto), new XElement("nroOrden", nro),
                new XElement("codTipoOperacion", l.CodTipoOperacion), new XElement("codTipoAjuste", totales[0] < 0 ? "C" : "D"),
                new XElement("coe", l.Coe), new XElement("numeroContrato", contrato), new XElement("estado", Activa));
            l.Ajuste = resp;
            Liqs[l.Coe] = l;
            LastOrden[(cuit, pto)] = nro;
            return [new XElement(resp)];
        }
    }

    /// <summary>A credit (signo -1) or debit (1) part of an adjustment: its subtotal and VAT less its
    /// deductions and withholdings, added with its sign to the unified totals (subtotal, deductions,
    /// VAT 10.5, VAT 21, withholdings, net).</summary>
    static XElement ParteAjuste(string name, XElement a, decimal sub, decimal iva105, decimal iva21, int signo, decimal[] totales, params XElement[] mas)
    {
        decimal ded = Soap.Child(a, "deducciones")?.Elements().Sum(x => Dec(x, "baseCalculo")) ?? 0;
        decimal ret = Soap.Child(a, "retenciones")?.Elements().Sum(x => Dec(x, "baseCalculo") * Dec(x, "alicuota") / 100m) ?? 0;
        decimal neto = sub + iva105 + iva21 - ded - ret;
        decimal[] parte = [sub, ded, iva105, iva21, ret, neto];
        for (int i = 0; i < parte.Length; i++) totales[i] += signo * parte[i];
        return new XElement(name,
            new XElement("fechaLiquidacion", DateTime.Today.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)), mas,
            new XElement("subTotal", Num(sub)), new XElement("importeIva", Num(iva105 + iva21)),
            new XElement("operacionConIva", Num(sub + iva105 + iva21)),
            new XElement("totalDeduccion", Num(ded)), new XElement("totalRetencion", Num(ret)),
            new XElement("totalRetencionAfip", Num(ret)), new XElement("totalOtrasRetenciones", Num(0)),
            new XElement("totalNetoAPagar", Num(neto)), new XElement("totalPagoSegunCondicion", Num(neto)));
    }

    static XElement TotalesUnificados(decimal[] t) => new("totalesUnificados",
        new XElement("subTotalDebCred", Num(t[0])), new XElement("totalBaseDeducciones", Num(t[1])),
        new XElement("subTotalGeneral", Num(t[0] - t[1])), new XElement("iva105", Num(t[2])), new XElement("iva21", Num(t[3])),
        new XElement("retencionesGanancias", Num(t[4])), new XElement("importeNeto", Num(t[5])), new XElement("pagoSCondicion", Num(t[5])));

    static decimal R(decimal d) => Math.Round(d, 2, MidpointRounding.AwayFromZero);

    /// <summary>The names a secondary settlement's fields take in the queries (LsgBaseType) where
    /// they differ from the request's (LsgLiqBaseType).</summary>
    static readonly Dictionary<string, string> LsgNombres = new()
    {
        ["cantidadTn"] = "pesoNetoEnTn", ["campaniaPPal"] = "campania", ["desPuertoLocalidad"] = "descripcionPuertoLocalidad",
        ["precioRefTn"] = "precioReferenciaTn", ["precioOperacion"] = "precioOperacionTn", ["alicIvaOperacion"] = "alicuotaIvaOperacion",
        ["codProvincia"] = "codProvinciaOperacion", ["codLocalidad"] = "codLocalidadOperacion", ["numeroContrato"] = "nroContrato",
    };

    /// <summary>lsgAutorizar: a secondary settlement of cantidadTn tonnes at precioOperacion a tonne,
    /// its deductions with their VAT and its perceptions.</summary>
    static object?[] LsgAutorizar(XElement op, long cuit, JsonElement d)
    {
        var liq = Soap.Child(op, "liqSecundariaBase");
        if (liq == null) return [Errores(("1100", "No se informo la liquidacion"))];
        var errors = new List<(string, string)>();
        long pto = Long(liq, "ptoEmision"), nro = Long(liq, "nroOrden");
        string grano = Soap.Text(liq, "codGrano");
        if (Long(liq, "cuitComprador") != cuit)
            errors.Add(("1101", "La CUIT del comprador debe ser la CUIT representada"));
        if (!d.GetProperty("listas").GetProperty("tipoGranoReq").GetProperty("rows").EnumerateArray().Any(e => e.GetProperty("codigo").GetString() == grano))
            errors.Add(("1103", $"El codigo de grano {grano} no es valido. Consultar tipoGranoConsultar"));
        decimal alic = Dec(liq, "alicIvaOperacion"), precio = Dec(liq, "precioOperacion"), tn = Dec(liq, "cantidadTn");
        if (Soap.Child(liq, "alicIvaOperacion") != null && !d.GetProperty("ivaAlicuotas").EnumerateArray().Any(e => e.GetDecimal() == alic))
            errors.Add(("1104", $"La alicuota de IVA {alic.ToString(CultureInfo.InvariantCulture)} no es valida"));
        if (precio <= 0) errors.Add(("1107", "El precio de operacion por tonelada debe ser mayor a cero"));
        if (tn <= 0) errors.Add(("1108", "La cantidad de toneladas debe ser mayor a cero"));

        lock (Gate)
        {
            if (Orden(cuit, pto, nro, LastOrdenLsg) is { } e) errors.Add(e);
            if (errors.Count > 0) return [Errores([.. errors])];
            decimal sub = R(precio * tn), iva = R(sub * alic / 100m);
            decimal ded = R(liq.Elements().Where(x => x.Name.LocalName == "deduccion").Sum(x => Dec(x, "baseCalculo") * (1 + Dec(x, "alicuotaIVA") / 100m)));
            decimal perc = R(liq.Elements().Where(x => x.Name.LocalName == "percepcion").Sum(x => Dec(x, "baseCalculo") * Dec(x, "alicuota") / 100m));
            var l = new Liq
            {
                Coe = ++lastCoe, Cuit = cuit, PtoEmision = pto, NroOrden = nro, NroContrato = Soap.Text(liq, "numeroContrato"),
                Liquidacion = new XElement("liquidacion", liq.Elements().Where(x => x.Name.LocalName != "opcionales")
                        .Select(x => new XElement(LsgNombres.GetValueOrDefault(x.Name.LocalName, x.Name.LocalName), x.Nodes())),
                    new XElement("totalDeducciones", Num(ded)), new XElement("todalPercepciones", Num(perc)), new XElement("estado", Activa)),
                Autorizacion = new XElement("autorizacion",
                    new XElement("ptoEmision", pto), new XElement("nroOrden", nro),
                    new XElement("fechaLiquidacion", DateTime.Today.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)),
                    new XElement("precioOperacion", Num(precio)), new XElement("subtotal", Num(sub)), new XElement("importeIva", Num(iva)),
                    new XElement("operacionConIva", Num(sub + iva)), new XElement("coe", lastCoe),
                    new XElement("totalDeducciones", Num(ded)), new XElement("totalPercepciones", Num(perc))),
            };
            Lsgs[l.Coe] = l;
            LastOrdenLsg[(cuit, pto)] = nro;
            return [new XElement(l.Autorizacion)];
        }
    }

    /// <summary>lsgConsultarXCoe, lsgConsultarXNroOrden: the secondary settlement, adjustment or
    /// counter-document of this CUIT that matches, with its current state.</summary>
    static object?[] LsgConsultar(long cuit, Func<Liq, bool> match, string datos)
    {
        lock (Gate)
        {
            var l = Lsgs.Values.FirstOrDefault(x => x.Cuit == cuit && match(x));
            if (l == null)
                return [Errores(("1300", $"No existe una liquidacion secundaria {datos} para la CUIT {cuit}"))];
            var doc = new XElement(l.Ajuste ?? l.Liquidacion);
            doc.Element("estado")!.Value = l.Estado;
            return [new XElement("liquidaciones", new XElement(l.Autorizacion), doc)];
        }
    }

    /// <summary>lsgAnularContraDocumento: annuls a secondary settlement with a counter-document of its
    /// own number, answered with the names of a primary settlement's autorizacion (LpgLiqConsReturnType).</summary>
    static object?[] LsgContradocumento(XElement op, long cuit)
    {
        var b = Soap.Child(op, "anulacionBase");
        long coe = Long(b, "coeAnular"), pto = Long(b, "puntoEmision"), nro = Long(b, "nroOrden");
        lock (Gate)
        {
            if (!Lsgs.TryGetValue(coe, out var orig) || orig.Cuit != cuit || orig.Tipo != "liquidacion")
                return [Errores(("1300", $"No existe una liquidacion con COE {coe} para la CUIT {cuit}"))];
            if (orig.Estado != Activa)
                return [Errores(("1301", $"La liquidacion con COE {coe} ya esta anulada"))];
            if (Lsgs.Values.Any(a => a.CoeAjustado == coe && a.Estado == Activa))
                return [Errores(("1302", $"La liquidacion con COE {coe} tiene ajustes activos"))];
            if (Orden(cuit, pto, nro, LastOrdenLsg) is { } e) return [Errores(e)];
            var l = new Liq
            {
                Coe = ++lastCoe, Cuit = cuit, PtoEmision = pto, NroOrden = nro, CoeAjustado = coe, Tipo = "contradocumento",
                NroContrato = orig.NroContrato, Liquidacion = new XElement(orig.Liquidacion), Autorizacion = new XElement(orig.Autorizacion),
            };
            foreach (var (campo, valor) in new[] { ("ptoEmision", pto), ("nroOrden", nro), ("coe", l.Coe) })
            {
                l.Liquidacion.Element(campo)?.SetValue(valor);
                l.Autorizacion.Element(campo)!.SetValue(valor);
            }
            l.Autorizacion.Element("coe")!.AddAfterSelf(new XElement("coeAjustado", coe));
            Lsgs[l.Coe] = l;
            LastOrdenLsg[(cuit, pto)] = nro;
            orig.Estado = Anulada;
            return [new XElement("autorizacion", l.Autorizacion.Elements().Select(x => new XElement(x.Name.LocalName switch
            {
                "subtotal" => "subTotal", "totalDeducciones" => "totalDeduccion", "totalPercepciones" => "totalPercepcion", var n => n,
            }, x.Value)), new XElement("estado", Activa))];
        }
    }

    /// <summary>lsgAjustarXCoe (the secondary settlement coe) and lsgAjustarXContrato (the secondary
    /// settlements of nroContrato): a credit and/or debit by amounts at 0, 10.5 and 21 % VAT, plus
    /// their perceptions.</summary>
    static object?[] LsgAjustar(XElement op, long cuit, bool porContrato)
    {
        XElement? credito = Soap.Child(op, "ajusteCredito"), debito = Soap.Child(op, "ajusteDebito");
        long pto = Long(op, "ptoEmision"), nro = Long(op, "nroOrden"), coe = porContrato ? 0 : Long(op, "coe");
        string contrato = Soap.Text(op, "nroContrato");
        lock (Gate)
        {
            var orig = porContrato
                ? Lsgs.Values.FirstOrDefault(l => l.Cuit == cuit && l.Tipo == "liquidacion" && contrato != "" && l.NroContrato == contrato && l.Estado == Activa)
                : Lsgs.GetValueOrDefault(coe) is { } o && o.Cuit == cuit && o.Tipo == "liquidacion" ? o : null;
            if (orig == null)
                return [Errores(porContrato ? ("1403", $"No existen liquidaciones activas del contrato {contrato} para la CUIT {cuit}")
                    : ("1300", $"No existe una liquidacion con COE {coe} para la CUIT {cuit}"))];
            if (orig.Estado != Activa)
                return [Errores(("1401", $"La liquidacion con COE {orig.Coe} no esta activa: no se puede ajustar"))];
            if (credito == null && debito == null)
                return [Errores(("1402", "Se debe informar un ajuste de credito o de debito"))];
            if (Orden(cuit, pto, nro, LastOrdenLsg) is { } e) return [Errores(e)];

            // Totals, each part with its sign: subtotal, VAT 10.5, VAT 21, perception base, net.
            var t = new decimal[5];
            XElement? Parte(string name, XElement? a, int signo)
            {
                if (a == null) return null;
                var importes = new[] { ("0", 0m), ("10", 10.5m), ("21", 21m) }
                    .Select(c => (Concepto: Soap.Text(a, "conceptoIva" + c.Item1), Importe: Dec(a, "importeAjustar" + c.Item1), Alicuota: c.Item2))
                    .Where(i => i.Importe != 0).ToList();
                var percepciones = a.Elements().Where(x => x.Name.LocalName == "percepcion").ToList();
                decimal perc = R(percepciones.Sum(x => Dec(x, "baseCalculo") * Dec(x, "alicuota") / 100m));
                decimal[] parte = [importes.Sum(i => i.Importe), R(importes.Where(i => i.Alicuota == 10.5m).Sum(i => i.Importe) * 0.105m),
                    R(importes.Where(i => i.Alicuota == 21m).Sum(i => i.Importe) * 0.21m), percepciones.Sum(x => Dec(x, "baseCalculo")), 0];
                parte[4] = parte[0] + parte[1] + parte[2] + perc;
                for (int i = 0; i < t.Length; i++) t[i] += signo * parte[i];
                return new XElement(name,
                    new XElement("fechaLiquidacion", DateTime.Today.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)),
                    new XElement("subTotal", Num(parte[0])), new XElement("importeIVA", Num(parte[1] + parte[2])),
                    importes.Select(i => new XElement("importe", new XElement("importe", Num(i.Importe)), new XElement("concepto", i.Concepto),
                        new XElement("alicuota", Num(i.Alicuota)), new XElement("ivaCalculado", Num(R(i.Importe * i.Alicuota / 100m))))),
                    percepciones.Select(x => new XElement("percepcion", x.Nodes())), new XElement("totalPercepcion", Num(perc)),
                    new XElement("totalNetoAPagar", Num(parte[4])), new XElement("totalPagoSegunCondicion", Num(parte[4])));
            }
            XElement? pc = Parte("ajusteCredito", credito, -1), pd = Parte("ajusteDebito", debito, 1);
            var totales = new XElement("totalesUnificados",
                new XElement("subtotalCredDeb", Num(t[0])), new XElement("subtotalGeneral", Num(t[0] + t[1] + t[2])),
                new XElement("iva105", Num(t[1])), new XElement("iva21", Num(t[2])), new XElement("totalBasePercepciones", Num(t[3])),
                new XElement("importeNeto", Num(t[4])), new XElement("pagoSegunCondicion", Num(t[4])));
            var l = new Liq
            {
                Coe = ++lastCoe, Cuit = cuit, PtoEmision = pto, NroOrden = nro, CoeAjustado = coe, Tipo = "ajuste",
                NroContrato = porContrato ? contrato : orig.NroContrato, Liquidacion = new XElement(orig.Liquidacion),
                Autorizacion = new XElement("autorizacion", new XElement("ptoEmision", pto), new XElement("nroOrden", nro),
                    new XElement("fechaLiquidacion", DateTime.Today.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)),
                    new XElement("subtotal", Num(t[0])), new XElement("importeIva", Num(t[1] + t[2])),
                    new XElement("operacionConIva", Num(t[0] + t[1] + t[2])), new XElement("coe", lastCoe),
                    coe != 0 ? new XElement("coeAjustado", coe) : null),
                // What a query answers of it (LsgAjusteBaseRespType): its credit part, or else its debit part.
                Ajuste = new XElement("ajuste", new XElement("tipoAjuste", credito != null ? "C" : "D"), new XElement("req", (credito ?? debito)!.Elements()),
                    coe != 0 ? new XElement("coeAjustado", coe) : null, new XElement("codLocalidad", Long(op, "codLocalidad")),
                    new XElement("codProvincia", Long(op, "codProvincia")), new XElement(totales), new XElement("estado", Activa)),
            };
            Lsgs[l.Coe] = l;
            LastOrdenLsg[(cuit, pto)] = nro;
            return [new XElement("ptoEmision", pto), new XElement("nroOrden", nro),
                l.NroContrato != "" ? new XElement("nroContrato", l.NroContrato) : null,
                coe != 0 ? new XElement("coeAjustado", coe) : null, new XElement("coe", l.Coe), pc, pd, totales, new XElement("estado", Activa)];
        }
    }

    /// <summary>cgAutorizar: a primary (P), withdrawal (R), transfer (T) or pre-existing (E)
    /// certificate; a withdrawal or transfer takes its kilos from a deposit certificate's balance.</summary>
    static object?[] CgAutorizar(XElement op, long cuit, JsonElement d)
    {
        var cab = Soap.Child(op, "cabecera");
        if (cab == null) return [Errores(("1600", "No se informo la cabecera del certificado"))];
        string tipo = Soap.Text(cab, "tipoCertificado"), grano = Soap.Text(cab, "codGrano");
        long pto = Long(cab, "ptoEmision"), nro = Long(cab, "nroOrden");
        string parteNombre = tipo switch
        {
            "P" => "primaria", "R" or "T" => "retiroTransferencia",
            _ => Soap.Child(op, "preexistenteFusion") != null ? "preexistenteFusion" : "preexistente",
        };
        var parte = Soap.Child(op, parteNombre);
        var errors = new List<(string, string)>();
        if (tipo is not ("P" or "R" or "T" or "E"))
            errors.Add(("1601", $"El tipo de certificado {tipo} no es valido"));
        else if (parte == null)
            errors.Add(("1602", $"Para el tipo de certificado {tipo} se debe informar {parteNombre}"));
        if (!d.GetProperty("listas").GetProperty("tipoGranoReq").GetProperty("rows").EnumerateArray().Any(e => e.GetProperty("codigo").GetString() == grano))
            errors.Add(("1103", $"El codigo de grano {grano} no es valido. Consultar tipoGranoConsultar"));
        if (Long(cab, "cuitDepositante") <= 0)
            errors.Add(("1603", "Se debe informar la CUIT del depositante"));

        // Weights and services: a primary certificate's from its CTGs and rail waybills.
        List<XElement> cartas = parte == null || tipo != "P" ? [] : parte.Elements().Where(e => e.Name.LocalName is "ctg" or "cartaPorteFerroviaria").ToList();
        decimal Suma(string campo) => cartas.Sum(c => Dec(c, campo));
        decimal mermaSecado = Suma("pesoNetoMermaSecado"), mermaZarandeo = Suma("pesoNetoMermaZarandeo");
        decimal mermaVolatil = tipo == "P" ? Dec(parte, "pesoNetoMermaVolatil") : 0;
        decimal bruto = tipo switch
        {
            "P" => Suma("pesoNetoConfirmadoDefinitivo"),
            "R" or "T" => Dec(Soap.Child(parte, "certificadoDeposito"), "pesoNeto"),
            _ => Dec(parte, "pesoNeto"),
        };
        decimal neto = bruto - mermaVolatil - mermaSecado - mermaZarandeo;
        if (errors.Count == 0 && neto <= 0)
            errors.Add(("1604", "El peso neto del certificado debe ser mayor a cero"));

        lock (Gate)
        {
            Cert? origen = null;
            if (errors.Count == 0 && tipo is "R" or "T")
            {
                long coeOrigen = Long(Soap.Child(parte, "certificadoDeposito"), "coeCertificadoDeposito");
                if (!Certs.TryGetValue(coeOrigen, out origen) || origen.Cuit != cuit || origen.Estado != Activa)
                    errors.Add(("1605", $"No existe un certificado de deposito activo con COE {coeOrigen} para la CUIT {cuit}"));
                else if (origen.PesoNeto - origen.Retirado < neto)
                    errors.Add(("1606", $"El certificado {coeOrigen} tiene {origen.PesoNeto - origen.Retirado} kg disponibles"));
            }
            if (Orden(cuit, pto, nro, LastOrdenCg) is { } e) errors.Add(e);
            if (errors.Count > 0) return [Errores([.. errors])];

            decimal secado = Suma("importeSecado"), zarandeo = Suma("importeZarandeo");
            decimal otros = Dec(parte, "montoOtros"), generales = Dec(parte, "montoGastosGenerales");
            decimal iva = Math.Round((secado + zarandeo + otros + generales) * d.GetProperty("cgAlicuotaIva").GetDecimal() / 100m, 2, MidpointRounding.AwayFromZero);
            var c = new Cert
            {
                Coe = ++lastCoe, Cuit = cuit, PtoEmision = pto, NroOrden = nro, PesoNeto = neto, CoeOrigen = origen?.Coe ?? 0,
                Cabecera = new XElement("cabecera", cab.Elements()), Parte = new XElement(parteNombre, parte!.Elements()),
                Autorizacion = new XElement("autorizacion",
                    new XElement("ptoEmision", pto), new XElement("nroOrden", nro), new XElement("coe", lastCoe),
                    new XElement("estado", Activa),
                    new XElement("fechaCertificacion", DateTime.Today.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)),
                    new XElement("pesosResumen",
                        new XElement("pesoBrutoCertificado", Num(bruto)), new XElement("pesoMermaVolatil", Num(mermaVolatil)),
                        new XElement("pesoMermaSecado", Num(mermaSecado)), new XElement("pesoMermaZarandeo", Num(mermaZarandeo)),
                        new XElement("pesoNetoCertificado", Num(neto))),
                    tipo != "P" ? null : new XElement("serviciosResumen",
                        new XElement("servicioSecado", Num(secado)), new XElement("servicioZarandeo", Num(zarandeo)),
                        new XElement("servicioOtros", Num(otros)), new XElement("servicioGastosGenerales", Num(generales)),
                        new XElement("importeIVA", Num(iva)), new XElement("servicioTotal", Num(secado + zarandeo + otros + generales + iva)))),
            };
            if (origen != null) origen.Retirado += neto;
            Certs[c.Coe] = c;
            LastOrdenCg[(cuit, pto)] = nro;
            return [new XElement(c.Autorizacion)];
        }
    }

    static string CodGrano(Cert c) => Soap.Text(c.Cabecera, "codGrano");

    /// <summary>A certificate of this CUIT, as depositary or depositor, with its state and balance.</summary>
    static object?[] CgConsultar(long cuit, Func<Cert, bool> match, string datos)
    {
        lock (Gate)
        {
            var c = Certs.Values.FirstOrDefault(x => (x.Cuit == cuit || Long(x.Cabecera, "cuitDepositante") == cuit) && match(x));
            if (c == null)
                return [Errores(("1610", $"No existe un certificado {datos} para la CUIT {cuit}"))];
            var aut = new XElement(c.Autorizacion);
            aut.Element("estado")!.Value = c.Estado;
            var parte = new XElement(c.Parte);
            if (parte.Name == "preexistenteFusion") parte.Name = "preexistente";
            return [aut, new XElement(c.Cabecera), parte, new XElement("cuitDepositario", c.Cuit),
                new XElement("kilosDisponible", Num(c.Estado == Activa ? c.PesoNeto - c.Retirado : 0))];
        }
    }

    /// <summary>cgSolicitarAnulacion (AC to PA) and cgConfirmarAnulacion (PA to AN, which gives the
    /// kilos of a withdrawal or transfer back to its deposit certificate).</summary>
    static object?[] CgAnulacion(XElement op, long cuit, string desde, string hasta)
    {
        long coe = Long(op, "coe");
        lock (Gate)
        {
            if (!Certs.TryGetValue(coe, out var c) || c.Cuit != cuit)
                return [Errores(("1610", $"No existe un certificado con COE {coe} para la CUIT {cuit}"))];
            if (c.Estado != desde)
                return [Errores(desde == Activa
                    ? ("1611", $"El certificado con COE {coe} no esta activo: su estado es {c.Estado}")
                    : ("1612", $"El certificado con COE {coe} no tiene una anulacion solicitada: su estado es {c.Estado}")),
                    new XElement("estadoCertificado", c.Estado)];
            if (desde == Activa && c.Retirado > 0)
                return [Errores(("1613", $"El certificado con COE {coe} tiene retiros o transferencias activos")), new XElement("estadoCertificado", c.Estado)];
            c.Estado = hasta;
            if (hasta == Anulada && Certs.TryGetValue(c.CoeOrigen, out var origen)) origen.Retirado -= c.PesoNeto;
            return [new XElement("estadoCertificado", c.Estado)];
        }
    }

    /// <summary>cgInformarCalidad: the quality analysis of an active primary certificate.</summary>
    static object?[] CgInformarCalidad(XElement op, long cuit)
    {
        long coe = Long(op, "coe");
        var calidad = Soap.Child(op, "calidad");
        lock (Gate)
        {
            if (!Certs.TryGetValue(coe, out var c) || c.Cuit != cuit)
                return [Errores(("1610", $"No existe un certificado con COE {coe} para la CUIT {cuit}"))];
            if (c.Parte.Name != "primaria" || c.Estado != Activa || calidad == null)
                return [Errores(("1614", $"Solo se informa la calidad de un certificado primario activo; COE {coe}"))];
            c.Parte.Elements().Where(e => e.Name.LocalName == "calidad").Remove();
            c.Parte.Add(new XElement("calidad", calidad.Elements()));
        }
        return CgConsultar(cuit, x => x.Coe == coe, "");
    }

    /// <summary>cgBuscarCtg: the CTGs of this depositary's primary certificates that match.</summary>
    static object?[] CgBuscarCtg(XElement op, long cuit)
    {
        bool Igual(XElement? e, string campo, string param) => Long(op, param) == 0 || Long(e, campo) == Long(op, param);
        DateTime.TryParse(Soap.Text(op, "fechaConfirmacionCtgDes"), CultureInfo.InvariantCulture, DateTimeStyles.None, out var desde);
        if (!DateTime.TryParse(Soap.Text(op, "fechaConfirmacionCtgHas"), CultureInfo.InvariantCulture, DateTimeStyles.None, out var hasta))
            hasta = DateTime.MaxValue;
        lock (Gate)
        {
            var ctgs = Certs.Values.Where(c => c.Cuit == cuit && c.Parte.Name == "primaria" && c.Estado == Activa
                    && c.Fecha >= desde && c.Fecha <= hasta && Igual(c.Cabecera, "cuitDepositante", "cuitDepositante")
                    && Igual(c.Cabecera, "codGrano", "codGrano") && Igual(c.Cabecera, "campania", "campania"))
                .SelectMany(c => c.Parte.Elements().Where(e => e.Name.LocalName == "ctg").Select(t => (c, t)))
                .Where(x => Igual(x.t, "nroCTG", "nroCtg") && (Long(op, "nroCartaPorte") == 0 || Soap.Text(x.t, "nroCartaDePorte") == Soap.Text(op, "nroCartaPorte")))
                .Select(x => new XElement("ctg",
                    new XElement("campania", Long(x.c.Cabecera, "campania")), new XElement("nroCtg", Long(x.t, "nroCTG")),
                    new XElement("tipoCtg", "CTG"), new XElement("nroCartaPorte", Soap.Text(x.t, "nroCartaDePorte")),
                    new XElement("kilosConfirmados", (long)Dec(x.t, "pesoNetoConfirmadoDefinitivo")),
                    new XElement("fechaConfirmacionCtg", x.c.Fecha.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)),
                    new XElement("codGrano", CodGrano(x.c)), new XElement("cuitCertifica", cuit))).ToList();
            if (ctgs.Count == 0) return [Errores(("1620", "No se encontraron CTG para los datos informados"))];
            return [.. ctgs];
        }
    }

    /// <summary>cgBuscarCertConSaldoDisponible: the active certificates of a depositor with kilos left.</summary>
    static object?[] CgConSaldo(XElement op, long cuit)
    {
        long depositante = Long(op, "cuitDepositante"), coe = Long(op, "coe");
        DateTime.TryParse(Soap.Text(op, "fechaEmisionDes"), CultureInfo.InvariantCulture, DateTimeStyles.None, out var desde);
        if (!DateTime.TryParse(Soap.Text(op, "fechaEmisionHas"), CultureInfo.InvariantCulture, DateTimeStyles.None, out var hasta))
            hasta = DateTime.MaxValue;
        lock (Gate)
        {
            var certs = Certs.Values.Where(c => (c.Cuit == cuit || Long(c.Cabecera, "cuitDepositante") == cuit)
                    && c.Estado == Activa && c.PesoNeto > c.Retirado && c.Parte.Name != "retiroTransferencia"
                    && (depositante == 0 || Long(c.Cabecera, "cuitDepositante") == depositante)
                    && (Long(op, "codGrano") == 0 || Long(c.Cabecera, "codGrano") == Long(op, "codGrano"))
                    && (Long(op, "campania") == 0 || Long(c.Cabecera, "campania") == Long(op, "campania"))
                    && (coe == 0 || c.Coe == coe) && c.Fecha >= desde && c.Fecha <= hasta)
                .Select(c => new XElement("certificado", new XElement("coe", c.Coe),
                    new XElement("tipoCertificado", Soap.Text(c.Cabecera, "tipoCertificado")),
                    new XElement("campania", Long(c.Cabecera, "campania")), new XElement("cuitDepositante", Long(c.Cabecera, "cuitDepositante")),
                    new XElement("cuitDepositario", c.Cuit), new XElement("kilosDisponibles", (long)(c.PesoNeto - c.Retirado)),
                    new XElement("codGrano", CodGrano(c)))).ToList();
            if (certs.Count == 0) return [Errores(("1621", "No se encontraron certificados con saldo disponible para los datos informados"))];
            return [.. certs];
        }
    }
}
