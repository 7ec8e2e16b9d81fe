// Stand-in for the tax authority's shipping-note services for meat (wsremcarne, RemCarneService),
// flour (wsremharina, RemHarinaService) and sugar (wsremazucar, RemAzucarService): the operations
// the proxies 001_WSAFIPFE/src/rcAFIPTest, rhAFIPTest and raAFIPTest call in test mode. All three:
// generarRemito, emitirRemito, consultarRemito, consultarEstadosRemito, consultarPuntosEmision,
// consultarCodigosDomicilio, consultarTiposComprobante, consultarTiposContingencia,
// informarContingencia. Meat and flour: consultarUltimoRemitoEmitido, autorizarRemito,
// anularRemito, registrarRecepcion, modificarViaje, consultarReceptoresValidos, consultarTiposEstado,
// consultarRemitosEmisor, consultarRemitosAutorizador, consultarRemitosReceptor. Meat only:
// generarRemitoImporte, generarRemitoRecNoCateg, consultarRemitoImporte, consultarGruposCarne,
// consultarTiposCarne, consultarTiposCategoriaEmisor, consultarTiposCategoriaReceptor. Flour only:
// registrarReingreso, consultarTiposMercaderia, consultarUnidadesVenta, consultarTiposEmbalaje.
// Sugar only: autorizarRemitoTitular, confirmarRecepcionMercaderia, confirmarExportacionMercaderia,
// convalidarEmisor, corregirConvalidacionEmisor, modificarConductor, consultarPaises,
// consultarAduanas, consultarTiposTitular, consultarTiposMercaderia, consultarUnidadesMedida,
// consultarTiposEmbalaje. The three share one flow and differ in namespace, path, login service
// name and the shape of their answers. A note is generated (PENDIENTE_EMISION, or
// PENDIENTE_AUTORIZACION while a holder or depositary other than the issuer must authorize it),
// emitted (EMITIDO, with number and authorization code), then cancelled (ANULADO) by its issuer or
// received by its receiver (ACEPTADO, ACEPTADO_PARCIAL, RECHAZADO); each change is kept in the
// note's history. Each call's authRequest (or, for the two sugar lists that take them so, its own
// token, sign and cuitRepresentada) must carry a token and sign issued by the stand-in login
// service for that service and the CUIT of that certificate. Notes, codes and numbers come from
// this process's own state; the lists from stubs/data/remitos.json.
using System.Globalization;
using System.Security.Cryptography;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

/// <summary>
/// Answers the three shipping-note services from one handler. It reads the SOAP operation, checks
/// the login ticket, and then dispatches on the operation name to generation, emission, changes of
/// state or queries, with every read and write of notes taken under one lock. Notes, the numbering
/// per issuer, type and point of issue, and the next note code are kept only in static fields of
/// this process. In this stub they therefore start empty and are lost when the process stops,
/// unlike the tax authority's services, which keep issued notes between sessions.
/// </summary>
public sealed class Remitos : IStandInService
{
    enum Kind { Carne, Harina, Azucar }

    sealed record Service(Kind Kind, string Name, XNamespace Ns, string Path);

    static readonly Service[] Services =
    [
        new(Kind.Carne, "wsremcarne", "http://ar.gob.afip.wsremcarne/RemCarneService/", "/wsremcarne/RemCarneService"),
        new(Kind.Harina, "wsremharina", "http://ar.gob.afip.wsremharina/RemHarinaService/", "/wsremharina/RemHarinaService"),
        new(Kind.Azucar, "wsremazucar", "http://ar.gob.afip.wsremazucar/RemAzucarService/", "/wsremazucar/RemAzucarService"),
    ];

    const string PendienteEmision = "PENDIENTE_EMISION", PendienteAutorizacion = "PENDIENTE_AUTORIZACION",
        NoAutorizado = "NO_AUTORIZADO", Emitido = "EMITIDO", Anulado = "ANULADO", Aceptado = "ACEPTADO",
        AceptadoParcial = "ACEPTADO_PARCIAL", Rechazado = "RECHAZADO", RechazoConvalidado = "RECHAZO_CONVALIDADO",
        RechazoNoConvalidado = "RECHAZO_NO_CONVALIDADO", Reingresado = "REINGRESADO";

    sealed class Note
    {
        public required long Cod { get; init; }
        public required long Cuit { get; init; }
        public required long IdReq { get; init; }
        public required int Tipo { get; init; }
        public required int PtoEmision { get; init; }
        public required XElement Remito { get; set; }
        public string Estado { get; private set; } = PendienteEmision;
        /// <summary>Holder, depositary and receiver the note names (0 when it names none).</summary>
        public long Titular, Depositario, Receptor;
        /// <summary>TIT or DEP when that party, not being the issuer, must authorize the note; PE, AU or RE.</summary>
        public string Rol = "", Autorizacion = "";
        public DateTime FechaOper { get; private set; }
        public List<(string Estado, DateTime Fecha, long Cuit)> Historial { get; } = [];
        public long Autorizante => Rol == "TIT" ? Titular : Rol == "DEP" ? Depositario : 0;

        public void Move(string estado, long cuit)
        {
            Estado = estado;
            FechaOper = DateTime.Now;
            Historial.Add((estado, FechaOper, cuit));
        }
        public long Nro { get; set; }
        public long CodAutorizacion { get; set; }
        public DateTime FechaEmision { get; set; }
        public DateTime FechaVencimiento { get; set; }
    }

    static readonly object Gate = new();
    static readonly Dictionary<Kind, List<Note>> Notes = Services.ToDictionary(s => s.Kind, _ => new List<Note>());
    static readonly Dictionary<(Kind, long Cuit, int Tipo, int Pto), long> Last = new();
    static long nextCod = 100000;
    static JsonElement? tables;

