// Stand-in for the tax authority's taxpayer registry services on the homologation host awshomo:
// personaServiceA4, personaServiceA5, personaServiceA10 and personaServiceA13 (operation
// getPersona, and getPersona_v2 of A5), the parameter service parameterServiceA100
// (getParameterCollectionByName), and, on fwshomo, the VAT perception regime service wsrgiva
// (RegimenPercepcionIVAService, consultarConstanciaPorLote_v2). Document/literal wrapped SOAP
// 1.1 as the Visual Basic proxies afipPadronTest, afipPadronTest4, afipPadronTest5,
// afipPadronTest100 and rpAFIPTest and the C# proxy WSPADRON13 send it: the wrapper in the
// service namespace, every part and field unqualified.
// Each call must carry a token and sign issued by the stand-in login service for that service's
// name and the represented CUIT of that ticket. Taxpayers, parameter collections and the wsrgiva
// legends come from padron.json; each service shows a taxpayer in its own shape. An unknown
// taxpayer or collection is a SOAP fault, as the registry answers it; wsrgiva answers each
// transaction of the batch with its own constancia or error code.
using System.Globalization;
using System.Security.Cryptography;
using System.Text;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

public sealed class Padron : IStandInService
{
    sealed record Endpoint(string Kind, XNamespace Ns, string[] Services);

    static readonly Dictionary<string, Endpoint> ByPath = new(StringComparer.OrdinalIgnoreCase)
    {
        ["/sr-padron/webservices/personaServiceA4"] = new("A4", "http://a4.soap.ws.server.puc.sr/", ["ws_sr_padron_a4"]),
        ["/sr-padron/webservices/personaServiceA5"] = new("A5", "http://a5.soap.ws.server.puc.sr/",
            ["ws_sr_padron_a5", "ws_sr_constancia_inscripcion"]),
        ["/sr-padron/webservices/personaServiceA10"] = new("A10", "http://a10.soap.ws.server.puc.sr/", ["ws_sr_padron_a10"]),
        ["/sr-padron/webservices/personaServiceA13"] = new("A13", "http://a13.soap.ws.server.puc.sr/", ["ws_sr_padron_a13"]),
        ["/sr-parametros/webservices/parameterServiceA100"] = new("A100", "http://a100.soap.ws.server.pucParam.sr/", ["ws_sr_padron_a100"]),
        ["/wsrgiva/services/RegimenPercepcionIVAService"] = new("RGIVA",
            "http://impl.service.wsrgiva.afip.gov.ar/RegimenPercepcionIVAService/", ["wsrgiva"]),
    };

    static JsonElement? cache;
    static readonly object Gate = new();

    public IEnumerable<string> Paths => ByPath.Keys;

