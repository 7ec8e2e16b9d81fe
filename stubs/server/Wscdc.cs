// Stand-in for the tax authority's invoice check service wscdc (ServiceSoap binding, namespace
// http://servicios1.afip.gob.ar/wscdc/, document/literal wrapped): the operations that the client
// 001_WSAFIPFE/src/ccAFIP/Reference.TestService.vb (ccTest.Service) calls. Each call but the dummy must carry
// in Auth a token and sign issued by the stand-in login service for "wscdc" and the CUIT of that
// certificate. ComprobanteConstatar checks a voucher against those the stand-in invoice services
// (wsfev1, wsmtxca) issued in this process; the authorization modes come from
// stubs/data/wscdc.json and the voucher, document and optional-data types from wsfev1.json.
using System.Globalization;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

public sealed class Wscdc : IStandInService
{
    static readonly XNamespace N = "http://servicios1.afip.gob.ar/wscdc/";
    const string Service = "wscdc";
    static JsonElement? table;
    static readonly object Gate = new();

    public IEnumerable<string> Paths => ["/WSCDC/service.asmx"];

    public async Task<IResult> Handle(HttpRequest request, StandInData data)
    {
        var q = await Soap.Read(request);
        if (q == null) return Soap.Fault(false, true, "Server was unable to read request.");
        var op = q.Operation;
        string name = op.Name.LocalName;
        if (!string.IsNullOrEmpty(q.Action) && q.Action != N.NamespaceName + name)
            return Soap.Fault(q.Is12, true, $"Server did not recognize the value of HTTP Header SOAPAction: {q.Action}.");
        object?[]? result = op.Name.Namespace != N ? null : name switch
        {
            "ComprobanteDummy" => [E("AppServer", "OK"), E("DbServer", "OK"), E("AuthServer", "OK")],
            "ComprobanteConstatar" => WithAuth(op, _ => Check(op, data)),
            "ComprobantesModalidadConsultar" => WithAuth(op, _ => Rows(Table(data).GetProperty("modalidades"), "FacModTipo", "Cod", "Desc", "FchDesde", "FchHasta")),
            "ComprobantesTipoConsultar" => WithAuth(op, _ => Rows(Wsfev1List(data, "FEParamGetTiposCbte"), "CbteTipo", "Id", "Desc")),
            "DocumentosTipoConsultar" => WithAuth(op, _ => Rows(Wsfev1List(data, "FEParamGetTiposDoc"), "DocTipo", "Id", "Desc")),
            "OpcionalesTipoConsultar" => WithAuth(op, _ => Rows(Wsfev1List(data, "FEParamGetTiposOpcional"), "OpcionalTipo", "Id", "Desc")),
            _ => null,
        };
        if (result == null)
            return Soap.Fault(q.Is12, true, $"Server did not recognize the value of HTTP Header SOAPAction: {q.Action ?? name}.");
        Log.Line($"wscdc {name} -> " + string.Join(" ", result.OfType<XElement>().Select(e =>
            e.Name.LocalName == "Errors" ? "Err " + string.Join(",", e.Descendants(N + "Code").Select(c => c.Value))
            : e.Name.LocalName == "Resultado" ? "Resultado " + e.Value : e.Name.LocalName)));
        return Soap.Reply(q.Is12, E(name + "Response", E(name + "Result", result)));
    }

    static XElement E(string name, params object?[] content) => new(N + name, content);

    static XElement Errors(int code, string msg) => E("Errors", E("Err", E("Code", code), E("Msg", msg)));

    static JsonElement Table(StandInData data)
    {
        lock (Gate)
            return table ??= JsonDocument.Parse(File.ReadAllText(Path.Combine(data.Folder, "wscdc.json"))).RootElement.Clone();
    }

    static JsonElement Wsfev1List(StandInData data, string param) =>
        data.Wsfev1.GetProperty("params").GetProperty(param).GetProperty("rows");

    static string Field(JsonElement row, string name) =>
        row.TryGetProperty(name, out var v) ? (v.ValueKind == JsonValueKind.String ? v.GetString()! : v.GetRawText()) : "";

    /// <summary>A ResultGet list: one <paramref name="item"/> per row with the named fields.</summary>
    static object?[] Rows(JsonElement rows, string item, params string[] fields) =>
        [E("ResultGet", rows.EnumerateArray().Select(r => E(item, fields.Select(f => E(f, Field(r, f))))))];

    /// <summary>Checks Auth; on failure the answer holds only Errors.</summary>
    static object?[] WithAuth(XElement op, Func<long, object?[]> body)
    {
        var a = Soap.Child(op, "Auth");
        string token = Soap.Text(a, "Token"), sign = Soap.Text(a, "Sign");
        if (token == "" || sign == "")
            return [Errors(600, "ValidacionDeToken: No se informaron Token y Sign")];
        var t = Wsaa.Find(token, sign);
        if (t == null)
            return [Errors(600, "ValidacionDeToken: No validaron las firmas digitales")];
        if (t.Expires <= DateTimeOffset.Now)
            return [Errors(600, "ValidacionDeToken: El token ha expirado")];
        if (t.Service != Service)
            return [Errors(600, $"ValidacionDeToken: El token no fue emitido para el servicio {Service}")];
        if (!long.TryParse(Soap.Text(a, "Cuit"), out var cuit) || cuit != t.Cuit)
            return [Errors(601, "CUIT representada no incluida en Token")];
        return body(t.Cuit);
    }