    public IEnumerable<string> Paths => Services.Select(s => s.Path);

    public async Task<IResult> Handle(HttpRequest request, StandInData data)
    {
        var svc = Services.First(s => string.Equals(s.Path, request.Path.Value, StringComparison.OrdinalIgnoreCase));
        var q = await Soap.Read(request);
        if (q == null) return Soap.Fault(false, true, "Unable to read the SOAP request");
        var op = q.Operation;
        string name = op.Name.LocalName;
        if (name.EndsWith("Request", StringComparison.Ordinal)) name = name[..^"Request".Length];
        // corregirConvalidacionEmisor's request is written with a capital letter.
        name = char.ToLowerInvariant(name[0]) + name[1..];
        if (op.Name.Namespace != svc.Ns)
            return Soap.Fault(q.Is12, true, $"Unexpected element {op.Name}");
        lock (Gate) tables ??= JsonDocument.Parse(File.ReadAllText(Path.Combine(data.Folder, "remitos.json"))).RootElement.Clone();
        var table = tables.Value.GetProperty(svc.Name);

        // The dummy check in this stub answers OK for the application, authentication and database
        // servers without looking at anything, whereas the real service reports the actual state
        // of each server.
        if (name == "dummy")
            return Reply(q.Is12, svc, "dummyResponse", null,
                E("dummyReturn", E("appserver", "OK"), E("authserver", "OK"), E("dbserver", "OK")));

        // Two sugar lists take token, sign and cuitRepresentada as parameters of their own.
        var (cuit, error) = CheckAuth(svc, Soap.Child(op, "authRequest") ?? op);
        if (error != null)
        {
            Log.Line($"{svc.Name} {name} -> fault {error}");
            return Soap.Fault(q.Is12, true, error);
        }

        bool azucar = svc.Kind == Kind.Azucar;
        // Flour answers every change to a note with operacionReturn.
        string Ret(string meat) => svc.Kind == Kind.Harina ? "operacionReturn" : meat;
        var sugar = Soap.Child(op, name);
        (string Return, object?[] Content)? answer = name switch
        {
            "generarRemito" => ("generarRemitoReturn", Generar(svc, table, op, cuit)),
            "generarRemitoImporte" or "generarRemitoRecNoCateg" when svc.Kind == Kind.Carne =>
                ("generarRemitoReturn", Generar(svc, table, op, cuit)),
            "emitirRemito" => ("emitirRemitoReturn", Emitir(svc, table, op, cuit)),
            "consultarRemito" => ("consultarRemitoReturn", Consultar(svc, op, cuit)),
            "consultarRemitoImporte" when svc.Kind == Kind.Carne => ("consultarRemitoImporteReturn", Consultar(svc, op, cuit)),
            "consultarUltimoRemitoEmitido" when !azucar => ("consultarUltimoRemitoReturn", Ultimo(svc, op, cuit)),
            "consultarTiposComprobante" => (svc.Kind == Kind.Harina ? "codigoDescripcionReturn" : "consultarTiposComprobanteReturn",
                TiposComprobante(svc, table)),
            "consultarEstadosRemito" => (svc.Kind switch
            {
                Kind.Carne => "estadosRemitosReturn",
                Kind.Harina => "estadosRemitoReturn",
                _ => "consultarEstadosRemitoReturn",
            }, Estados(svc, op, cuit)),
            "consultarReceptoresValidos" when !azucar => ("consultarReceptoresValidosReturn", ReceptoresValidos(op)),
            "consultarRemitosEmisor" when !azucar => ("consultarRemitosReturn", Listar(svc, table, op, n =>
                n.Cuit == cuit && (Int(op, svc.Kind == Kind.Carne ? "puntoEmision" : "ptoEmision") is int pto && (pto == 0 || n.PtoEmision == pto))
                && (!Given(op, "tipoComprobante") || n.Tipo == Int(op, "tipoComprobante"))
                && (Soap.Text(op, "estado") == "" || n.Estado == Soap.Text(op, "estado")))),
            "consultarRemitosAutorizador" when !azucar => ("consultarRemitosReturn", Listar(svc, table, op, n =>
                n.Autorizante == cuit && n.Rol == Soap.Text(op, "rolAutorizador") && n.Autorizacion == Soap.Text(op, "estadoAutorizacion")
                && (!Given(op, "cuitEmisor") || n.Cuit == Long(op, "cuitEmisor")))),
            "consultarRemitosReceptor" when !azucar => ("consultarRemitosReturn", Listar(svc, table, op, n =>
                n.Receptor == cuit && Recepcion(n) == Soap.Text(op, "estadoRecepcion")
                && (!Given(op, "cuitEmisor") || n.Cuit == Long(op, "cuitEmisor")))),
            "anularRemito" when !azucar => (Ret("anularRemitoReturn"), Act(svc, Long(op, "codRemito"), n => Anular(n, cuit))),
            "autorizarRemito" when !azucar => (Ret("autorizarRemitoReturn"),
                Act(svc, Long(op, "codRemito"), n => Autorizar(n, cuit, Soap.Text(op, "estado") == "A"))),
            "autorizarRemitoTitular" when azucar => ("autorizarRemitoReturn",
                Act(svc, Long(sugar, "codigoRemito"), n => Autorizar(n, cuit, Soap.Text(sugar, "autorizar") == "S"))),
            "registrarRecepcion" when svc.Kind == Kind.Carne => ("registrarRecepcionReturn", Act(svc, Long(op, "codRemito"),
                n => RecepcionCarne(table, n, op, cuit))),
            "registrarRecepcion" => ("operacionReturn", Act(svc, Long(op, "codRemito"),
                n => Recibir(n, cuit, Soap.Text(op, "aceptado") == "S", op, "pesoNetoKG", "pesoNetoRecKg"))),
            "confirmarRecepcionMercaderia" when azucar => ("confirmarRecepcionMercaderiaReturn", Act(svc, Long(op, "codigoRemito"),
                n => Recibir(n, cuit, Soap.Text(op, "aceptaRecepcion") == "S", op, "cantidad", "cantidadRecibida"))),
            "confirmarExportacionMercaderia" when azucar => ("confirmarRecepcionMercaderiaReturn", Act(svc, Long(op, "codigoRemito"),
                n => Exportar(n, cuit, op))),
            "convalidarEmisor" when azucar => ("convalidarEmisorReturn", Act(svc, Long(Soap.Child(op, "convalidaRechazoReceptor"), "codigoRemito"),
                n => Convalidar(n, cuit, Soap.Text(Soap.Child(op, "convalidaRechazoReceptor"), "convalida") == "S"))),
            "corregirConvalidacionEmisor" when azucar => ("convalidarEmisorReturn", Act(svc, Long(op, "codRemito"),
                n => Corregir(n, cuit))),
            "registrarReingreso" when svc.Kind == Kind.Harina => ("operacionReturn", Act(svc, Long(op, "codRemito"),
                n => Reingresar(n, cuit))),
            "modificarViaje" when !azucar => (Ret("modificarViajeReturn"), Act(svc, Long(op, "codRemito"),
                n => ModificarViaje(svc, n, cuit, op))),
            "modificarConductor" when azucar => ("modificarConductorReturn", Act(svc, Long(sugar, "codRemito"),
                n => ModificarConductor(n, cuit, sugar))),
            "informarContingencia" => (Ret("informarContingenciaReturn"), Act(svc, Long(azucar ? sugar : op, azucar ? "codigoRemito" : "codRemito"),
                n => Contingencia(svc, table, n, cuit, azucar ? sugar : Soap.Child(op, "contingencia")))),
            _ when table.TryGetProperty(name, out var rows) => Lista(svc, name, op, rows),
            _ => null,
        };
        if (answer == null)
            return Soap.Fault(q.Is12, true, $"Operacion no soportada: {name}");
        Log.Line($"{svc.Name} {name} cuit {cuit} -> {Summary(answer.Value.Content)}");
        string response = name == "generarRemitoRecNoCateg" ? "GenerarRemitoRecNoCategResponse" : name + "Response";
        return Reply(q.Is12, svc, response, answer.Value.Return, answer.Value.Content);
    }

