// Stand-in for the drug traceability web service (trazamed.WebService, namespace
// http://business.mywebservice.inssjp.com/, SOAP 1.1 document/literal wrapped, children
// unqualified) that pami's a* jobs reach through the WCF clients of 001_WSAFIPFE/src/anmatTest:
// sendMedicamentos, sendConfirmaTransacc, sendAlertaTransacc, sendCancelacTransacc and
// getTransaccionesNoConfirmadas. The WS-Security UsernameToken of the header must be a web-service
// user of stubs/data/trazabilidad.json (else a SOAP fault, as the real service answers an
// authentication failure); the body's user and password must be an agent of that file. Sent
// transactions are kept in memory: a send gives each item a transaction id and a global id, an
// event that needs the destination leaves it pending until that agent confirms it, alerts or the
// sender cancels it; the query lists the caller's pending ones. Rule breaks come back as errores
// (_c_error/_d_error) with resultado false.
using System.Globalization;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

public sealed class Trazabilidad : IStandInService
{
    static readonly XNamespace N = "http://business.mywebservice.inssjp.com/";
    static readonly XNamespace Wsse = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-secext-1.0.xsd";
    const int Pendiente = 1, Confirmada = 2, Alertada = 3, Anulada = 4, Informada = 5;
    static readonly string[] Estados = ["", "PENDIENTE", "CONFIRMADA", "ALERTADA", "ANULADA", "INFORMADA"];

    sealed record Agente(string Usuario, string Clave, string Gln, string Cuit, string RazonSocial);
    sealed class Transaccion
    {
        public long Id, Global; public int Estado, Evento; public required XElement Item;
        public required string Origen, Destino, Informador; public DateTime Alta;
    }

    static readonly object Gate = new();
    static readonly Dictionary<long, Transaccion> Transacciones = new();
    static long ultimoId = 4_000_000_000, ultimoGlobal = 9_000_000;
    static JsonElement? data;

    public IEnumerable<string> Paths => ["/trazamed.WebService"];

    public async Task<IResult> Handle(HttpRequest request, StandInData d)
    {
        data ??= JsonDocument.Parse(File.ReadAllText(Path.Combine(d.Folder, "trazabilidad.json"))).RootElement.Clone();
        XDocument doc;
        try { doc = await XDocument.LoadAsync(request.Body, LoadOptions.None, request.HttpContext.RequestAborted); }
        catch (System.Xml.XmlException) { return Soap.Fault(false, true, "No se pudo interpretar el mensaje SOAP"); }
        var env = doc.Root;
        var op = Soap.Child(env, "Body")?.Elements().FirstOrDefault();
        if (env?.Name.Namespace != Soap.Env11 || op == null)
            return Soap.Fault(false, true, "No se pudo interpretar el mensaje SOAP");
        var token = Soap.Child(Soap.Child(Soap.Child(env, "Header"), "Security"), "UsernameToken");
        string wsUser = Soap.Text(token, "Username"), wsPass = Soap.Text(token, "Password");
        if (!data.Value.GetProperty("usuariosWs").EnumerateArray().Any(u =>
                u.GetProperty("usuario").GetString() == wsUser && u.GetProperty("clave").GetString() == wsPass))
        {
            Log.Line($"trazamed {op.Name.LocalName} -> usuario de servicio rechazado '{wsUser}'");
            return Soap.Fault(false, true, "Error de autenticacion: usuario o clave del servicio invalidos");
        }
        if (op.Name.Namespace != N) return Soap.Fault(false, true, $"Operacion desconocida: {op.Name}");

        string name = op.Name.LocalName;
        // sendAlertaTransacc carries the agent in arg1 and no password (see aanmatTest.sendAlertaTransacc).
        var (usr, pass) = name == "sendAlertaTransacc" ? (Soap.Text(op, "arg1"), (string?)null)
            : name == "sendMedicamentos" ? (Soap.Text(op, "arg1"), Soap.Text(op, "arg2"))
            : name == "sendConfirmaTransacc" ? (Soap.Text(op, "arg0"), Soap.Text(op, "arg1"))
            : name == "sendCancelacTransacc" ? (Soap.Text(op, "arg1"), Soap.Text(op, "arg2"))
            : (Soap.Text(op, "arg0"), Soap.Text(op, "arg1"));
        var agente = Agentes().FirstOrDefault(a => a.Usuario == usr && (pass == null || a.Clave == pass));
        XElement result;
        lock (Gate)
        {
            result = agente == null ? Resultado(null, [("3004", "Usuario o contrasena del agente invalidos")]) : name switch
            {
                "sendMedicamentos" => Enviar(agente, op.Elements().Where(e => e.Name.LocalName == "arg0").ToList()),
                "sendConfirmaTransacc" => Confirmar(agente, op.Elements().Where(e => e.Name.LocalName == "arg2").ToList()),
                "sendAlertaTransacc" => Cambiar(agente, op.Elements().Where(e => e.Name.LocalName == "arg2").Select(e => e.Value.Trim()), Alertada),
                "sendCancelacTransacc" => Cambiar(agente, [Soap.Text(op, "arg0")], Anulada),
                "getTransaccionesNoConfirmadas" => NoConfirmadas(agente, op),
                _ => null!,
            };
        }
        if (result == null) return Soap.Fault(false, true, $"Operacion desconocida: {name}");
        Log.Line($"trazamed {name} -> {(Soap.Text(result, "resultado") == "false" || Soap.Text(result, "hay_error") == "true" ? "errores " + string.Join(",", result.Elements("errores").Select(e => Soap.Text(e, "_c_error"))) : "ok " + Soap.Text(result, "codigoTransaccion"))}");
        return Soap.Reply(false, new XElement(N + (name + "Response"), result));
    }

