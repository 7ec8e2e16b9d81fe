// Stand-in for PAMI's chemical precursor traceability service (trazamed.WebServiceSDRN, namespace
// http://business.WebServiceSDRN.inssjp.com/, SOAP 1.1 wrapped, children unqualified) that pami's
// pq* jobs reach through the WCF client of 001_WSAFIPFE/src/sPamiTest (pamiTest in pami.pqClientes.vb):
// saveTransacciones, sendCancelaTransac, getOperadores, getCatalogoElectronicoByGLN and
// getCatalogoElectronicoByGTIN. The header's WS-Security user and the body's agent are checked as in
// Trazabilidad.cs (getOperadores carries no agent). Saved movements are kept in memory, each with a
// transaction id; the registry of operators, the products with their substances and the events come
// from the "sdrn" part of stubs/data/trazabilidad.json.
using System.Globalization;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

public sealed class TrazabilidadSdrn : IStandInService
{
    static readonly XNamespace N = "http://business.WebServiceSDRN.inssjp.com/";
    sealed record Movimiento(long Id, XElement Item, string Informador) { public int Estado = Trazabilidad.Informada; }
    static readonly Dictionary<long, Movimiento> Movimientos = new();
    static long ultimoId = 7_000_000;

    public IEnumerable<string> Paths => ["/trazamed.WebServiceSDRN"];

    static JsonElement Sdrn => Trazabilidad.Data.GetProperty("sdrn");

    public async Task<IResult> Handle(HttpRequest request, StandInData d)
    {
        var (op, fault) = await Trazabilidad.Abrir(request, d, "sdrn");
        if (op == null) return fault!;
        string name = op.Name.LocalName;
        if (op.Name.Namespace != N) return Soap.Fault(false, true, $"Operacion desconocida: {op.Name}");
        var (usr, pass) = name is "saveTransacciones" or "sendCancelaTransac" ? (Soap.Text(op, "arg1"), Soap.Text(op, "arg2"))
            : (Soap.Text(op, "arg0"), Soap.Text(op, "arg1"));
        var agente = Trazabilidad.Agentes().FirstOrDefault(a => a.Usuario == usr && a.Clave == pass);
        XElement? result;
        lock (Trazabilidad.Gate)
        {
            result = name == "getOperadores" ? Operadores(op)
                : agente == null ? Trazabilidad.Resultado(null, [("3004", "Usuario o contrasena del agente invalidos")])
                : name switch
                {
                    "saveTransacciones" => Guardar(agente, op.Elements().Where(e => e.Name.LocalName == "arg0").ToList()),
                    "sendCancelaTransac" => Anular(agente, Soap.Text(op, "arg0")),
                    "getCatalogoElectronicoByGLN" => Lista(Trazabilidad.Buscar(Soap.Text(op, "arg2"), Soap.Text(op, "arg3"), Soap.Text(op, "arg4"),
                        Soap.Text(op, "arg5"), Soap.Text(op, "arg6"), Soap.Text(op, "arg7"))
                        .Select(a => new XElement("list", Trazabilidad.CamposAgente(a).Append(new XElement("rnpq", Rnpq(a.Cuit)))))),
                    "getCatalogoElectronicoByGTIN" => Lista(Productos(Soap.Text(op, "arg2"), Soap.Text(op, "arg3"), Soap.Text(op, "arg4"), Soap.Text(op, "arg5"))),
                    _ => null,
                };
        }
        if (result == null) return Soap.Fault(false, true, $"Operacion desconocida: {name}");
        Log.Line($"sdrn {name} -> {(Soap.Text(result, "resultado") == "false" ? "errores " + string.Join(",", result.Descendants("_c_error").Select(e => e.Value)) : "ok " + Soap.Text(result, "codigoTransaccion"))}");
        return Soap.Reply(false, new XElement(N + (name + "Response"), result));
    }

    static string Rnpq(string cuit) => Sdrn.GetProperty("operadores").EnumerateArray()
        .FirstOrDefault(o => o.GetProperty("cuit").GetString() == cuit) is { ValueKind: JsonValueKind.Object } o ? o.GetProperty("rnpq").GetString()! : "";

    static XElement Guardar(Trazabilidad.Agente ag, List<XElement> items)
    {
        var errs = new List<(string, string)>();
        var eventos = Sdrn.GetProperty("eventos").EnumerateArray().ToList();
        if (items.Count == 0) errs.Add(("3001", "No se informaron movimientos"));
        if (Rnpq(ag.Cuit) == "") errs.Add(("3030", $"El agente {ag.Cuit} no esta inscripto en el registro de precursores"));
        foreach (var (it, i) in items.Select((x, i) => (x, i + 1)))
        {
            string origen = Soap.Text(it, "gln_origen"), destino = Soap.Text(it, "gln_destino");
            if (origen != ag.Gln) errs.Add(("3010", $"Item {i}: el GLN origen {origen} no corresponde al agente {ag.Gln}"));
            if (!Sdrn.GetProperty("productos").EnumerateArray().Any(p => p.GetProperty("codigo").GetString() == Soap.Text(it, "cod_producto")))
                errs.Add(("3011", $"Item {i}: producto {Soap.Text(it, "cod_producto")} inexistente"));
            if (!int.TryParse(Soap.Text(it, "id_evento"), out var ev) || !eventos.Any(e => e.GetProperty("id").GetInt32() == ev))
                errs.Add(("3012", $"Item {i}: evento {Soap.Text(it, "id_evento")} inexistente"));
            else if (eventos.First(e => e.GetProperty("id").GetInt32() == ev).GetProperty("destino").GetBoolean()
                     && !Trazabilidad.Agentes().Any(a => a.Gln == destino))
                errs.Add(("3013", $"Item {i}: el GLN destino {destino} no corresponde a un agente"));
            if (!Trazabilidad.Fecha(Soap.Text(it, "f_operacion"))) errs.Add(("3014", $"Item {i}: fecha de operacion invalida"));
            // pqEnviarTransaccion sends no quantity (it never marks n_cantidad as given): only a given one is checked.
            if (Soap.Text(it, "n_cantidad") is var c && c != "" && (!decimal.TryParse(c, NumberStyles.Number, CultureInfo.InvariantCulture, out var cantidad) || cantidad <= 0))
                errs.Add(("3018", $"Item {i}: cantidad invalida"));
        }
        if (errs.Count > 0) return Trazabilidad.Resultado(null, errs);
        long global = ++Trazabilidad.ultimoGlobal;
        foreach (var it in items)
        {
            var m = new Movimiento(++ultimoId, new XElement(it), ag.Gln);
            Movimientos[m.Id] = m;
        }
        return Trazabilidad.Resultado(global.ToString(), errs);
    }