    public async Task<IResult> Handle(HttpRequest request, StandInData data)
    {
        var ep = ByPath[request.Path.Value ?? ""];
        var q = await Soap.Read(request);
        if (q == null) return Soap.Fault(false, true, "Error de lectura del mensaje SOAP");
        var op = q.Operation;
        string name = op.Name.LocalName;
        var db = Load(data);
        if (op.Name.Namespace != ep.Ns)
            return Soap.Fault(q.Is12, true, $"No se encontro la operacion {{{op.Name.NamespaceName}}}{name}");

        XElement? answer;
        string? error;
        if (ep.Kind == "RGIVA")
        {
            if (name != "consultarConstanciaPorLote_v2Request")
                return Soap.Fault(q.Is12, true, $"No se encontro la operacion {name}");
            var auth = Soap.Child(op, "authRequest");
            error = CheckAuth(ep, Soap.Text(auth, "token"), Soap.Text(auth, "sign"), Soap.Text(auth, "cuitAgente"));
            answer = error == null ? Rgiva(ep.Ns, op, db, long.Parse(Soap.Text(auth, "cuitAgente"), CultureInfo.InvariantCulture)) : null;
            name = "consultarConstanciaPorLote_v2";
        }
        else
        {
            bool known = ep.Kind == "A100" ? name == "getParameterCollectionByName"
                : name == "getPersona" || (ep.Kind == "A5" && name == "getPersona_v2");
            if (!known)
                return Soap.Fault(q.Is12, true, $"No se encontro la operacion {name}");
            error = CheckAuth(ep, Soap.Text(op, "token"), Soap.Text(op, "sign"), Soap.Text(op, "cuitRepresentada"));
            answer = null;
            if (error == null && ep.Kind == "A100")
            {
                string coleccion = Soap.Text(op, "collectionName");
                answer = Coleccion(db, coleccion);
                if (answer == null) error = $"No existe la coleccion de parametros {coleccion}";
            }
            else if (error == null)
            {
                long.TryParse(Soap.Text(op, "idPersona"), NumberStyles.Integer, CultureInfo.InvariantCulture, out long id);
                var p = Persona(db, id);
                if (p == null) error = "No existe persona con ese Id";
                else answer = ep.Kind switch
                {
                    "A4" => new XElement("personaReturn", Metadata(db), PersonaA4(p.Value, db)),
                    "A5" => PersonaA5(p.Value, db),
                    _ => new XElement("personaReturn", Metadata(db), PersonaA10(p.Value, ep.Kind == "A13")),
                };
            }
        }
        if (error != null)
        {
            Log.Line($"padron {ep.Kind} {name} -> fault {error}");
            return Soap.Fault(q.Is12, false, error);
        }
        Log.Line($"padron {ep.Kind} {name} -> ok");
        return Soap.Reply(q.Is12, new XElement(ep.Ns + (name + "Response"), answer));
    }

    static JsonElement Load(StandInData data)
    {
        lock (Gate)
        {
            // padron.json is parsed only on the first call, and every later call reuses that
            // cloned root, so taxpayers, collections or legends edited in the file show up only
            // after a restart; the live registry's answers follow its current records.
            cache ??= JsonDocument.Parse(File.ReadAllText(Path.Combine(data.Folder, "padron.json"))).RootElement.Clone();
            return cache.Value;
        }
    }

    /// <summary>The fault text for a token, sign or represented CUIT that the ticket does not
    /// cover, or null.</summary>
    static string? CheckAuth(Endpoint ep, string token, string sign, string cuit)
    {
        if (token == "" || sign == "")
            return "Los campos token y sign son obligatorios";
        var t = Wsaa.Find(token, sign);
        if (t == null)
            return "No se pudo validar el token y sign informados";
        if (t.Expires <= DateTimeOffset.Now)
            return "El token informado ha expirado";
        if (!ep.Services.Contains(t.Service))
            return $"El token informado no corresponde al servicio {ep.Services[0]}";
        if (cuit != t.Cuit.ToString(CultureInfo.InvariantCulture))
            return $"La CUIT representada {cuit} no se encuentra incluida en el token";
        return null;
    }

    static JsonElement? Persona(JsonElement db, long id)
    {
        foreach (var p in db.GetProperty("personas").EnumerateArray())
            if (p.GetProperty("idPersona").GetInt64() == id) return p;
        return null;
    }

    static XElement Metadata(JsonElement db) =>
        new("metadata",
            new XElement("fechaHora", DateTimeOffset.Now.ToString("yyyy-MM-dd'T'HH:mm:ss.fffzzz", CultureInfo.InvariantCulture)),
            new XElement("servidor", db.GetProperty("servidor").GetString()));

    static string? Str(JsonElement e, string name) =>
        e.TryGetProperty(name, out var v) && v.ValueKind != JsonValueKind.Null
            ? (v.ValueKind == JsonValueKind.String ? v.GetString() : v.GetRawText()) : null;

    /// <summary>The listed fields of a JSON object as unqualified elements, in that order; a
    /// field the object lacks is left out.</summary>
    static XElement Fields(string element, JsonElement e, params string[] names) =>
        new(element, names.Select(n => Str(e, n) is string s ? new XElement(n, s) : null));

    static IEnumerable<JsonElement> List(JsonElement p, string name) =>
        p.TryGetProperty(name, out var v) ? v.EnumerateArray() : Enumerable.Empty<JsonElement>();

    static bool Active(JsonElement e) => Str(e, "estado") == "ACTIVO";

