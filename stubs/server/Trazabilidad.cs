// Stand-in for the drug traceability web service (trazamed.WebService, SOAP 1.1 document/literal
// wrapped, children unqualified) that pami's a* and p* jobs reach through the WCF clients of
// 001_WSAFIPFE/src/anmatTest and panmatTest. Two contracts answer on the same address:
// - http://business.mywebservice.inssjp.com/ (a* jobs): sendMedicamentos, sendMedicamentosFraccion,
//   sendMedicamentosDHSerie (a range of serials), sendConfirmaTransacc, sendAlertaTransacc,
//   sendCancelacTransacc, sendCancelacTransaccParcial, getTransaccionesNoConfirmadas and
//   getEnviosPropiosAlertados;
// - http://business.webservice.inssjp.com/ (p* jobs, the product service): informarProducto,
//   sendCancelacTransacc, getTransaccionesWS and getCatalogoElectronicoByGLN.
// The WS-Security UsernameToken of the header must be a web-service user of
// stubs/data/trazabilidad.json (else a SOAP fault, as the real service answers an authentication
// failure); the body's user and password must be an agent of that file. Sent transactions are kept
// in memory: a send gives each item a transaction id and a global id, an event that needs the
// destination leaves it pending until that agent confirms it, alerts or the sender cancels it; the
// queries list the caller's ones. Rule breaks come back as errores with resultado false.
// Trazabilidad.Abrir, Agentes and Resultado also serve the PAMI (TrazabilidadSdrn.cs) and SENASA
// (TrazabilidadSenasa.cs) services of the same provider.
using System.Globalization;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

public sealed class Trazabilidad : IStandInService
{
    static readonly XNamespace N = "http://business.mywebservice.inssjp.com/";
    static readonly XNamespace P = "http://business.webservice.inssjp.com/";
    internal const int Pendiente = 1, Confirmada = 2, Alertada = 3, Anulada = 4, Informada = 5;
    internal static readonly string[] Estados = ["", "PENDIENTE", "CONFIRMADA", "ALERTADA", "ANULADA", "INFORMADA"];

    internal sealed record Agente(string Usuario, string Clave, string Gln, string Cuit, string RazonSocial, JsonElement Datos);
    sealed class Transaccion
    {
        public long Id, Global; public int Estado, Evento; public required XElement Item;
        public required string Origen, Destino, Informador; public DateTime Alta;
    }

    internal static readonly object Gate = new();
    static readonly Dictionary<long, Transaccion> Transacciones = new();
    static long ultimoId = 4_000_000_000;
    internal static long ultimoGlobal = 9_000_000;
    internal static JsonElement Data;

    public IEnumerable<string> Paths => ["/trazamed.WebService"];

    internal static void Cargar(StandInData d)
    {
        if (Data.ValueKind == JsonValueKind.Undefined)
            Data = JsonDocument.Parse(File.ReadAllText(Path.Combine(d.Folder, "trazabilidad.json"))).RootElement.Clone();
    }

    /// <summary>Reads the SOAP 1.1 request of one of the provider's services and checks the
    /// WS-Security user of its header: the operation, or the fault to answer.</summary>
    internal static async Task<(XElement? op, IResult? fault)> Abrir(HttpRequest request, StandInData d, string servicio)
    {
        Cargar(d);
        XDocument doc;
        try { doc = await XDocument.LoadAsync(request.Body, LoadOptions.None, request.HttpContext.RequestAborted); }
        catch (System.Xml.XmlException) { return (null, Soap.Fault(false, true, "No se pudo interpretar el mensaje SOAP")); }
        var env = doc.Root;
        var op = Soap.Child(env, "Body")?.Elements().FirstOrDefault();
        if (env?.Name.Namespace != Soap.Env11 || op == null)
            return (null, Soap.Fault(false, true, "No se pudo interpretar el mensaje SOAP"));
        var token = Soap.Child(Soap.Child(Soap.Child(env, "Header"), "Security"), "UsernameToken");
        // The Password text is compared exactly as sent, and its Type attribute, Nonce and Created
        // are ignored. A WS-Security PasswordDigest token, which carries a hash of the nonce,
        // creation time and password rather than the password itself, therefore never matches a
        // user here.
        string wsUser = Soap.Text(token, "Username"), wsPass = Soap.Text(token, "Password");
        if (!Data.GetProperty("usuariosWs").EnumerateArray().Any(u =>
                u.GetProperty("usuario").GetString() == wsUser && u.GetProperty("clave").GetString() == wsPass))
        {
            Log.Line($"{servicio} {op.Name.LocalName} -> usuario de servicio rechazado '{wsUser}'");
            return (null, Soap.Fault(false, true, "Error de autenticacion: usuario o clave del servicio invalidos"));
        }
        return (op, null);
    }

