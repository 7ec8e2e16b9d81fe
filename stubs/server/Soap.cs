// Stand-in for the SOAP layer of the tax authority's web services: reads a SOAP 1.1 or 1.2
// request envelope and writes the answer or a SOAP fault in the same version.
using System.Text;
using System.Xml.Linq;

namespace StandIn;

public sealed record SoapRequest(bool Is12, XElement Operation, string? Action);

public static class Soap
{
    public static readonly XNamespace Env11 = "http://schemas.xmlsoap.org/soap/envelope/";
    public static readonly XNamespace Env12 = "http://www.w3.org/2003/05/soap-envelope";
    static readonly XNamespace Xsi = "http://www.w3.org/2001/XMLSchema-instance";
    static readonly XNamespace Xsd = "http://www.w3.org/2001/XMLSchema";

    /// <summary>Parses the envelope; null when the body is no SOAP envelope with an operation element.</summary>
    public static async Task<SoapRequest?> Read(HttpRequest request)
    {
        XDocument doc;
        try
        {
            doc = await XDocument.LoadAsync(request.Body, LoadOptions.None, request.HttpContext.RequestAborted);
        }
        catch (System.Xml.XmlException)
        {
            return null;
        }
        var env = doc.Root;
        if (env == null || env.Name.LocalName != "Envelope") return null;
        bool is12 = env.Name.Namespace == Env12;
        var body = env.Elements().FirstOrDefault(e => e.Name.LocalName == "Body");
        var op = body?.Elements().FirstOrDefault();
        if (op == null) return null;

        // SOAP 1.1 names the action in the SOAPAction header, SOAP 1.2 in the content type.
        string? action = null;
        if (request.Headers.TryGetValue("SOAPAction", out var sa))
            action = sa.ToString().Trim('"');
        else if (request.ContentType != null)
        {
            foreach (var part in request.ContentType.Split(';'))
            {
                var p = part.Trim();
                if (p.StartsWith("action=", StringComparison.OrdinalIgnoreCase))
                    action = p.Substring(7).Trim('"');
            }
        }
        return new SoapRequest(is12, op, action);
    }

    public static IResult Reply(bool is12, XElement payload) =>
        Write(is12, payload, 200);

    /// <summary>A SOAP fault. <paramref name="client"/> tells a caller's fault from the server's.
    /// A <paramref name="subcode"/> (e.g. "coe.alreadyAuthenticated") goes in the fault code as a
    /// qualified name in <paramref name="subcodeNs"/>.</summary>
    public static IResult Fault(bool is12, bool client, string message, string? subcode = null,
        string subcodeNs = "http://xml.apache.org/axis/")
    {
        XElement fault;
        if (is12)
        {
            var code = new XElement(Env12 + "Code",
                new XElement(Env12 + "Value", "soap:" + (client ? "Sender" : "Receiver")));
            if (subcode != null)
                code.Add(new XElement(Env12 + "Subcode",
                    new XElement(Env12 + "Value", new XAttribute(XNamespace.Xmlns + "ns1", subcodeNs), "ns1:" + subcode)));
            fault = new XElement(Env12 + "Fault", code,
                new XElement(Env12 + "Reason",
                    new XElement(Env12 + "Text", new XAttribute(XNamespace.Xml + "lang", "es"), message)));
        }
        else
        {
            var faultcode = subcode != null
                ? new XElement("faultcode", new XAttribute(XNamespace.Xmlns + "ns1", subcodeNs), "ns1:" + subcode)
                : new XElement("faultcode", "soap:" + (client ? "Client" : "Server"));
            fault = new XElement(Env11 + "Fault", faultcode, new XElement("faultstring", message));
        }
        return Write(is12, fault, 500);
    }

    static IResult Write(bool is12, XElement content, int status)
    {
        var env = is12 ? Env12 : Env11;
        var doc = new XDocument(new XDeclaration("1.0", "utf-8", null),
            new XElement(env + "Envelope",
                new XAttribute(XNamespace.Xmlns + "soap", env),
                new XAttribute(XNamespace.Xmlns + "xsi", Xsi),
                new XAttribute(XNamespace.Xmlns + "xsd", Xsd),
                new XElement(env + "Body", content)));
        var text = doc.Declaration + doc.ToString(SaveOptions.DisableFormatting);
        var type = is12 ? "application/soap+xml; charset=utf-8" : "text/xml; charset=utf-8";
        return Results.Text(text, type, new UTF8Encoding(false), status);
    }

    /// <summary>The first child with this local name, whatever its namespace.</summary>
    public static XElement? Child(XElement? parent, string name) =>
        parent?.Elements().FirstOrDefault(e => e.Name.LocalName == name);

    public static string Text(XElement? parent, string name) =>
        Child(parent, name)?.Value.Trim() ?? "";
}