    static XElement Anular(Trazabilidad.Agente ag, string id)
    {
        var errs = new List<(string, string)>();
        if (!long.TryParse(id, out var n) || !Movimientos.TryGetValue(n, out var m)) errs.Add(("3020", $"La transaccion {id} no existe"));
        else if (m.Informador != ag.Gln) errs.Add(("3023", $"El agente {ag.Gln} no puede anular la transaccion {id}"));
        else if (m.Estado == Trazabilidad.Anulada) errs.Add(("3022", $"La transaccion {id} ya esta ANULADA"));
        else m.Estado = Trazabilidad.Anulada;
        return Trazabilidad.Resultado(errs.Count == 0 ? (++Trazabilidad.ultimoGlobal).ToString() : null, errs);
    }

    static XElement Lista(IEnumerable<XElement> items)
    {
        var lista = items.ToList();
        return new XElement("return", new XElement("cantPaginas", lista.Count == 0 ? 0 : 1), new XElement("hay_error", "false"), lista);
    }

    /// <summary>Products whose code is the GTIN given (either of the two), whose description holds
    /// the text given and that the agent of the CUIT given produces.</summary>
    static IEnumerable<XElement> Productos(string cuit, string gtin, string descripcion, string gtin2)
    {
        var gln = cuit == "" ? null : Trazabilidad.Agentes().FirstOrDefault(a => a.Cuit == cuit)?.Gln ?? "-";
        return Sdrn.GetProperty("productos").EnumerateArray()
            .Where(p => (gtin == "" && gtin2 == "" || p.GetProperty("codigo").GetString() == gtin || p.GetProperty("codigo").GetString() == gtin2)
                && (descripcion == "" || p.GetProperty("descripcion").GetString()!.Contains(descripcion, StringComparison.OrdinalIgnoreCase))
                && (gln == null || p.GetProperty("gln").GetString() == gln))
            .Select(p => new XElement("list",
                new XElement("codigo_producto", p.GetProperty("codigo").GetString()),
                new XElement("descripcion", p.GetProperty("descripcion").GetString()),
                new XElement("fecha_alta", p.GetProperty("alta").GetString()),
                new XElement("gln", p.GetProperty("gln").GetString()),
                new XElement("sustancias", p.GetProperty("sustancias").EnumerateArray().Select(s => new XElement("sustancia",
                    new XElement("c_sustancia", s.GetProperty("codigo").GetString()), new XElement("d_sustancia", s.GetProperty("nombre").GetString()),
                    new XElement("porcentaje", s.GetProperty("porcentaje").GetString())))),
                new XElement("unidad_de_medida", p.GetProperty("unidad").GetString())));
    }

    /// <summary>The registry of operators, filtered by business name (part), CUIT and registry
    /// number; arg3 is the page (from 1) and arg4 the operators a page (0: all on one page).</summary>
    static XElement Operadores(XElement op)
    {
        string nombre = Soap.Text(op, "arg0"), cuit = Soap.Text(op, "arg1"), rnpq = Soap.Text(op, "arg2");
        int.TryParse(Soap.Text(op, "arg3"), out var pagina);
        int.TryParse(Soap.Text(op, "arg4"), out var porPagina);
        var lista = Sdrn.GetProperty("operadores").EnumerateArray()
            .Where(o => (nombre == "" || o.GetProperty("razonSocial").GetString()!.Contains(nombre, StringComparison.OrdinalIgnoreCase))
                && (cuit == "" || o.GetProperty("cuit").GetString() == cuit) && (rnpq == "" || o.GetProperty("rnpq").GetString() == rnpq)).ToList();
        int paginas = porPagina <= 0 ? (lista.Count == 0 ? 0 : 1) : (lista.Count + porPagina - 1) / porPagina;
        if (porPagina > 0) lista = lista.Skip((Math.Max(pagina, 1) - 1) * porPagina).Take(porPagina).ToList();
        return new XElement("return",
            new XElement("cantPaginas", paginas),
            new XElement("hayError", "false"),
            lista.Select(o => new XElement("operadores",
                new XElement("cuit", o.GetProperty("cuit").GetString()),
                new XElement("estadoDescripcion", o.GetProperty("estado").GetString()),
                new XElement("fechaVigencia", o.GetProperty("vigencia").GetString()),
                new XElement("incripto", o.GetProperty("inscripto").GetInt32()),
                new XElement("razonSocial", o.GetProperty("razonSocial").GetString()),
                new XElement("rnpq", o.GetProperty("rnpq").GetString()))));
    }
}