    static IEnumerable<Agente> Agentes() => data!.Value.GetProperty("agentes").EnumerateArray().Select(a => new Agente(
        a.GetProperty("usuario").GetString()!, a.GetProperty("clave").GetString()!, a.GetProperty("gln").GetString()!,
        a.GetProperty("cuit").GetString()!, a.GetProperty("razonSocial").GetString()!));

    static XElement Error(string codigo, string descripcion) =>
        new("errores", new XElement("_c_error", codigo), new XElement("_d_error", descripcion));

    static XElement Resultado(string? codigo, IList<(string, string)> errores, string? asociada = null)
    {
        var r = new XElement("return");
        if (errores.Count == 0 && codigo != null) r.Add(new XElement("codigoTransaccion", codigo));
        r.Add(errores.Select(e => Error(e.Item1, e.Item2)));
        r.Add(new XElement("resultado", errores.Count == 0 ? "true" : "false"));
        if (asociada != null && errores.Count == 0) r.Add(new XElement("id_transac_asociada", asociada));
        return r;
    }

    static XElement Enviar(Agente ag, List<XElement> items)
    {
        var errs = new List<(string, string)>();
        var eventos = data!.Value.GetProperty("eventos").EnumerateArray().ToList();
        var productos = data.Value.GetProperty("productos").EnumerateArray().ToList();
        if (items.Count == 0) errs.Add(("3001", "No se informaron medicamentos"));
        foreach (var (it, i) in items.Select((x, i) => (x, i + 1)))
        {
            string origen = Soap.Text(it, "gln_origen"), destino = Soap.Text(it, "gln_destino");
            if (origen != ag.Gln) errs.Add(("3010", $"Item {i}: el GLN origen {origen} no corresponde al agente {ag.Gln}"));
            if (!productos.Any(p => p.GetProperty("gtin").GetString() == Soap.Text(it, "gtin")))
                errs.Add(("3011", $"Item {i}: GTIN {Soap.Text(it, "gtin")} inexistente"));
            if (!int.TryParse(Soap.Text(it, "id_evento"), out var ev) || !eventos.Any(e => e.GetProperty("id").GetInt32() == ev))
                errs.Add(("3012", $"Item {i}: evento {Soap.Text(it, "id_evento")} inexistente"));
            else if (eventos.First(e => e.GetProperty("id").GetInt32() == ev).GetProperty("destino").GetBoolean()
                     && !Agentes().Any(a => a.Gln == destino))
                errs.Add(("3013", $"Item {i}: el GLN destino {destino} no corresponde a un agente"));
            if (!DateTime.TryParseExact(Soap.Text(it, "f_evento"), "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, out _))
                errs.Add(("3014", $"Item {i}: fecha de evento invalida"));
            if (Soap.Text(it, "numero_serial") == "") errs.Add(("3015", $"Item {i}: falta el numero de serie"));
            else if (Transacciones.Values.Any(t => t.Estado != Anulada && Soap.Text(t.Item, "gtin") == Soap.Text(it, "gtin")
                     && Soap.Text(t.Item, "numero_serial") == Soap.Text(it, "numero_serial") && Soap.Text(t.Item, "id_evento") == Soap.Text(it, "id_evento")))
                errs.Add(("3016", $"Item {i}: el evento ya fue informado para la serie {Soap.Text(it, "numero_serial")}"));
        }
        if (errs.Count > 0) return Resultado(null, errs);
        long global = ++ultimoGlobal;
        foreach (var it in items)
        {
            int ev = int.Parse(Soap.Text(it, "id_evento"));
            bool conDestino = eventos.First(e => e.GetProperty("id").GetInt32() == ev).GetProperty("destino").GetBoolean();
            var t = new Transaccion { Id = ++ultimoId, Global = global, Evento = ev, Item = new XElement(it), Alta = DateTime.Now,
                Origen = ag.Gln, Destino = Soap.Text(it, "gln_destino"), Informador = ag.Gln, Estado = conDestino ? Pendiente : Informada };
            Transacciones[t.Id] = t;
        }
        return Resultado(global.ToString(), errs);
    }

    static XElement Confirmar(Agente ag, List<XElement> confirmaciones)
    {
        var errs = new List<(string, string)>();
        var ids = new List<Transaccion>();
        if (confirmaciones.Count == 0) errs.Add(("3001", "No se informaron transacciones"));
        foreach (var c in confirmaciones)
        {
            string id = Soap.Text(c, "p_ids_transac");
            if (!long.TryParse(id, out var n) || !Transacciones.TryGetValue(n, out var t)) { errs.Add(("3020", $"La transaccion {id} no existe")); continue; }
            if (t.Destino != ag.Gln) errs.Add(("3021", $"La transaccion {id} no tiene como destino al agente {ag.Gln}"));
            else if (t.Estado != Pendiente) errs.Add(("3022", $"La transaccion {id} no esta pendiente: {Estados[t.Estado]}"));
            else if (!DateTime.TryParseExact(Soap.Text(c, "f_operacion"), "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, out _))
                errs.Add(("3014", $"La fecha de operacion de la transaccion {id} es invalida"));
            else ids.Add(t);
        }
        if (errs.Count > 0) return Resultado(null, errs);
        long global = ++ultimoGlobal;
        foreach (var t in ids) t.Estado = Confirmada;
        return Resultado(global.ToString(), errs, string.Join(",", ids.Select(t => t.Id)));
    }

    /// <summary>Alert (by the destination) or cancellation (by the sender) of pending transactions.</summary>
    static XElement Cambiar(Agente ag, IEnumerable<string> ids, int estado)
    {
        var errs = new List<(string, string)>();
        var cambiar = new List<Transaccion>();
        foreach (var id in ids)
        {
            if (!long.TryParse(id, out var n) || !Transacciones.TryGetValue(n, out var t)) { errs.Add(("3020", $"La transaccion {id} no existe")); continue; }
            string dueno = estado == Alertada ? t.Destino : t.Informador;
            if (dueno != ag.Gln) errs.Add(("3023", $"El agente {ag.Gln} no puede {(estado == Alertada ? "alertar" : "anular")} la transaccion {id}"));
            else if (t.Estado != Pendiente && !(estado == Anulada && t.Estado == Informada))
                errs.Add(("3022", $"La transaccion {id} no esta pendiente: {Estados[t.Estado]}"));
            else cambiar.Add(t);
        }
        if (cambiar.Count == 0 && errs.Count == 0) errs.Add(("3001", "No se informaron transacciones"));
        if (errs.Count > 0) return Resultado(null, errs);
        foreach (var t in cambiar) t.Estado = estado;
        return Resultado((++ultimoGlobal).ToString(), errs);
    }

    /// <summary>The caller's pending transactions (sent to it or by it), filtered by the request's
    /// global id (arg2), GLNs (arg4, arg5) and GTIN (arg6) when given.</summary>
    static XElement NoConfirmadas(Agente ag, XElement op)
    {
        string global = Soap.Text(op, "arg2"), origen = Soap.Text(op, "arg4"), destino = Soap.Text(op, "arg5"), gtin = Soap.Text(op, "arg6");
        var lista = Transacciones.Values.Where(t => t.Estado == Pendiente && (t.Destino == ag.Gln || t.Informador == ag.Gln)
                && (global is "" or "0" || t.Global.ToString() == global) && (origen == "" || t.Origen == origen)
                && (destino == "" || t.Destino == destino) && (gtin == "" || Soap.Text(t.Item, "gtin") == gtin))
            .OrderBy(t => t.Id).ToList();
        var agentes = Agentes().ToList();
        var eventos = data!.Value.GetProperty("eventos").EnumerateArray().ToList();
        var productos = data.Value.GetProperty("productos").EnumerateArray().ToList();
        return new XElement("return",
            new XElement("cantPaginas", lista.Count == 0 ? 0 : 1),
            new XElement("hay_error", "false"),
            lista.Select(t => new XElement("list",
                new XElement("_d_evento", eventos.First(e => e.GetProperty("id").GetInt32() == t.Evento).GetProperty("descripcion").GetString()),
                new XElement("_f_evento", Soap.Text(t.Item, "f_evento")),
                new XElement("_f_transaccion", t.Alta.ToString("dd/MM/yyyy HH:mm", CultureInfo.InvariantCulture)),
                new XElement("_gln_destino", t.Destino),
                new XElement("_gln_origen", t.Origen),
                new XElement("_gtin", Soap.Text(t.Item, "gtin")),
                new XElement("_id_estado", t.Estado),
                new XElement("_id_evento", t.Evento),
                new XElement("_id_transaccion", t.Id),
                new XElement("_id_transaccion_global", t.Global),
                new XElement("_lote", Soap.Text(t.Item, "lote")),
                new XElement("_n_factura", Soap.Text(t.Item, "n_factura")),
                new XElement("_n_remito", Soap.Text(t.Item, "n_remito")),
                new XElement("_nombre", productos.FirstOrDefault(p => p.GetProperty("gtin").GetString() == Soap.Text(t.Item, "gtin")).GetProperty("nombre").GetString()),
                new XElement("_numero_serial", Soap.Text(t.Item, "numero_serial")),
                new XElement("_razon_social_destino", agentes.FirstOrDefault(a => a.Gln == t.Destino)?.RazonSocial ?? ""),
                new XElement("_razon_social_origen", agentes.FirstOrDefault(a => a.Gln == t.Origen)?.RazonSocial ?? ""),
                new XElement("_vencimiento", Soap.Text(t.Item, "vencimiento")))));
    }
}
