// Stand-in for the tax authority's depositary notices service wDigDepFiel (namespace
// http://ar.gov.afip.dif.wDigDepFiel/, document/literal wrapped): the operations the proxy
// 001_WSAFIPFE/src/dAFIPTest calls. A digitizing provider (PSAD) tells that the file (legajo) of a
// declaration was digitized (AvisoDigit), then that it was received and accepted (AvisoRecepAcept).
// Each call's autenticacion must carry a token and sign issued by the stand-in login service for
// "wDigDepFiel" and the CUIT of that certificate. Files are kept in this process's memory; every
// answer is a Recibo with codError 0 or the reason for the refusal.
using System.Globalization;
using System.Xml.Linq;

namespace StandIn;

public sealed class Depositario : IStandInService
{
    static readonly XNamespace N = "http://ar.gov.afip.dif.wDigDepFiel/";
    const string Service = "wDigDepFiel";

    sealed record Legajo(string NroLegajo, string Codigo, long CuitPsad, long CuitDeclarante, int Cantidad)
    {
        public DateTime? Aceptado { get; set; }
    }

    static readonly object Gate = new();
    static readonly Dictionary<string, Legajo> Legajos = new(StringComparer.Ordinal);

    public IEnumerable<string> Paths => ["/wsdigdepfiel/wDigDepFiel"];

    public async Task<IResult> Handle(HttpRequest request, StandInData data)
    {
        var q = await Soap.Read(request);
        if (q == null) return Soap.Fault(false, true, "Server was unable to read request.");
        var op = q.Operation;
        string name = op.Name.LocalName;
        if (op.Name.Namespace != N || (!string.IsNullOrEmpty(q.Action) && q.Action != N.NamespaceName + name))
            return Soap.Fault(q.Is12, true, $"Server did not recognize the value of HTTP Header SOAPAction: {q.Action ?? name}.");

        object?[] result;
        // Dummy answers OK for appserver, dbserver and authserver on every call without checking
        // anything, while the real service reports the actual state of each of its servers.
        if (name == "Dummy")
            result = [E("appserver", "OK"), E("dbserver", "OK"), E("authserver", "OK")];
        else if (name is "AvisoDigit" or "AvisoRecepAcept")
        {
            var (cuit, error) = CheckAuth(Soap.Child(op, "autenticacion"));
            var (code, message) = error != null ? (1, error)
                : name == "AvisoDigit" ? AvisoDigit(op, cuit) : AvisoRecepAcept(op, cuit);
            result = [E("codError", code), E("descError", message)];
            Log.Line($"wDigDepFiel {name} legajo {Soap.Text(op, "nroLegajo")} -> {code} {message}");
        }
        else
            return Soap.Fault(q.Is12, true, $"Server did not recognize the value of HTTP Header SOAPAction: {q.Action ?? name}.");
        return Soap.Reply(q.Is12, E(name + "Response", E(name + "Result", result)));
    }

    static XElement E(string name, params object?[] content) => new(N + name, content);

    /// <summary>Token and sign issued for wDigDepFiel, the CUIT they represent, agent type and role.</summary>
    static (long Cuit, string? Error) CheckAuth(XElement? a)
    {
        string token = Soap.Text(a, "Token"), sign = Soap.Text(a, "Sign");
        if (token == "" || sign == "") return (0, "No se informaron Token y Sign");
        var t = Wsaa.Find(token, sign);
        if (t == null) return (0, "Token o Sign invalidos");
        if (t.Expires <= DateTimeOffset.Now) return (0, "El token ha expirado");
        if (t.Service != Service) return (0, $"El token no fue emitido para el servicio {Service}");
        if (Soap.Text(a, "Cuit") != t.Cuit.ToString(CultureInfo.InvariantCulture))
            return (0, "La CUIT informada no esta incluida en el token");
        if (Soap.Text(a, "TipoAgente") == "" || Soap.Text(a, "Rol") == "")
            return (0, "Debe informar el tipo de agente y el rol");
        return (t.Cuit, null);
    }