    static bool Monotributo(JsonElement db, JsonElement tax) =>
        db.GetProperty("monotributo").EnumerateArray().Any(i => i.GetInt32() == tax.GetProperty("idImpuesto").GetInt32());

    static string? Fecha(JsonElement e, string name) =>
        Str(e, name) is string d ? d + "T00:00:00-03:00" : null;

    static readonly string[] DomicilioFields =
        ["codPostal", "datoAdicional", "descripcionProvincia", "direccion", "idProvincia", "localidad", "tipoDatoAdicional", "tipoDomicilio"];

    static XElement Dependencia(JsonElement p) =>
        Fields("dependencia", p.GetProperty("dependencia"), "descripcionDependencia", "idDependencia");

    /// <summary>A10 (and A13): the persona with its addresses and main activity.</summary>
    static XElement PersonaA10(JsonElement p, bool a13)
    {
        var principal = List(p, "actividades").OrderBy(a => a.GetProperty("orden").GetInt32()).FirstOrDefault();
        bool hay = principal.ValueKind == JsonValueKind.Object;
        return new XElement("persona",
            Str(p, "apellido") is string ap ? new XElement("apellido", ap) : null,
            Dependencia(p),
            hay ? new XElement("descripcionActividadPrincipal", Str(principal, "descripcionActividad")) : null,
            List(p, "domicilios").Select(d => Fields("domicilio", d, DomicilioFields)),
            new XElement("estadoClave", Str(p, "estadoClave")),
            a13 && Fecha(p, "fechaNacimiento") is string fn ? new XElement("fechaNacimiento", fn) : null,
            hay ? new XElement("idActividadPrincipal", Str(principal, "idActividad")) : null,
            new XElement("idPersona", Str(p, "idPersona")),
            a13 ? new XElement("mesCierre", Str(p, "mesCierre")) : null,
            Str(p, "nombre") is string no ? new XElement("nombre", no) : null,
            Str(p, "numeroDocumento") is string nd ? new XElement("numeroDocumento", nd) : null,
            Str(p, "razonSocial") is string rs ? new XElement("razonSocial", rs) : null,
            new XElement("tipoClave", Str(p, "tipoClave")),
            Str(p, "tipoDocumento") is string td ? new XElement("tipoDocumento", td) : null,
            new XElement("tipoPersona", Str(p, "tipoPersona")));
    }

    /// <summary>A4: the full record, every tax with its state, activities, regimes, categories.</summary>
    static XElement PersonaA4(JsonElement p, JsonElement db) =>
        new("persona",
            List(p, "actividades").Select(a => Fields("actividad", a, "descripcionActividad", "idActividad", "nomenclador", "orden", "periodo")),
            Str(p, "apellido") is string ap ? new XElement("apellido", ap) : null,
            List(p, "categorias").Select(c => Fields("categoria", c, "descripcionCategoria", "estado", "idCategoria", "idImpuesto", "periodo")),
            Dependencia(p),
            List(p, "domicilios").Select(d => Fields("domicilio", d, DomicilioFields)),
            List(p, "emails").Select(m => Fields("email", m, "direccion", "estado", "tipoEmail")),
            new XElement("estadoClave", Str(p, "estadoClave")),
            Fecha(p, "fechaContratoSocial") is string fc ? new XElement("fechaContratoSocial", fc) : null,
            Fecha(p, "fechaNacimiento") is string fn ? new XElement("fechaNacimiento", fn) : null,
            Str(p, "formaJuridica") is string fj ? new XElement("formaJuridica", fj) : null,
            new XElement("idPersona", Str(p, "idPersona")),
            List(p, "impuestos").Select(i => Fields("impuesto", i, "descripcionImpuesto", "estado", "idImpuesto", "periodo")),
            new XElement("mesCierre", Str(p, "mesCierre")),
            Str(p, "nombre") is string no ? new XElement("nombre", no) : null,
            Str(p, "numeroDocumento") is string nd ? new XElement("numeroDocumento", nd) : null,
            Str(p, "razonSocial") is string rs ? new XElement("razonSocial", rs) : null,
            List(p, "regimenes").Select(r => Fields("regimen", r, "descripcionRegimen", "estado", "idImpuesto", "idRegimen", "periodo", "tipoRegimen")),
            Str(p, "sexo") is string sx ? new XElement("sexo", sx) : null,
            new XElement("tipoClave", Str(p, "tipoClave")),
            Str(p, "tipoDocumento") is string td ? new XElement("tipoDocumento", td) : null,
            new XElement("tipoPersona", Str(p, "tipoPersona")));

