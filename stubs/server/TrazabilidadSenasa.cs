// Stand-in for the SENASA traceability service of the same provider (trazamed.WebServiceSenasa,
// namespace http://business.WebServiceSenasa.inssjp.com/, SOAP 1.1 wrapped, children unqualified)
// that pami's s* and ss* jobs reach through the WCF clients of 001_WSAFIPFE/src/ssenasatest and
// vsenasatest (the same contract, sVersion 0 and 1): getTransacciones, sendConfirmaTransacc,
// sendAlertaTransacc and sendCancelaTransac. The header's WS-Security user and the body's agent are
// checked as in Trazabilidad.cs. No public job of pami saves SENASA movements, so the movements come
// from the "senasa" part of stubs/data/trazabilidad.json, loaded pending when the server starts; the
// destination confirms or alerts them, the sender cancels them, and the query lists the caller's
// ones with its filters. Rule breaks come back as errores (c_error/d_error) with resultado false.
using System.Globalization;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

/// <summary>
/// Answers the SENASA traceability SOAP operations against movements held in process memory. Handle
/// opens the request through Trazabilidad.Abrir and finds the agent by user and password, taken
/// from arg1/arg2 for a cancellation and from arg0/arg1 otherwise. Then, under Trazabilidad.Gate,
/// Cambiar changes movement states or Lista lists them. Movements are built once from the senasa
/// data, numbered from 5000001 with global ids from 6000001, and their states are lost when the
/// process ends.
/// </summary>
public sealed class TrazabilidadSenasa : IStandInService
{
    static readonly XNamespace N = "http://business.WebServiceSenasa.inssjp.com/";
    sealed class Movimiento
    {
        public long Id, Global; public int Estado = Trazabilidad.Pendiente; public required JsonElement Datos; public DateTime Alta;
        public string Texto(string campo) => Datos.TryGetProperty(campo, out var v) ? v.ToString() : "";
    }
    static Dictionary<long, Movimiento>? movimientos;
    static JsonElement Senasa => Trazabilidad.Data.GetProperty("senasa");

    public IEnumerable<string> Paths => ["/trazamed.WebServiceSenasa"];

    public async Task<IResult> Handle(HttpRequest request, StandInData d)
    {
        var (op, fault) = await Trazabilidad.Abrir(request, d, "senasa");
        if (op == null) return fault!;
        string name = op.Name.LocalName;
        if (op.Name.Namespace != N) return Soap.Fault(false, true, $"Operacion desconocida: {op.Name}");
        var (usr, pass) = name == "sendCancelaTransac" ? (Soap.Text(op, "arg1"), Soap.Text(op, "arg2")) : (Soap.Text(op, "arg0"), Soap.Text(op, "arg1"));
        var agente = Trazabilidad.Agentes().FirstOrDefault(a => a.Usuario == usr && a.Clave == pass);
        XElement? result;
        lock (Trazabilidad.Gate)
        {
            // Alta, which f_transaccion and the arg10/arg11 date filter read, is the time of the
            // first request that loads the movements, not a date stored with them.
            movimientos ??= Senasa.GetProperty("movimientos").EnumerateArray().Select((m, i) => new Movimiento
                { Id = 5_000_001 + i, Global = 6_000_001 + i, Datos = m, Alta = DateTime.Now }).ToDictionary(m => m.Id);
            result = agente == null ? Trazabilidad.Resultado(null, [("3004", "Usuario o contrasena del agente invalidos")]) : name switch
            {
                "getTransacciones" => Lista(agente, op),
                "sendConfirmaTransacc" => Cambiar(agente, op.Elements().Where(e => e.Name.LocalName == "arg2")
                    .Select(c => (Soap.Text(c, "p_ids_transac"), Soap.Text(c, "f_operacion"), Soap.Text(c, "n_cantidad"))), Trazabilidad.Confirmada),
                "sendAlertaTransacc" => Cambiar(agente, op.Elements().Where(e => e.Name.LocalName == "arg2").Select(e => (e.Value.Trim(), "", "")), Trazabilidad.Alertada),
                "sendCancelaTransac" => Cambiar(agente, [(Soap.Text(op, "arg0"), "", "")], Trazabilidad.Anulada),
                _ => null,
            };
        }
        if (result == null) return Soap.Fault(false, true, $"Operacion desconocida: {name}");
        // Error elements that come back named _c_error and _d_error from the shared result are
        // renamed to c_error and d_error for this service.
        foreach (var e in result.Descendants().Where(e => e.Name.LocalName is "_c_error" or "_d_error").ToList()) e.Name = e.Name.LocalName[1..];
        Log.Line($"senasa {name} -> {(Soap.Text(result, "resultado") == "false" ? "errores " + string.Join(",", result.Descendants("c_error").Select(e => e.Value)) : "ok " + Soap.Text(result, "codigoTransaccion"))}");
        return Soap.Reply(false, new XElement(N + (name + "Response"), result));
    }