    public async Task<IResult> Handle(HttpRequest request, StandInData d)
    {
        var (op, fault) = await Abrir(request, d, "trazamed");
        if (op == null) return fault!;
        if (op.Name.Namespace != N && op.Name.Namespace != P) return Soap.Fault(false, true, $"Operacion desconocida: {op.Name}");

        string name = op.Name.LocalName;
        bool producto = op.Name.Namespace == P;
        var (usr, pass) = producto ? (Soap.Text(op, "usuario"), Soap.Text(op, "password"))
            : name is "sendConfirmaTransacc" or "sendAlertaTransacc" or "getTransaccionesNoConfirmadas" or "getEnviosPropiosAlertados" ? (Soap.Text(op, "arg0"), Soap.Text(op, "arg1"))
            : (Soap.Text(op, "arg1"), Soap.Text(op, "arg2"));
        var agente = Agentes().FirstOrDefault(a => a.Usuario == usr && a.Clave == pass);
        XElement result;
        lock (Gate)
        {
            result = agente == null ? Resultado(null, [("3004", "Usuario o contrasena del agente invalidos")]) : (producto, name) switch
            {
                (false, "sendMedicamentos" or "sendMedicamentosFraccion") => Enviar(agente, Hijos(op, "arg0")),
                (false, "sendMedicamentosDHSerie") => Enviar(agente, Series(Hijos(op, "arg0"))),
                (false, "sendConfirmaTransacc") => Confirmar(agente, Hijos(op, "arg2")),
                (false, "sendAlertaTransacc") => Cambiar(agente, Hijos(op, "arg2").Select(e => e.Value.Trim()), Alertada),
                (false, "sendCancelacTransacc") => Cambiar(agente, [Soap.Text(op, "arg0")], Anulada),
                (false, "sendCancelacTransaccParcial") => Cambiar(agente, [Soap.Text(op, "arg0")], Anulada, Soap.Text(op, "arg3"), Soap.Text(op, "arg4")),
                (false, "getTransaccionesNoConfirmadas") => Lista(agente, op, t => t.Estado == Pendiente && (t.Destino == agente.Gln || t.Informador == agente.Gln)),
                (false, "getEnviosPropiosAlertados") => Lista(agente, op, t => t.Estado == Alertada && t.Informador == agente.Gln),
                (true, "informarProducto") => Enviar(agente, Hijos(op, "transacciones").Select(Medicamento).ToList()),
                (true, "sendCancelacTransacc") => Cambiar(agente, [Soap.Text(op, "transaccion")], Anulada),
                (true, "getTransaccionesWS") => ListaProducto(agente, op),
                (true, "getCatalogoElectronicoByGLN") => Catalogo(op),
                _ => null!,
            };
        }
        if (result == null) return Soap.Fault(false, true, $"Operacion desconocida: {name}");
        // The product service names its error fields without the leading underscore.
        if (producto) foreach (var e in result.Descendants().Where(e => e.Name.LocalName is "_c_error" or "_d_error").ToList())
                e.Name = e.Name.LocalName[1..];
        Log.Line($"trazamed {name} -> {(Soap.Text(result, "resultado") == "false" || Soap.Text(result, "hay_error") == "true" ? "errores " + string.Join(",", result.Descendants().Where(e => e.Name.LocalName.EndsWith("c_error")).Select(e => e.Value)) : "ok " + Soap.Text(result, "codigoTransaccion"))}");
        return Soap.Reply(false, new XElement(op.Name.Namespace + (name + "Response"), result));
    }