    /// <summary>A5 (registration certificate): general data, and the active taxes either under
    /// the monotributo or under the general regime; an inactive key gives errorConstancia
    /// instead of the tax data.</summary>
    static XElement PersonaA5(JsonElement p, JsonElement db)
    {
        var fiscal = List(p, "domicilios").FirstOrDefault(d => Str(d, "tipoDomicilio") == "FISCAL");
        var generales = new XElement("datosGenerales",
            Str(p, "apellido") is string ap ? new XElement("apellido", ap) : null,
            Dependencia(p),
            fiscal.ValueKind == JsonValueKind.Object ? Fields("domicilioFiscal", fiscal, DomicilioFields) : null,
            new XElement("estadoClave", Str(p, "estadoClave")),
            Fecha(p, "fechaContratoSocial") is string fc ? new XElement("fechaContratoSocial", fc) : null,
            new XElement("idPersona", Str(p, "idPersona")),
            new XElement("mesCierre", Str(p, "mesCierre")),
            Str(p, "nombre") is string no ? new XElement("nombre", no) : null,
            Str(p, "razonSocial") is string rs ? new XElement("razonSocial", rs) : null,
            new XElement("tipoClave", Str(p, "tipoClave")),
            new XElement("tipoPersona", Str(p, "tipoPersona")));

        var errores = new List<string>();
        if (Str(p, "estadoClave") != "ACTIVO")
            errores.Add($"La clave se encuentra en estado {Str(p, "estadoClave")}");
        if (fiscal.ValueKind != JsonValueKind.Object)
            errores.Add("La persona no posee domicilio fiscal");
        if (errores.Count > 0)
            return new XElement("personaReturn", generales,
                new XElement("errorConstancia",
                    Str(p, "apellido") is string a ? new XElement("apellido", a) : null,
                    errores.Select(e => new XElement("error", e)),
                    new XElement("idPersona", Str(p, "idPersona")),
                    Str(p, "nombre") is string n ? new XElement("nombre", n) : null),
                Metadata(db));

        var activos = List(p, "impuestos").Where(Active).ToList();
        var actividades = List(p, "actividades").OrderBy(a => a.GetProperty("orden").GetInt32()).ToList();
        XElement? mono = null, general = null;
        if (activos.Any(i => Monotributo(db, i)))
            mono = new XElement("datosMonotributo",
                actividades.Count > 0 ? Fields("actividadMonotributista", actividades[0], "descripcionActividad", "idActividad", "nomenclador", "orden", "periodo") : null,
                List(p, "categorias").Where(Active).Select(c => Fields("categoriaMonotributo", c, "descripcionCategoria", "idCategoria", "idImpuesto", "periodo")).FirstOrDefault(),
                activos.Where(i => Monotributo(db, i)).Select(i => Fields("impuesto", i, "descripcionImpuesto", "idImpuesto", "periodo")));
        if (activos.Any(i => !Monotributo(db, i)))
            general = new XElement("datosRegimenGeneral",
                actividades.Select(a => Fields("actividad", a, "descripcionActividad", "idActividad", "nomenclador", "orden", "periodo")),
                activos.Where(i => !Monotributo(db, i)).Select(i => Fields("impuesto", i, "descripcionImpuesto", "idImpuesto", "periodo")),
                List(p, "regimenes").Where(Active).Select(r => Fields("regimen", r, "descripcionRegimen", "idImpuesto", "idRegimen", "periodo", "tipoRegimen")));
        return new XElement("personaReturn", generales, mono, general, Metadata(db));
    }