    static IResult Reply(bool is12, Service svc, string response, string? returnName, params object?[] content) =>
        Soap.Reply(is12, new XElement(svc.Ns + response, returnName == null ? content : E(returnName, content)));

    /// <summary>An unqualified element, as the services' types write their members.</summary>
    static XElement E(string name, params object?[] content) => new(name, content);

    static string Summary(object?[] content)
    {
        var xs = content.OfType<XElement>().ToList();
        var err = xs.FirstOrDefault(x => x.Name.LocalName == "arrayErrores");
        if (err != null) return "errores " + string.Join(",", err.Descendants("codigo").Select(c => c.Value));
        return string.Join(" ", xs.Select(x => x.Name.LocalName));
    }

    /// <summary>Token and sign issued for this service, and the CUIT they represent.</summary>
    static (long Cuit, string? Error) CheckAuth(Service svc, XElement? auth)
    {
        string token = Soap.Text(auth, "token"), sign = Soap.Text(auth, "sign");
        if (token == "" || sign == "") return (0, "Token y sign son obligatorios");
        var t = Wsaa.Find(token, sign);
        if (t == null) return (0, "Token o sign invalidos");
        if (t.Expires <= DateTimeOffset.Now) return (0, "El token ha expirado");
        if (t.Service != svc.Name) return (0, $"El token no fue emitido para el servicio {svc.Name}");
        if (Long(auth, "cuitRepresentada") != t.Cuit) return (0, "La CUIT representada no esta incluida en el token");
        return (t.Cuit, null);
    }

    static long Long(XElement? p, string name) =>
        long.TryParse(Soap.Text(p, name), NumberStyles.Integer, CultureInfo.InvariantCulture, out var v) ? v : 0;

    static int Int(XElement? p, string name) => (int)Long(p, name);

    static bool Given(XElement? p, string name) => Soap.Child(p, name) != null;

    /// <summary>rc and rh take codigo as a short, ra as a long; both read a number.</summary>
    static XElement Errores(int code, string message) =>
        E("arrayErrores", E("codigoDescripcion", E("codigo", code), E("descripcion", message)));

    /// <summary>A refusal; answers whose type has no resultado ignore that element.</summary>
    static object?[] Error(int code, string message) => [E("resultado", "R"), Errores(code, message)];

    /// <summary>A copy with no namespaces and no attributes.</summary>
    static XElement Plain(XElement e) =>
        new(e.Name.LocalName,
            e.Nodes().Select<XNode, object?>(n => n is XElement c ? Plain(c) : n is XText t ? new XText(t.Value) : null));

    static bool ParseDate(string s, out DateTime d)
    {
        // xsd:date, perhaps with a zone offset after the day; the day written is the one meant.
        return DateTime.TryParseExact(s.Length >= 10 ? s[..10] : s, "yyyy-MM-dd", CultureInfo.InvariantCulture,
            DateTimeStyles.None, out d);
    }