    static List<XElement> Hijos(XElement op, string name) => op.Elements().Where(e => e.Name.LocalName == name).ToList();

    internal static IEnumerable<Agente> Agentes() => Data.GetProperty("agentes").EnumerateArray().Select(a => new Agente(
        a.GetProperty("usuario").GetString()!, a.GetProperty("clave").GetString()!, a.GetProperty("gln").GetString()!,
        a.GetProperty("cuit").GetString()!, a.GetProperty("razonSocial").GetString()!, a));

    internal static XElement Error(string codigo, string descripcion) =>
        new("errores", new XElement("_c_error", codigo), new XElement("_d_error", descripcion));

    internal static XElement Resultado(string? codigo, IList<(string, string)> errores, string? asociada = null)
    {
        var r = new XElement("return");
        if (errores.Count == 0 && codigo != null) r.Add(new XElement("codigoTransaccion", codigo));
        r.Add(errores.Select(e => Error(e.Item1, e.Item2)));
        r.Add(new XElement("resultado", errores.Count == 0 ? "true" : "false"));
        if (asociada != null && errores.Count == 0) r.Add(new XElement("id_transac_asociada", asociada));
        return r;
    }

    internal static bool Fecha(string s) =>
        DateTime.TryParseExact(s, "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, out _);

    /// <summary>An item of the product service in the names of the drug service's items.</summary>
    static XElement Medicamento(XElement p) => new("arg0",
        new XElement("gln_origen", Soap.Text(p, "glnOrigen")), new XElement("gln_destino", Soap.Text(p, "glnDestino")),
        new XElement("gtin", Soap.Text(p, "gtin")), new XElement("id_evento", Soap.Text(p, "idEvento")),
        new XElement("f_evento", Soap.Text(p, "fEvento")), new XElement("h_evento", Soap.Text(p, "hEvento")),
        new XElement("lote", Soap.Text(p, "lote")), new XElement("numero_serial", Soap.Text(p, "nroSerial")),
        new XElement("vencimiento", Soap.Text(p, "vencimiento")), new XElement("n_remito", Soap.Text(p, "nroRemito")),
        new XElement("n_factura", Soap.Text(p, "nroFactura")));

    /// <summary>Items sent by serial range (desde_numero_serial to hasta_numero_serial): one item a
    /// serial, numbered with the width of the first. A range that is no range stays one item
    /// without serial, which the send refuses.</summary>
    static List<XElement> Series(List<XElement> items) => items.SelectMany(it =>
    {
        string desde = Soap.Text(it, "desde_numero_serial"), hasta = Soap.Text(it, "hasta_numero_serial");
        if (!long.TryParse(desde, out var a) || !long.TryParse(hasta, out var b) || b < a || b - a >= 1000) return [new XElement(it)];
        return Enumerable.Range(0, (int)(b - a + 1)).Select(i =>
        {
            var x = new XElement(it);
            x.Add(new XElement("numero_serial", (a + i).ToString(new string('0', desde.Length))));
            return x;
        });
    }).ToList();

    static XElement Enviar(Agente ag, List<XElement> items)
    {
        var errs = new List<(string, string)>();
        var eventos = Data.GetProperty("eventos").EnumerateArray().ToList();
        var productos = Data.GetProperty("productos").EnumerateArray().ToList();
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
            if (!Fecha(Soap.Text(it, "f_evento"))) errs.Add(("3014", $"Item {i}: fecha de evento invalida"));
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
            else if (!Fecha(Soap.Text(c, "f_operacion"))) errs.Add(("3014", $"La fecha de operacion de la transaccion {id} es invalida"));
            else ids.Add(t);
        }
        if (errs.Count > 0) return Resultado(null, errs);
        long global = ++ultimoGlobal;
        foreach (var t in ids) t.Estado = Confirmada;
        return Resultado(global.ToString(), errs, string.Join(",", ids.Select(t => t.Id)));
    }

