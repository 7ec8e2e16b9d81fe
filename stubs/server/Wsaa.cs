// Stand-in for the tax authority's login service WSAA (LoginCms, operation loginCms).
// It takes a CMS SignedData (base64, content attached) holding a loginTicketRequest, checks the
// signature against the certificate the CMS carries, the request's times and service, and
// answers a loginTicketResponse with a fresh token and sign. Tickets are kept in memory so the
// other stand-in services can check the token they are given.
using System.Collections.Concurrent;
using System.Globalization;
using System.Security.Cryptography;
using System.Security.Cryptography.Pkcs;
using System.Security.Cryptography.X509Certificates;
using System.Text;
using System.Text.RegularExpressions;
using System.Xml.Linq;

namespace StandIn;

public sealed record Ticket(string Token, string Sign, long Cuit, string Service, string Subject,
    string Thumbprint, DateTimeOffset Generated, DateTimeOffset Expires);

public static class Wsaa
{
    public static readonly XNamespace Ns = "http://wsaa.view.sua.dvadac.desein.afip.gov";
    const string Source = "CN=wsaahomo, O=AFIP, C=AR, SERIALNUMBER=CUIT 33693450239";
    static readonly TimeSpan Skew = TimeSpan.FromMinutes(5);
    static readonly TimeSpan MaxSpan = TimeSpan.FromHours(24);
    static readonly TimeSpan Lifetime = TimeSpan.FromHours(12);

    static readonly ConcurrentDictionary<string, Ticket> ByToken = new();
    static readonly Dictionary<(string Thumbprint, string Service), Ticket> Current = new();
    static readonly object Gate = new();

    /// <summary>The ticket that holds this token and sign, or null.</summary>
    public static Ticket? Find(string token, string sign) =>
        ByToken.TryGetValue(token, out var t) && t.Sign == sign ? t : null;

    public static async Task<IResult> Handle(HttpRequest request, StandInData data)
    {
        var q = await Soap.Read(request);
        if (q == null) return Soap.Fault(false, true, "No se ha podido interpretar el mensaje SOAP", "xml.bad");
        if (q.Operation.Name.LocalName != "loginCms")
            return Soap.Fault(q.Is12, true, "Operacion desconocida: " + q.Operation.Name.LocalName);

        var (ticket, code, message) = Login(Soap.Text(q.Operation, "in0"), data);
        if (ticket == null)
        {
            Log.Line($"wsaa loginCms -> fault {code}");
            return Soap.Fault(q.Is12, true, message!, code);
        }
        Log.Line($"wsaa loginCms {ticket.Service} cuit {ticket.Cuit} -> ticket until {ticket.Expires:s}");
        return Soap.Reply(q.Is12, new XElement(Ns + "loginCmsResponse",
            new XElement(Ns + "loginCmsReturn", ResponseXml(ticket))));
    }