    /// <summary>A100: the named collection with its parameters and their attributes, or null.</summary>
    static XElement? Coleccion(JsonElement db, string name)
    {
        if (!db.GetProperty("colecciones").TryGetProperty(name, out var list)) return null;
        return new XElement("parameterCollectionReturn",
            Metadata(db),
            new XElement("parameterCollection",
                new XElement("name", name),
                list.EnumerateArray().Select(p => new XElement("parameterList",
                    p.TryGetProperty("attributes", out var attrs)
                        ? attrs.EnumerateObject().Select(a => new XElement("attributeList",
                            new XElement("name", a.Name), new XElement("value", a.Value.GetString())))
                        : null,
                    new XElement("description", Str(p, "description")),
                    new XElement("id", Str(p, "id"))))));
    }

    /// <summary>wsrgiva: one constancia per transaction of the batch. The legend follows from the
    /// taxpayer's taxes: an exclusion from VAT perception in force, VAT registered, monotributo,
    /// or not VAT registered.</summary>
    static XElement Rgiva(XNamespace ns, XElement op, JsonElement db, long agente)
    {
        var cfg = db.GetProperty("rgiva");
        var now = DateTime.Now;
        var hoy = now.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture);
        var transacciones = Soap.Child(op, "datosTransaccionArray")?.Elements().Where(e => e.Name.LocalName == "datosTransaccion") ?? [];
        var constancias = new List<XElement>();
        foreach (var t in transacciones)
        {
            long.TryParse(Soap.Text(t, "cuitContribuyente"), NumberStyles.Integer, CultureInfo.InvariantCulture, out long cuit);
            int.TryParse(Soap.Text(t, "tipoBienesInvolucrados"), NumberStyles.Integer, CultureInfo.InvariantCulture, out int bienes);
            var c = new XElement("constancia",
                new XElement("fechaConsulta", now.ToString("yyyy-MM-dd'T'HH:mm:ss", CultureInfo.InvariantCulture)),
                new XElement("idContribuyente", cuit));
            var p = Persona(db, cuit);
            string? err = p == null ? "inexistente"
                : Str(p.Value, "estadoClave") != "ACTIVO" ? "inactiva"
                : !cfg.GetProperty("tiposBienes").EnumerateArray().Any(b => b.GetInt32() == bienes) ? "tipoBienes"
                : null;
            if (err != null)
            {
                var e = cfg.GetProperty("errores").GetProperty(err);
                c.Add(new XElement("codigoError", e.GetProperty("codigo").GetInt32()),
                      new XElement("descripcionError", e.GetProperty("descripcion").GetString()));
            }
            else
            {
                var per = p!.Value;
                var activos = List(per, "impuestos").Where(Active).ToList();
                var exclusion = List(per, "exclusiones").FirstOrDefault(x => x.GetProperty("idImpuesto").GetInt32() == 30
                    && string.CompareOrdinal(Str(x, "desde"), hoy) <= 0 && string.CompareOrdinal(Str(x, "hasta"), hoy) >= 0);
                string leyenda; string vigencia = hoy;
                if (exclusion.ValueKind == JsonValueKind.Object) { leyenda = "excluido"; vigencia = Str(exclusion, "hasta")!; }
                else if (activos.Any(i => i.GetProperty("idImpuesto").GetInt32() == 30)) leyenda = "sujeto";
                else if (activos.Any(i => Monotributo(db, i))) leyenda = "monotributo";
                else leyenda = "noInscripto";
                var l = cfg.GetProperty("leyendas").GetProperty(leyenda);
                string nombre = Str(per, "razonSocial") ?? $"{Str(per, "apellido")} {Str(per, "nombre")}";
                string codigo = Convert.ToHexString(SHA256.HashData(Encoding.UTF8.GetBytes(
                    $"{agente}|{cuit}|{bienes}|{l.GetProperty("codigo").GetInt32()}|{hoy}")))[..16];
                c.Add(new XElement("descripcionContribuyente", nombre),
                      new XElement("vigencia", vigencia),
                      new XElement("codigoLeyenda", l.GetProperty("codigo").GetInt32()),
                      new XElement("descripcionLeyenda", l.GetProperty("descripcion").GetString()),
                      new XElement("codigoSeguridad", codigo));
            }
            constancias.Add(c);
        }
        return new XElement("return", constancias);
    }
}