    /// <summary>Alert (by the destination) or cancellation (by the sender) of pending transactions;
    /// a partial cancellation names the GTIN and serial of the item it cancels.</summary>
    static XElement Cambiar(Agente ag, IEnumerable<string> ids, int estado, string? gtin = null, string? serie = null)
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
            else if (gtin != null && (Soap.Text(t.Item, "gtin") != gtin || Soap.Text(t.Item, "numero_serial") != serie))
                errs.Add(("3024", $"La transaccion {id} no informa el GTIN {gtin} serie {serie}"));
            else cambiar.Add(t);
        }
        if (cambiar.Count == 0 && errs.Count == 0) errs.Add(("3001", "No se informaron transacciones"));
        if (errs.Count > 0) return Resultado(null, errs);
        foreach (var t in cambiar) t.Estado = estado;
        return Resultado((++ultimoGlobal).ToString(), errs);
    }

    static string Nombre(string gtin) => Data.GetProperty("productos").EnumerateArray()
        .FirstOrDefault(p => p.GetProperty("gtin").GetString() == gtin) is { ValueKind: JsonValueKind.Object } p ? p.GetProperty("nombre").GetString()! : "";
    static string Evento(int id) => Data.GetProperty("eventos").EnumerateArray().First(e => e.GetProperty("id").GetInt32() == id).GetProperty("descripcion").GetString()!;
    static string Razon(string gln) => Agentes().FirstOrDefault(a => a.Gln == gln)?.RazonSocial ?? "";

    /// <summary>The caller's transactions that <paramref name="incluir"/> takes, filtered by the
    /// request's global id (arg2), GLNs (arg4, arg5) and GTIN (arg6) when given.</summary>
    static XElement Lista(Agente ag, XElement op, Func<Transaccion, bool> incluir)
    {
        string global = Soap.Text(op, "arg2"), origen = Soap.Text(op, "arg4"), destino = Soap.Text(op, "arg5"), gtin = Soap.Text(op, "arg6");
        var lista = Transacciones.Values.Where(t => incluir(t)
                && (global is "" or "0" || t.Global.ToString() == global) && (origen == "" || t.Origen == origen)
                && (destino == "" || t.Destino == destino) && (gtin == "" || Soap.Text(t.Item, "gtin") == gtin))
            .OrderBy(t => t.Id).ToList();
        return new XElement("return",
            new XElement("cantPaginas", lista.Count == 0 ? 0 : 1),
            new XElement("hay_error", "false"),
            lista.Select(t => new XElement("list",
                new XElement("_d_evento", Evento(t.Evento)),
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
                new XElement("_nombre", Nombre(Soap.Text(t.Item, "gtin"))),
                new XElement("_numero_serial", Soap.Text(t.Item, "numero_serial")),
                new XElement("_razon_social_destino", Razon(t.Destino)),
                new XElement("_razon_social_origen", Razon(t.Origen)),
                new XElement("_vencimiento", Soap.Text(t.Item, "vencimiento")))));
    }

    /// <summary>getTransaccionesWS of the product service: the transactions the caller sent,
    /// received or informed, filtered by every criterion the request gives (0 or empty: any).</summary>
    static XElement ListaProducto(Agente ag, XElement op)
    {
        bool Es(string campo, string valor) => Soap.Text(op, campo) is "" or "0" || Soap.Text(op, campo) == valor;
        var lista = Transacciones.Values.Where(t => (t.Origen == ag.Gln || t.Destino == ag.Gln || t.Informador == ag.Gln)
                && Es("idTransaccion", t.Id.ToString()) && Es("glnAgenteOrigen", t.Origen) && Es("glnAgenteDestino", t.Destino)
                && Es("glnAgenteInformador", t.Informador) && Es("gtin", Soap.Text(t.Item, "gtin")) && Es("lote", Soap.Text(t.Item, "lote"))
                && Es("serie", Soap.Text(t.Item, "numero_serial")) && Es("idEvento", t.Evento.ToString())
                && Es("idEstadoTransaccion", t.Estado.ToString()) && Es("remito", Soap.Text(t.Item, "n_remito"))
                && Es("factura", Soap.Text(t.Item, "n_factura")))
            .OrderBy(t => t.Id).ToList();
        return new XElement("return",
            new XElement("cantPaginas", lista.Count == 0 ? 0 : 1),
            new XElement("hay_error", "false"),
            lista.Select(t => new XElement("list",
                new XElement("descEstado", Estados[t.Estado]),
                new XElement("descProducto", Nombre(Soap.Text(t.Item, "gtin"))),
                new XElement("glnDestino", t.Destino),
                new XElement("glnOrigen", t.Origen),
                new XElement("gtin", Soap.Text(t.Item, "gtin")),
                new XElement("idEstado", t.Estado),
                new XElement("idTransaccion", t.Id),
                new XElement("idTransaccionGlobal", t.Global),
                new XElement("lote", Soap.Text(t.Item, "lote")),
                new XElement("nombre", Nombre(Soap.Text(t.Item, "gtin"))),
                new XElement("nroFactura", Soap.Text(t.Item, "n_factura")),
                new XElement("nroRemito", Soap.Text(t.Item, "n_remito")),
                new XElement("nroSerial", Soap.Text(t.Item, "numero_serial")),
                new XElement("razonSocialDestino", Razon(t.Destino)),
                new XElement("razonSocialInformador", Razon(t.Informador)),
                new XElement("razonSocialOrigen", Razon(t.Origen)),
                new XElement("vencimiento", Soap.Text(t.Item, "vencimiento")),
                new XElement("dEvento", Evento(t.Evento)),
                new XElement("fEvento", Soap.Text(t.Item, "f_evento")),
                new XElement("fTransaccion", t.Alta.ToString("dd/MM/yyyy HH:mm", CultureInfo.InvariantCulture)),
                new XElement("hEvento", Soap.Text(t.Item, "h_evento")))));
    }

    /// <summary>Agents of trazabilidad.json that match the request's GLN, CUIT, name (part of the
    /// business name), province and agent type (empty or 0: any), with the fields of the catalogue.</summary>
    internal static IEnumerable<Agente> Buscar(string gln, string cuit, string nombre, string provincia, string tipo, string localidad = "") =>
        Agentes().Where(a => (gln == "" || a.Gln == gln) && (cuit == "" || a.Cuit == cuit)
            && (nombre == "" || a.RazonSocial.Contains(nombre, StringComparison.OrdinalIgnoreCase))
            && (provincia is "" or "0" || a.Datos.GetProperty("idProvincia").GetString() == provincia)
            && (tipo is "" or "0" || a.Datos.GetProperty("idTipoAgente").GetString() == tipo)
            && (localidad is "" or "0" || a.Datos.GetProperty("idLocalidad").GetString() == localidad));

    internal static IEnumerable<XElement> CamposAgente(Agente a) =>
        [new XElement("codigo_postal", a.Datos.GetProperty("codigoPostal").GetString()), new XElement("cuit", a.Cuit),
         new XElement("direccion", a.Datos.GetProperty("direccion").GetString()), new XElement("gln", a.Gln),
         new XElement("id_localidad", a.Datos.GetProperty("idLocalidad").GetString()), new XElement("id_provincia", a.Datos.GetProperty("idProvincia").GetString()),
         new XElement("id_tipo_agente", a.Datos.GetProperty("idTipoAgente").GetString()), new XElement("nombre_localidad", a.Datos.GetProperty("localidad").GetString()),
         new XElement("nombre_provincia", a.Datos.GetProperty("provincia").GetString()), new XElement("nombre_tipo_agente", a.Datos.GetProperty("tipoAgente").GetString()),
         new XElement("numero", a.Datos.GetProperty("numero").GetString()), new XElement("razon_social", a.RazonSocial)];

    static XElement Catalogo(XElement op)
    {
        var lista = Buscar(Soap.Text(op, "gln"), Soap.Text(op, "cuit"), Soap.Text(op, "descripcion"), Soap.Text(op, "idProvincia"), Soap.Text(op, "idTipoAgente")).ToList();
        return new XElement("return",
            new XElement("cantPaginas", lista.Count == 0 ? 0 : 1),
            new XElement("hay_error", "false"),
            lista.Select(a => new XElement("lstAgentes", CamposAgente(a))));
    }
}