    /// <summary>Confirmation or alert (by the destination, of a pending movement; a confirmation
    /// with its date and a quantity up to the one sent) or cancellation (by the sender).</summary>
    static XElement Cambiar(Trazabilidad.Agente ag, IEnumerable<(string id, string fecha, string cantidad)> pedidos, int estado)
    {
        var errs = new List<(string, string)>();
        var cambiar = new List<Movimiento>();
        foreach (var (id, fecha, cantidad) in pedidos)
        {
            if (!long.TryParse(id, out var n) || !movimientos!.TryGetValue(n, out var m)) { errs.Add(("3020", $"La transaccion {id} no existe")); continue; }
            string dueno = estado == Trazabilidad.Anulada ? m.Texto("glnOrigen") : m.Texto("glnDestino");
            if (dueno != ag.Gln) errs.Add(("3023", $"El agente {ag.Gln} no puede operar la transaccion {id}"));
            else if (m.Estado != Trazabilidad.Pendiente) errs.Add(("3022", $"La transaccion {id} no esta pendiente: {Trazabilidad.Estados[m.Estado]}"));
            else if (estado == Trazabilidad.Confirmada && !Trazabilidad.Fecha(fecha)) errs.Add(("3014", $"La fecha de operacion de la transaccion {id} es invalida"));
            else if (estado == Trazabilidad.Confirmada && (!decimal.TryParse(cantidad, NumberStyles.Number, CultureInfo.InvariantCulture, out var c)
                     || c <= 0 || c > m.Datos.GetProperty("cantidad").GetDecimal()))
                errs.Add(("3018", $"La cantidad {cantidad} de la transaccion {id} es invalida"));
            else cambiar.Add(m);
        }
        if (cambiar.Count == 0 && errs.Count == 0) errs.Add(("3001", "No se informaron transacciones"));
        if (errs.Count > 0) return Trazabilidad.Resultado(null, errs);
        foreach (var m in cambiar) m.Estado = estado;
        // A refusal changes no movement, because every requested id must pass before any state is
        // set; a success takes the next number of the shared Trazabilidad.ultimoGlobal counter.
        return Trazabilidad.Resultado((++Trazabilidad.ultimoGlobal).ToString(), errs);
    }

    static bool EnRango(string fecha, string desde, string hasta)
    {
        var f = DateTime.ParseExact(fecha, "dd/MM/yyyy", CultureInfo.InvariantCulture);
        return (!Trazabilidad.Fecha(desde) || f >= DateTime.ParseExact(desde, "dd/MM/yyyy", CultureInfo.InvariantCulture))
            && (!Trazabilidad.Fecha(hasta) || f <= DateTime.ParseExact(hasta, "dd/MM/yyyy", CultureInfo.InvariantCulture));
    }

    static DateTime Dia(string fecha) => DateTime.ParseExact(fecha, "dd/MM/yyyy", CultureInfo.InvariantCulture);

    /// <summary>The movements the caller sent or receives, filtered by global id (arg2), informer,
    /// origin and destination GLN (arg3-arg5), product (arg6), event (arg7), operation dates
    /// (arg8, arg9), transaction dates (arg10, arg11) and delivery note (arg14).</summary>
    static XElement Lista(Trazabilidad.Agente ag, XElement op)
    {
        string A(int i) => Soap.Text(op, "arg" + i);
        var lista = movimientos!.Values.Where(m => (m.Texto("glnOrigen") == ag.Gln || m.Texto("glnDestino") == ag.Gln)
                && (A(2) is "" or "0" || m.Global.ToString() == A(2)) && (A(3) == "" || m.Texto("glnOrigen") == A(3))
                && (A(4) == "" || m.Texto("glnOrigen") == A(4)) && (A(5) == "" || m.Texto("glnDestino") == A(5))
                && (A(6) == "" || m.Texto("producto") == A(6)) && (A(7) is "" or "0" || m.Texto("evento") == A(7))
                && EnRango(m.Texto("fOperacion"), A(8), A(9)) && EnRango(m.Alta.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), A(10), A(11))
                && (A(14) == "" || m.Texto("remito") == A(14)))
            .OrderBy(m => m.Id).ToList();
        var productos = Senasa.GetProperty("productos").EnumerateArray().ToList();
        var eventos = Senasa.GetProperty("eventos").EnumerateArray().ToList();
        // Matches are never split into pages: cantPaginas is 1, or 0 when nothing matches.
        return new XElement("return",
            new XElement("resultado", "true"),
            lista.Select(m =>
            {
                var p = productos.First(x => x.GetProperty("codigo").GetString() == m.Texto("producto"));
                return new XElement("list",
                    new XElement("cantidad", m.Texto("cantidad")),
                    new XElement("cod_producto", m.Texto("producto")),
                    new XElement("d_agente_destino", m.Texto("glnDestino")),
                    new XElement("d_agente_informador", m.Texto("glnOrigen")),
                    new XElement("d_agente_origen", m.Texto("glnOrigen")),
                    new XElement("d_estado_transaccion", Trazabilidad.Estados[m.Estado]),
                    new XElement("d_evento", eventos.First(e => e.GetProperty("id").ToString() == m.Texto("evento")).GetProperty("descripcion").GetString()),
                    new XElement("d_producto", p.GetProperty("descripcion").GetString()),
                    new XElement("d_unidad", p.GetProperty("unidad").GetString()),
                    new XElement("f_elaboracion", Dia(m.Texto("fElaboracion")).ToString("yyyy-MM-dd")),
                    new XElement("f_operacion", Dia(m.Texto("fOperacion")).ToString("yyyy-MM-dd")),
                    new XElement("f_transaccion", m.Alta.ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture)),
                    new XElement("f_vencimiento", Dia(m.Texto("fVencimiento")).ToString("yyyy-MM-dd")),
                    new XElement("id_transaccion", m.Id),
                    new XElement("id_transaccion_global", m.Global),
                    new XElement("n_lote", m.Texto("lote")),
                    new XElement("n_remito", m.Texto("remito")),
                    new XElement("n_serie", m.Texto("serie")),
                    new XElement("provincia", m.Texto("provincia")));
            }),
            new XElement("cantPaginas", lista.Count == 0 ? 0 : 1));
    }
}