    /// <summary>What a voucher issued by the stand-in services holds: mode, authorization code,
    /// date (yyyyMMdd), total and receiver document.</summary>
    sealed record Issued(string Modo, string Codigo, string Fecha, decimal Total, string DocTipo, string DocNro);

    static Issued? Find(long cuit, int pto, int tipo, long nro)
    {
        if (Wsfev1.Find(cuit, pto, tipo, nro) is { } f)
            return new Issued(Soap.Text(f, "EmisionTipo"), Soap.Text(f, "CodAutorizacion"), Soap.Text(f, "CbteFch"),
                Dec(Soap.Text(f, "ImpTotal")), Soap.Text(f, "DocTipo"), Soap.Text(f, "DocNro"));
        if (Wsmtxca.Find(cuit, pto, tipo, nro) is { } m)
            return new Issued(Soap.Text(m, "codigoTipoAutorizacion") == "A" ? "CAEA" : "CAE", Soap.Text(m, "codigoAutorizacion"),
                Soap.Text(m, "fechaEmision").Replace("-", ""), Dec(Soap.Text(m, "importeTotal")),
                Soap.Text(m, "codigoTipoDocumento"), Soap.Text(m, "numeroDocumento"));
        return null;
    }

    static decimal Dec(string s) =>
        decimal.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, out var d) ? d : 0;

    /// <summary>Numbers compared as numbers ("0080" and "80" match); other text as given.</summary>
    static bool Same(string a, string b) =>
        long.TryParse(a, out var x) && long.TryParse(b, out var y) ? x == y : a.Trim() == b.Trim();

    /// <summary>ComprobanteConstatar: request errors go to Errors; a voucher that was not issued,
    /// or whose data differ from what was issued, is answered R with one observation each.</summary>
    static object?[] Check(XElement op, StandInData data)
    {
        var d = Soap.Child(op, "CmpReq");
        string modo = Soap.Text(d, "CbteModo"), fch = Soap.Text(d, "CbteFch"), cod = Soap.Text(d, "CodAutorizacion");
        string docTipo = Soap.Text(d, "DocTipoReceptor"), docNro = Soap.Text(d, "DocNroReceptor");
        long.TryParse(Soap.Text(d, "CuitEmisor"), out long emisor);
        int.TryParse(Soap.Text(d, "PtoVta"), out int pto);
        int.TryParse(Soap.Text(d, "CbteTipo"), out int tipo);
        long.TryParse(Soap.Text(d, "CbteNro"), out long nro);
        decimal total = Dec(Soap.Text(d, "ImpTotal"));
        string proc = DateTime.Now.ToString("yyyyMMddHHmmss", CultureInfo.InvariantCulture);
        var echo = d == null ? null : new XElement(N + "CmpResp", d.Elements().Select(e => new XElement(N + e.Name.LocalName, e.Nodes())));

        string? error = null;
        if (!Table(data).GetProperty("modalidades").EnumerateArray().Any(r => Field(r, "Cod") == modo))
            error = "El campo CbteModo no es valido. Consultar metodo ComprobantesModalidadConsultar.";
        else if (emisor < 20_000_000_000 || emisor > 34_999_999_999)
            error = "El campo CuitEmisor debe ser una CUIT de 11 digitos.";
        else if (!Wsfev1List(data, "FEParamGetTiposCbte").EnumerateArray().Any(r => Field(r, "Id") == tipo.ToString(CultureInfo.InvariantCulture)))
            error = "El campo CbteTipo no es valido. Consultar metodo ComprobantesTipoConsultar.";
        else if (pto < 1 || nro < 1)
            error = "Los campos PtoVta y CbteNro deben ser mayores que cero.";
        else if (!DateTime.TryParseExact(fch, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, out _))
            error = "El campo CbteFch tiene un formato invalido (yyyymmdd).";
        else if (cod == "")
            error = "El campo CodAutorizacion es obligatorio.";
        if (error != null)
            return [echo, E("Resultado", "R"), E("FchProceso", proc), Errors(500, error)];

        var obs = new List<(int Code, string Msg)>();
        // A voucher is found only among those Wsfev1 and Wsmtxca issued in this process, and CAI
        // never looks one up, so any other voucher, CAI ones included, is answered R with
        // observation 102; the real service checks the authority's own register in each mode.
        var issued = modo == "CAI" ? null : Find(emisor, pto, tipo, nro);
        if (issued == null)
            obs.Add((102, $"No existe un comprobante {tipo}-{pto}-{nro} autorizado con {modo} a la CUIT {emisor}."));
        else
        {
            if (issued.Modo != modo)
                obs.Add((103, $"El comprobante fue autorizado con {issued.Modo}, no con {modo}."));
            if (!Same(issued.Codigo, cod))
                obs.Add((104, "El codigo de autorizacion informado no corresponde al comprobante."));
            if (issued.Fecha != fch)
                obs.Add((105, "La fecha informada no corresponde a la del comprobante."));
            if (Math.Abs(issued.Total - total) > 0.005m)
                obs.Add((106, "El importe total informado no corresponde al del comprobante."));
            if (docTipo != "" && !Same(issued.DocTipo, docTipo))
                obs.Add((107, "El tipo de documento del receptor no corresponde al del comprobante."));
            if (docNro != "" && !Same(issued.DocNro, docNro))
                obs.Add((108, "El numero de documento del receptor no corresponde al del comprobante."));
        }
        return [echo, E("Resultado", obs.Count == 0 ? "A" : "R"),
            obs.Count == 0 ? null : E("Observaciones", obs.Select(o => E("Obs", E("Code", o.Code), E("Msg", o.Msg)))),
            E("FchProceso", proc)];
    }
}