    /// <summary>An 11-digit CUIT whose last digit is the module-11 check digit of the others.</summary>
    static bool IsCuit(string s, out long cuit)
    {
        cuit = 0;
        if (s.Length != 11 || !s.All(char.IsAsciiDigit)) return false;
        int[] w = [5, 4, 3, 2, 7, 6, 5, 4, 3, 2];
        int sum = 0;
        for (int i = 0; i < 10; i++) sum += (s[i] - '0') * w[i];
        int dv = 11 - sum % 11;
        if (dv == 11) dv = 0;
        if (dv == 10 || dv != s[10] - '0') return false;
        cuit = long.Parse(s, CultureInfo.InvariantCulture);
        return true;
    }

    static (int, string) AvisoDigit(XElement op, long cuit)
    {
        string legajo = Soap.Text(op, "nroLegajo"), codigo = Soap.Text(op, "codigo");
        if (legajo == "") return (2, "Debe informar el numero de legajo");
        if (!IsCuit(Soap.Text(op, "cuitDeclarante"), out long declarante)) return (3, "La CUIT del declarante no es valida");
        if (!IsCuit(Soap.Text(op, "cuitPSAD"), out long psad)) return (4, "La CUIT del PSAD no es valida");
        if (psad != cuit) return (5, "Solo el PSAD puede informar la digitalizacion del legajo");
        if (codigo == "" || Soap.Text(op, "url") == "" || Soap.Text(op, "hashing") == "")
            return (6, "Debe informar codigo, url y hashing de la digitalizacion");
        var familias = Soap.Child(op, "familias")?.Elements()
            .Where(f => f.Attribute(XNamespace.Get("http://www.w3.org/2001/XMLSchema-instance") + "nil")?.Value != "true")
            .ToList() ?? [];
        if (familias.Count == 0) return (7, "Debe informar al menos una familia de documentos");
        int suma = 0;
        foreach (var f in familias)
        {
            if (Soap.Text(f, "codigo") == "" || !int.TryParse(Soap.Text(f, "cantidad"), out int c) || c <= 0)
                return (8, "Cada familia debe tener codigo y una cantidad mayor que cero");
            suma += c;
        }
        if (!int.TryParse(Soap.Text(op, "cantidadTotal"), out int total) || total != suma)
            return (9, $"La cantidad total ({Soap.Text(op, "cantidadTotal")}) no coincide con la suma de las familias ({suma})");
        lock (Gate)
        {
            if (Legajos.ContainsKey(legajo)) return (10, $"El legajo {legajo} ya fue informado como digitalizado");
            Legajos[legajo] = new Legajo(legajo, codigo, psad, declarante, total);
        }
        return (0, "OK");
    }

    static (int, string) AvisoRecepAcept(XElement op, long cuit)
    {
        string nro = Soap.Text(op, "nroLegajo");
        if (!IsCuit(Soap.Text(op, "cuitPSAD"), out long psad)) return (4, "La CUIT del PSAD no es valida");
        if (!DateTime.TryParse(Soap.Text(op, "fechaHoraAcept"), CultureInfo.InvariantCulture, DateTimeStyles.AssumeLocal, out var fecha))
            return (11, "La fecha y hora de aceptacion no es valida");
        lock (Gate)
        {
            if (!Legajos.TryGetValue(nro, out var legajo)) return (12, $"El legajo {nro} no fue informado como digitalizado");
            if (legajo.CuitPsad != psad || psad != cuit) return (5, "El legajo fue digitalizado por otro PSAD");
            if (legajo.Codigo != Soap.Text(op, "codigo")) return (13, "El codigo no corresponde al de la digitalizacion del legajo");
            if (fecha > DateTime.Now.AddMinutes(5)) return (14, "La fecha y hora de aceptacion no puede ser futura");
            if (legajo.Aceptado != null) return (15, $"El legajo {nro} ya fue aceptado");
            legajo.Aceptado = fecha;
        }
        return (0, "OK");
    }
}