    static (Ticket?, string?, string?) Login(string in0, StandInData data)
    {
        byte[] der;
        try { der = Convert.FromBase64String(in0); }
        catch (FormatException) { return (null, "cms.bad", "El CMS no es valido (base64)"); }

        var cms = new SignedCms();
        try { cms.Decode(der); }
        catch (CryptographicException) { return (null, "cms.bad", "El CMS no es valido"); }
        if (cms.Detached || cms.SignerInfos.Count == 0)
            return (null, "cms.bad", "El CMS no contiene el pedido firmado");

        var signer = cms.SignerInfos[0];
        var cert = signer.Certificate;
        if (cert == null) return (null, "cms.cert.notFound", "El CMS no contiene el certificado del firmante");
        // The signature is checked only against the certificate the CMS itself carries, with no
        // chain or trust check, so any certificate whose subject has a serialNumber of the form
        // "CUIT nnnnnnnnnnn" passes in this stub, unlike WSAA, which accepts only certificates
        // issued by its own certification authority.
        try { signer.CheckSignature(new X509Certificate2Collection(cert), true); }
        catch (CryptographicException) { return (null, "cms.sign.invalid", "Firma inválida o algoritmo no soportado"); }

        var now = DateTimeOffset.Now;
        if (now < cert.NotBefore || now > cert.NotAfter)
            return (null, "cms.cert.expired", "Certificado expirado");
        long? cuit = CuitOf(cert);
        if (cuit == null)
            return (null, "cms.cert.invalid", "El certificado no tiene SERIALNUMBER=CUIT nnnnnnnnnnn");

        XElement req;
        try { req = XElement.Parse(Encoding.UTF8.GetString(cms.ContentInfo.Content)); }
        catch (System.Xml.XmlException) { return (null, "xml.bad", "No se ha podido interpretar el XML contra el SCHEMA"); }
        var header = Soap.Child(req, "header");
        string service = Soap.Text(req, "service");
        if (req.Name.LocalName != "loginTicketRequest" || header == null || service == "")
            return (null, "xml.bad", "No se ha podido interpretar el XML contra el SCHEMA");
        if (!uint.TryParse(Soap.Text(header, "uniqueId"), out _))
            return (null, "xml.bad", "uniqueId posee formato o dato inválido");

        if (!ParseTime(Soap.Text(header, "generationTime"), out var gen) || gen > now + Skew)
            return (null, "xml.generationTime.invalid", "generationTime posee formato o dato inválido");
        if (!ParseTime(Soap.Text(header, "expirationTime"), out var exp) || exp <= gen || exp - gen > MaxSpan)
            return (null, "xml.expirationTime.invalid", "expirationTime posee formato o dato inválido");
        if (exp <= now)
            return (null, "xml.expirationTime.expired", "expirationTime expiró");
        // A service is granted to every certificate when it is listed in data.Services, unlike
        // WSAA, which grants it only when the CUIT has authorized that certificate for that
        // service.
        if (!data.Services.Contains(service))
            return (null, "coe.notAuthorized", "Computador no autorizado a acceder al servicio");

        lock (Gate)
        {
            (string, string) key = (cert.Thumbprint, service);
            if (Current.TryGetValue(key, out var old) && old.Expires > now)
                return (null, "coe.alreadyAuthenticated", "El CEE ya posee un TA valido para el acceso al WSN solicitado");
            var issued = new DateTimeOffset(now.Ticks - now.Ticks % TimeSpan.TicksPerMillisecond, now.Offset);
            var t = new Ticket(Random(96), Random(128), cuit.Value, service, cert.Subject, cert.Thumbprint,
                issued, issued + Lifetime);
            Current[key] = t;
            ByToken[t.Token] = t;
            return (t, null, null);
        }
    }

    static string ResponseXml(Ticket t)
    {
        var doc = new XElement("loginTicketResponse", new XAttribute("version", "1.0"),
            new XElement("header",
                new XElement("source", Source),
                new XElement("destination", t.Subject),
                new XElement("uniqueId", (uint)RandomNumberGenerator.GetInt32(int.MaxValue)),
                new XElement("generationTime", Time(t.Generated)),
                new XElement("expirationTime", Time(t.Expires))),
            new XElement("credentials",
                new XElement("token", t.Token),
                new XElement("sign", t.Sign)));
        return "<?xml version=\"1.0\" encoding=\"UTF-8\" standalone=\"yes\"?>\n" + doc.ToString(SaveOptions.DisableFormatting);
    }

    static string Time(DateTimeOffset d) => d.ToString("yyyy-MM-dd'T'HH:mm:ss.fffzzz", CultureInfo.InvariantCulture);

    /// <summary>xsd:dateTime; without an offset it is taken as this machine's local time.</summary>
    static bool ParseTime(string s, out DateTimeOffset d) =>
        DateTimeOffset.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.AssumeLocal, out d);

    static string Random(int bytes) => Convert.ToBase64String(RandomNumberGenerator.GetBytes(bytes));

    /// <summary>The CUIT in the subject's serialNumber (OID 2.5.4.5), written "CUIT nnnnnnnnnnn".</summary>
    static long? CuitOf(X509Certificate2 cert)
    {
        foreach (var rdn in cert.SubjectName.EnumerateRelativeDistinguishedNames())
        {
            if (rdn.GetSingleElementType().Value != "2.5.4.5") continue;
            var m = Regex.Match(rdn.GetSingleElementValue() ?? "", @"^CUIT\s*(\d{11})$");
            if (m.Success) return long.Parse(m.Groups[1].Value, CultureInfo.InvariantCulture);
        }
        return null;
    }
}