    /// <summary>The three services write their dates as xsd:date.</summary>
    static string DateText(Service svc, DateTime d) => d.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture);

    static IEnumerable<JsonElement> Tipos(JsonElement table) => table.GetProperty("tiposComprobante").EnumerateArray();

    static object?[] TiposComprobante(Service svc, JsonElement table)
    {
        var items = Tipos(table).Select(t => E("codigoDescripcion",
            E("codigo", t.GetProperty("codigo").GetInt32()), E("descripcion", t.GetProperty("descripcion").GetString())));
        return [E(svc.Kind == Kind.Harina ? "arrayCodigoDescripcion" : "arrayTiposComprobante", items)];
    }

    // ---- generarRemito ----------------------------------------------------------------------

    static object?[] Generar(Service svc, JsonElement table, XElement op, long cuit)
    {
        var remito = Soap.Child(op, "remito");
        string idName = svc.Kind == Kind.Carne ? "idReq" : "idReqCliente";
        long idReq = Long(op, idName);
        if (remito == null) return Error(100, "El remito es obligatorio");
        remito = Plain(remito);

        int tipo = svc.Kind switch
        {
            // generarRemitoRecNoCateg's note names no voucher type: the service's own.
            Kind.Carne when Given(remito, "tipoComprobante") => Int(remito, "tipoComprobante"),
            Kind.Harina => Int(remito, "tipoCmp"),
            _ => Tipos(table).First().GetProperty("codigo").GetInt32(),
        };
        int pto = Int(remito, "puntoEmision");
        var mercaderias = Soap.Child(remito, svc.Kind == Kind.Harina ? "arrayMercaderia" : "arrayMercaderias")?.Elements().ToList() ?? [];

        if (!Tipos(table).Any(t => t.GetProperty("codigo").GetInt32() == tipo))
            return Error(101, $"El tipo de comprobante {tipo} no es valido. Consultar consultarTiposComprobante.");
        if (pto < 1 || pto > 99999)
            return Error(102, "El punto de emision debe estar entre 1 y 99999");
        if (mercaderias.Count == 0)
            return Error(103, "El remito debe informar al menos una mercaderia");
        for (int i = 0; i < mercaderias.Count; i++)
            if (Int(mercaderias[i], "orden") != i + 1)
                return Error(104, "Las mercaderias deben numerarse en orden correlativo desde 1");

        lock (Gate)
        {
            var notes = Notes[svc.Kind];
            if (idReq != 0 && notes.Any(n => n.Cuit == cuit && n.IdReq == idReq))
                return Error(105, $"El identificador de pedido {idReq} ya fue utilizado");
            var note = new Note
            {
                Cod = ++nextCod, Cuit = cuit, IdReq = idReq, Tipo = tipo, PtoEmision = pto, Remito = remito,
                Titular = Party(remito, "cuitTitularMercaderia", "cuitTitular"), Depositario = Party(remito, "cuitDepositario"),
                Receptor = Party(remito, "cuitReceptor"),
            };
            // A holder, or else a depositary, other than the issuer authorizes the note before it is emitted.
            note.Rol = note.Titular != 0 && note.Titular != cuit ? "TIT" : note.Depositario != 0 && note.Depositario != cuit ? "DEP" : "";
            if (note.Rol != "") note.Autorizacion = "PE";
            note.Move(note.Rol == "" ? PendienteEmision : PendienteAutorizacion, cuit);
            notes.Add(note);
            return Result(svc, note);
        }
    }

    // ---- emitirRemito -----------------------------------------------------------------------

    static object?[] Emitir(Service svc, JsonElement table, XElement op, long cuit)
    {
        long cod;
        XElement? viaje = null;
        string fecha;
        if (svc.Kind == Kind.Azucar)
        {
            var req = Soap.Child(op, "emitirRemito");
            cod = Long(req, "codigoRemito");
            fecha = Soap.Text(req, "fechaInicioViaje");
        }
        else
        {
            cod = Long(op, "codRemito");
            viaje = Soap.Child(op, "viaje");
            if (viaje == null) return Error(110, "Los datos del viaje son obligatorios para emitir el remito");
            viaje = Plain(viaje);
            fecha = Soap.Text(viaje, "fechaInicioViaje");
        }
        if (!ParseDate(fecha, out var inicio))
            return Error(111, "La fecha de inicio del viaje es obligatoria");
        if (inicio < DateTime.Today)
            return Error(112, "La fecha de inicio del viaje no puede ser anterior a la fecha actual");

        lock (Gate)
        {
            var note = Notes[svc.Kind].FirstOrDefault(n => n.Cod == cod && n.Cuit == cuit);
            if (note == null) return Error(113, $"No existe el remito {cod} para la CUIT {cuit}");
            if (note.Estado != PendienteEmision)
                return Error(114, $"El remito {cod} esta en estado {note.Estado}; solo puede emitirse en estado {PendienteEmision}");
            if (viaje != null)
            {
                note.Remito.Element("viaje")?.Remove();
                note.Remito.Add(viaje);
            }
            var key = (svc.Kind, cuit, note.Tipo, note.PtoEmision);
            Last.TryGetValue(key, out long last);
            Last[key] = note.Nro = last + 1;
            note.CodAutorizacion = NewCode();
            note.FechaEmision = DateTime.Now;
            note.FechaVencimiento = inicio.AddDays(table.GetProperty("diasVigencia").GetInt32());
            note.Move(Emitido, cuit);
            return Result(svc, note);
        }
    }

    static long NewCode() =>
        RandomNumberGenerator.GetInt32(1, 10) * 10_000_000_000_000L
        + RandomNumberGenerator.GetInt32(0, 1_000_000) * 10_000_000L
        + RandomNumberGenerator.GetInt32(0, 10_000_000);

    /// <summary>What generarRemito and emitirRemito answer for a note.</summary>
    static object?[] Result(Service svc, Note n) => svc.Kind switch
    {
        Kind.Carne => [E("codRemito", n.Cod), E("resultado", "A"), n.Nro > 0 ? DatosEmision(svc, n, "datosEmision") : null],
        Kind.Harina => [Output(svc, n), E("resultado", "A")],
        _ => [E("resultado", "A"), E("remitoDatosAutorizacion", E("codigoRemito", n.Cod),
                n.Nro > 0 ? new object[] { E("nroComprobante", n.Nro), E("idTipoComprobante", n.Tipo),
                    E("codigoAutorizacion", n.CodAutorizacion), E("fechaEmision", DateText(svc, n.FechaEmision)),
                    E("fechaVencimiento", DateText(svc, n.FechaVencimiento)) } : null,
                E("estado", n.Estado))],
    };

    static XElement DatosEmision(Service svc, Note n, string name) =>
        E(name, E("nroRemito", n.Nro), E("codAutorizacion", n.CodAutorizacion),
            E("fechaEmision", DateText(svc, n.FechaEmision)), E("fechaVencimiento", DateText(svc, n.FechaVencimiento)));

    /// <summary>The note as a query answers it: rc RemitoType, rh RemitoOutputType, ra RemitoOutputType.</summary>
    static XElement Output(Service svc, Note n)
    {
        switch (svc.Kind)
        {
            case Kind.Carne:
                return E("remito", E("codRemito", n.Cod), n.Remito.Elements().Where(x => x.Name.LocalName != "codRemito").Select(Plain),
                    E("estado", n.Estado), n.Nro > 0 ? DatosEmision(svc, n, "datosEmision") : null);
            case Kind.Harina:
                return E("remitoOutput", E("codRemito", n.Cod), E("idReqCliente", n.IdReq), E("cuitEmisor", n.Cuit),
                    E("remito", n.Remito.Elements().Where(x => x.Name.LocalName != "arrayContingencias").Select(Plain)),
                    n.Nro > 0 ? DatosEmision(svc, n, "datosAutAFIP") : null, E("estadoRemito", n.Estado),
                    n.Remito.Element("arrayContingencias") is XElement c ? Plain(c) : null);
            default:
                var fields = n.Remito.Elements().Select(Plain).ToList();
                foreach (var m in fields.Where(x => x.Name.LocalName == "arrayMercaderias").Elements())
                    m.Element("cantidad")?.ReplaceWith(new XElement("cantidadEnviada", m.Element("cantidad")!.Value));
                return E("remito", E("codRemito", n.Cod), E("idRequest", n.IdReq), E("estado", n.Estado), E("cuitEmisor", n.Cuit),
                    fields,
                    n.Nro > 0 ? E("datosAutorizacion", E("nroComprobante", n.Nro), E("idTipoComprobante", n.Tipo),
                        E("codigoAutorizacion", n.CodAutorizacion), E("fechaEmision", DateText(svc, n.FechaEmision)),
                        E("fechaVencimiento", DateText(svc, n.FechaVencimiento))) : null);
        }
    }

    // ---- changes to a note: anular, autorizar, recepcion, viaje, contingencia ------------------

    /// <summary>A refusal of a change: error code and text.</summary>
    sealed record Refusal(int Code, string Text);

    /// <summary>Finds the note <paramref name="cod"/> of any issuer, lets <paramref name="change"/> refuse or
    /// change it, and answers the note's code (sugar: only the result).</summary>
    static object?[] Act(Service svc, long cod, Func<Note, Refusal?> change)
    {
        lock (Gate)
        {
            var note = Notes[svc.Kind].FirstOrDefault(n => n.Cod == cod);
            if (note == null) return Error(113, $"No existe el remito {cod}");
            var refusal = change(note);
            if (refusal != null) return Error(refusal.Code, refusal.Text);
            return svc.Kind == Kind.Azucar ? [E("resultado", "A")] : [E("codRemito", note.Cod), E("resultado", "A")];
        }
    }

    static Refusal? EnEstado(Note n, params string[] estados) =>
        estados.Contains(n.Estado) ? null
            : new(131, $"El remito {n.Cod} esta en estado {n.Estado}; la operacion requiere el estado {string.Join(" o ", estados)}");

    static Refusal? DelEmisor(Note n, long cuit) =>
        n.Cuit == cuit ? null : new(130, $"La CUIT {cuit} no es la emisora del remito {n.Cod}");

    static Refusal? Anular(Note n, long cuit)
    {
        var r = DelEmisor(n, cuit) ?? EnEstado(n, Emitido);
        if (r == null) n.Move(Anulado, cuit);
        return r;
    }

    static Refusal? Autorizar(Note n, long cuit, bool autoriza)
    {
        if (n.Rol == "" || n.Autorizante != cuit)
            return new(132, $"La CUIT {cuit} no es el titular ni el depositario que debe autorizar el remito {n.Cod}");
        var r = EnEstado(n, PendienteAutorizacion);
        if (r != null) return r;
        n.Autorizacion = autoriza ? "AU" : "RE";
        n.Move(autoriza ? PendienteEmision : NoAutorizado, cuit);
        return null;
    }

    /// <summary>The note's goods, each with its orden.</summary>
    static List<XElement> Mercaderias(Note n) =>
        n.Remito.Elements().Where(e => e.Name.LocalName.StartsWith("arrayMercaderia", StringComparison.Ordinal))
            .Elements().ToList();

    /// <summary>Writes each item's <paramref name="from"/> into the note's good of the same orden as
    /// <paramref name="to"/>; refuses an orden the note does not have.</summary>
    static Refusal? Cantidades(Note n, XElement? array, string from, string to)
    {
        var goods = Mercaderias(n);
        var items = array?.Elements().ToList() ?? [];
        foreach (var item in items)
            if (!goods.Any(g => Int(g, "orden") == Int(item, "orden")))
                return new(136, $"La mercaderia de orden {Int(item, "orden")} no figura en el remito {n.Cod}");
        foreach (var item in items.Where(i => Given(i, from)))
            goods.First(g => Int(g, "orden") == Int(item, "orden")).SetElementValue(to, Soap.Text(item, from));
        return null;
    }

    static Refusal? Recibir(Note n, long cuit, bool acepta, XElement op, string from, string to)
    {
        if (n.Receptor != cuit) return new(134, $"La CUIT {cuit} no es la receptora del remito {n.Cod}");
        var r = EnEstado(n, Emitido)
            ?? Cantidades(n, Soap.Child(op, "arrayRecepcionMercaderia") ?? Soap.Child(op, "arrayMercaderiaRecibida"), from, to);
        if (r == null) n.Move(acepta ? Aceptado : Rechazado, cuit);
        return r;
    }

    /// <summary>Meat: ACE, ACP (with the quantities received) or NAC, by a receiver of a listed category.</summary>
    static Refusal? RecepcionCarne(JsonElement table, Note n, XElement op, long cuit)
    {
        if (n.Receptor != cuit) return new(134, $"La CUIT {cuit} no es la receptora del remito {n.Cod}");
        if (EnEstado(n, Emitido) is Refusal r) return r;
        string estado = Soap.Text(op, "estado"), categoria = Soap.Text(op, "categoriaReceptor");
        var items = Soap.Child(op, "arrayRecepcionMercaderia");
        if (estado == "PEN") return new(137, "La recepcion no puede registrarse en estado PEN");
        if (!table.GetProperty("consultarTiposCategoriaReceptor").EnumerateArray().Any(c => c.GetProperty("codigo").ToString() == categoria))
            return new(138, $"La categoria de receptor {categoria} no es valida. Consultar consultarTiposCategoriaReceptor.");
        if (estado == "ACP" && items?.HasElements != true) return new(139, "La aceptacion parcial debe informar las cantidades recibidas");
        r = Cantidades(n, items, "kilosRec", "kilosRec") ?? Cantidades(n, items, "unidadesRec", "unidadesRec");
        if (r == null) n.Move(estado == "ACE" ? Aceptado : estado == "ACP" ? AceptadoParcial : Rechazado, cuit);
        return r;
    }

    /// <summary>Sugar sent abroad: its issuer confirms the export with the customs clearance number.</summary>
    static Refusal? Exportar(Note n, long cuit, XElement op)
    {
        if (Long(Soap.Child(n.Remito, "receptor"), "cuitPaisReceptor") == 0)
            return new(140, $"El remito {n.Cod} no tiene un receptor del exterior");
        if (Soap.Text(op, "numeroDespacho") == "") return new(141, "El numero de despacho es obligatorio");
        var r = DelEmisor(n, cuit) ?? EnEstado(n, Emitido)
            ?? Cantidades(n, Soap.Child(op, "arrayMercaderiaRecibida"), "cantidad", "cantidadRecibida");
        if (r == null) n.Move(Soap.Text(op, "aceptaRecepcion") == "S" ? Aceptado : Rechazado, cuit);
        return r;
    }

    static Refusal? Convalidar(Note n, long cuit, bool convalida)
    {
        var r = DelEmisor(n, cuit) ?? EnEstado(n, Rechazado);
        if (r == null) n.Move(convalida ? RechazoConvalidado : RechazoNoConvalidado, cuit);
        return r;
    }

    static Refusal? Corregir(Note n, long cuit)
    {
        var r = DelEmisor(n, cuit) ?? EnEstado(n, RechazoConvalidado, RechazoNoConvalidado);
        if (r == null) n.Move(Rechazado, cuit);
        return r;
    }

    static Refusal? Reingresar(Note n, long cuit)
    {
        var r = DelEmisor(n, cuit) ?? EnEstado(n, Rechazado);
        if (r == null) n.Move(Reingresado, cuit);
        return r;
    }

    /// <summary>Meat: carrier, driver and vehicle of the trip; flour: the whole trip.</summary>
    static Refusal? ModificarViaje(Service svc, Note n, long cuit, XElement op)
    {
        var r = DelEmisor(n, cuit) ?? EnEstado(n, Emitido);
        if (r != null) return r;
        if (svc.Kind == Kind.Harina)
        {
            if (Soap.Child(op, "viaje") is not XElement viaje) return new(110, "Los datos del viaje son obligatorios");
            n.Remito.Element("viaje")?.Remove();
            n.Remito.Add(Plain(viaje));
            return null;
        }
        var v = n.Remito.Element("viaje");
        if (v == null) n.Remito.Add(v = E("viaje"));
        v.SetElementValue("cuitTransportista", Long(op, "cuitTransportista"));
        if (Given(op, "cuitConductor")) v.SetElementValue("cuitConductor", Long(op, "cuitConductor"));
        v.Element("vehiculo")?.Remove();
        if (Soap.Child(op, "vehiculo") is XElement vehiculo) v.Add(Plain(vehiculo));
        return null;
    }

    /// <summary>Sugar: the driver and vehicle of the note's road leg.</summary>
    static Refusal? ModificarConductor(Note n, long cuit, XElement? req)
    {
        var r = DelEmisor(n, cuit) ?? EnEstado(n, Emitido);
        if (r != null) return r;
        var automotor = n.Remito.Descendants("automotor").FirstOrDefault();
        if (automotor == null) return new(142, $"El remito {n.Cod} no tiene un tramo automotor");
        foreach (var name in new[] { "dominioVehiculo", "dominioAcoplado" })
            if (Soap.Text(req, name) != "") automotor.SetElementValue(name, Soap.Text(req, name));
        // A national driver is the road carrier's; a foreign one is kept as sent.
        var conductor = Soap.Child(req, "conductor");
        if (Soap.Child(conductor, "conductorNacional") is XElement nacional)
        {
            var transporte = automotor.Element("transporteNacional");
            if (transporte == null) automotor.Add(transporte = E("transporteNacional"));
            transporte.SetElementValue("cuitConductor", Soap.Text(nacional, "cuitConductor"));
        }
        else if (conductor != null)
        {
            automotor.Element("conductor")?.Remove();
            automotor.Add(Plain(conductor));
        }
        return null;
    }

    /// <summary>A contingency of a listed type, kept in the note with the goods it lost.</summary>
    static Refusal? Contingencia(Service svc, JsonElement table, Note n, long cuit, XElement? c)
    {
        var r = DelEmisor(n, cuit) ?? EnEstado(n, Emitido);
        if (r != null) return r;
        if (c == null) return new(143, "Los datos de la contingencia son obligatorios");
        c = Plain(c);
        int tipo = Int(c, svc.Kind == Kind.Harina ? "codTipoContingencia" : "tipoContingencia");
        if (!table.GetProperty("consultarTiposContingencia").EnumerateArray().Any(t => t.GetProperty("codigo").GetInt32() == tipo))
            return new(144, $"El tipo de contingencia {tipo} no es valido. Consultar consultarTiposContingencia.");
        r = svc.Kind == Kind.Carne ? null
            : Cantidades(n, c.Element("arrayMercaderiaPerdida"), svc.Kind == Kind.Harina ? "pesoNetoKG" : "cantidad",
                svc.Kind == Kind.Harina ? "pesoNetoPerKg" : "cantidadPerdida");
        if (r != null) return r;
        c.Element("codigoRemito")?.Remove();
        var array = n.Remito.Element("arrayContingencias");
        if (array == null) n.Remito.Add(array = E("arrayContingencias"));
        array.Add(new XElement(c) { Name = "contingencia" });
        return null;
    }

    // ---- lists ------------------------------------------------------------------------------

    /// <summary>A list from remitos.json under the operation's name: each row's fields become the
    /// elements of one item. Meat's types of meat are listed by group, the address codes for a valid CUIT.</summary>
    static (string Return, object?[] Content) Lista(Service svc, string op, XElement req, JsonElement rows)
    {
        const string Cd = "codigoDescripcion", Cds = "codigoDescripcionString";
        var (ret, array, item) = (svc.Kind, op) switch
        {
            (_, "consultarPuntosEmision") => (op + "Return", "arrayPuntosEmision", Cd),
            (_, "consultarCodigosDomicilio") => (op + "Return", "arrayDomicilios", Cd),
            (Kind.Carne, "consultarTiposContingencia") => (op + "Return", "arrayTiposContingencia", Cd),
            (Kind.Carne, "consultarTiposCategoriaEmisor") => ("consultarCategoriasEmisorReturn", "arrayCategoriasEmisor", Cds),
            (Kind.Carne, "consultarTiposCategoriaReceptor") => ("consultarCategoriasReceptorReturn", "arrayCategoriasReceptor", Cds),
            (Kind.Carne, _) => (op + "Return", "array" + op["consultar".Length..], Cds),
            (Kind.Azucar, "consultarPaises") => ("consultarCodigosPaisReturn", "arrayPaises", "pais"),
            (Kind.Harina, "consultarTiposEstado") => ("codigoDescripcionReturn", "arrayCodigoDescripcion", Cds),
            _ => ("codigoDescripcionReturn", "arrayCodigoDescripcion", Cd),
        };
        if (op == "consultarTiposCarne")
        {
            string grupo = Soap.Text(req, "codGrupoCarne");
            if (!rows.TryGetProperty(grupo, out rows))
                return (ret, Error(150, $"El grupo de carne {grupo} no es valido. Consultar consultarGruposCarne."));
        }
        if (op == "consultarCodigosDomicilio" && !CuitValida(Long(req, "cuitTitularDomicilio")))
            return (ret, Error(151, $"La CUIT {Soap.Text(req, "cuitTitularDomicilio")} no es valida"));
        return (ret, [E(array, rows.EnumerateArray().Select(row =>
            E(item, row.EnumerateObject().Select(p => E(p.Name, p.Value.ToString())))))]);
    }

    static bool CuitValida(long cuit)
    {
        string s = cuit.ToString(CultureInfo.InvariantCulture);
        if (s.Length != 11) return false;
        int[] w = [5, 4, 3, 2, 7, 6, 5, 4, 3, 2];
        int r = 11 - w.Select((x, i) => x * (s[i] - '0')).Sum() % 11;
        return (r == 11 ? 0 : r) == s[10] - '0';
    }

    static object?[] ReceptoresValidos(XElement op)
    {
        var invalid = Soap.Child(op, "arrayReceptores")?.Elements().Select(r => Soap.Text(r, "cuitReceptor"))
            .Where(c => !long.TryParse(c, out var v) || !CuitValida(v)).ToList() ?? [];
        if (invalid.Count == 0) return [E("resultado", "A")];
        return [E("resultado", "R"), E("arrayErrores", invalid.Select(c =>
            E("codigoDescripcion", E("codigo", 152), E("descripcion", $"La CUIT de receptor {c} no es valida"))))];
    }

    // ---- queries: history and lists of notes --------------------------------------------------

    static object?[] Estados(Service svc, XElement op, long cuit)
    {
        lock (Gate)
        {
            var (n, error) = Find(svc, op, cuit);
            if (n == null) return error!;
            if (svc.Kind == Kind.Azucar)
                return [E("arrayEstadosRemito", n.Historial.Select((h, i) => E("historialAcciones",
                    E("fecha", DateText(svc, h.Fecha)), E("estado", h.Estado), E("activo", i == n.Historial.Count - 1 ? "S" : "N"))))];
            return [E("codRemito", n.Cod), E("arrayEstados", n.Historial.Select(h => E("estados",
                E("estado", h.Estado), E("fecha", DateText(svc, h.Fecha)), E("cuitUsuario", h.Cuit),
                E(svc.Kind == Kind.Carne ? "descUsuario" : "cuitDesc", Parte(n, h.Cuit)))))];
        }
    }

    static string Parte(Note n, long cuit) =>
        cuit == n.Cuit ? "EMISOR" : cuit == n.Receptor ? "RECEPTOR" : cuit == n.Titular ? "TITULAR" : "DEPOSITARIO";

    /// <summary>The receiver's view of a note: PEN until received, then ACE, ACP or NAC.</summary>
    static string Recepcion(Note n) => n.Estado switch
    {
        Emitido => "PEN",
        Aceptado => "ACE",
        AceptadoParcial => "ACP",
        Rechazado or RechazoConvalidado or RechazoNoConvalidado or Reingresado => "NAC",
        _ => "",
    };

    /// <summary>One page of the notes that match, last operated on within the date range.</summary>
    static object?[] Listar(Service svc, JsonElement table, XElement op, Func<Note, bool> match)
    {
        var rango = Soap.Child(op, "rangoFechas") ?? Soap.Child(op, "rangoFecha");
        if (!ParseDate(Soap.Text(rango, "fechaDesde"), out var desde) || !ParseDate(Soap.Text(rango, "fechaHasta"), out var hasta))
            return Error(145, "El rango de fechas es obligatorio");
        if (desde > hasta) return Error(146, "La fecha desde no puede ser posterior a la fecha hasta");
        int size = table.GetProperty("remitosPorPagina").GetInt32();
        int pagina = Math.Max(1, Int(op, "nroPagina"));
        List<Note> found;
        lock (Gate)
            found = Notes[svc.Kind].Where(n => n.FechaOper.Date >= desde && n.FechaOper.Date <= hasta && match(n))
                .OrderBy(n => n.Cod).ToList();
        bool carne = svc.Kind == Kind.Carne;
        return
        [
            E("arrayRemitos", found.Skip((pagina - 1) * size).Take(size).Select(n => E(carne ? "remitosConsulta" : "infoRemito",
                E("cuitEmisor", n.Cuit), E("codRemito", n.Cod), E("puntoEmision", n.PtoEmision),
                E(carne ? "tipoComprobante" : "tipoCmp", n.Tipo), E("nroRemito", n.Nro), E(carne ? "idReq" : "idReqCliente", n.IdReq),
                E("estadoActual", n.Estado), E("fechaOper", DateText(svc, n.FechaOper))))),
            E("nroPagina", pagina),
            E("hayMas", found.Count > pagina * size ? "S" : "N"),
        ];
    }

    static long Party(XElement remito, params string[] names) =>
        remito.Descendants().FirstOrDefault(e => names.Contains(e.Name.LocalName)) is XElement e
        && long.TryParse(e.Value, NumberStyles.Integer, CultureInfo.InvariantCulture, out var v) ? v : 0;

    // ---- consultarRemito / consultarUltimoRemitoEmitido -----------------------------------------

    static object?[] Consultar(Service svc, XElement op, long cuit)
    {
        lock (Gate)
        {
            var (note, error) = Find(svc, op, cuit);
            return note == null ? error! : Consulta(svc, note);
        }
    }

    /// <summary>The caller's note named by its code, the request id or type, point of issue and number.</summary>
    static (Note? Note, object?[]? Error) Find(Service svc, XElement op, long cuit)
    {
        long emisor = Given(op, "cuitEmisor") ? Long(op, "cuitEmisor") : cuit;
        string idName = svc.Kind == Kind.Carne ? "idReq" : "idReqCliente";
        Func<Note, bool>? match = null;
        if (Given(op, "codRemito"))
        {
            long cod = Long(op, "codRemito");
            match = n => n.Cod == cod;
        }
        else if (Given(op, "nroComprobante") && Given(op, "puntoEmision") && Given(op, "tipoComprobante"))
        {
            long nro = Long(op, "nroComprobante");
            int pto = Int(op, "puntoEmision"), tipo = Int(op, "tipoComprobante");
            match = n => n.Cuit == emisor && n.Nro == nro && n.PtoEmision == pto && n.Tipo == tipo;
        }
        else if (Given(op, idName))
        {
            long id = Long(op, idName);
            match = n => n.Cuit == emisor && n.IdReq == id;
        }
        if (match == null)
            return (null, Error(120, "Debe informar el codigo de remito, el identificador de pedido o tipo, punto de emision y numero"));
        var note = Notes[svc.Kind].FirstOrDefault(n => match(n) && n.Cuit == cuit);
        return note == null ? (null, Error(121, "No existe un remito para los datos informados")) : (note, null);
    }

    static object?[] Consulta(Service svc, Note n) => svc.Kind switch
    {
        Kind.Carne => [E("idReq", n.IdReq), Output(svc, n)],
        Kind.Harina => [Output(svc, n)],
        _ => [E("resultado", "A"), Output(svc, n)],
    };

    static object?[] Ultimo(Service svc, XElement op, long cuit)
    {
        int tipo = Int(op, "tipoComprobante"), pto = Int(op, "puntoEmision");
        lock (Gate)
        {
            var note = Notes[svc.Kind].Where(n => n.Cuit == cuit && n.Tipo == tipo && n.PtoEmision == pto && n.Nro > 0)
                .MaxBy(n => n.Nro);
            // No note issued yet for this type and point of issue: an answer with no note.
            return note == null ? [] : Consulta(svc, note);
        }
    }
}
