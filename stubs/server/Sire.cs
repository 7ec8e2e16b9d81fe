// Stand-in for the tax authority's trust registry service sire (C2005SoapService, namespace
// http://www.afip.gob.ar/sire/c2005/, /sire/ws/v1/c2005/2005, document/literal wrapped, children
// unqualified): the two operations the proxy 002_WSAFIPFEC/src/sri/C2005SoapService.cs calls,
// emitir (issue a withholding certificate) and anular (cancel one). Each call must carry a token
// and sign issued by the stand-in login service for "sire-ws" and the CUIT of that certificate.
// emitir checks the certificate against stubs/data/sire.json (versions, taxes and their regimes,
// voucher types, conditions) and its own amounts, dates and CUITs, keeps it with its security code
// and answers the certificate number it assigns; anular finds that number for the same CUIT and
// tax, asks for the same security code and a listed reason, and answers the number it cancelled.
// A traceability code is taken once per CUIT. Refusals are SOAP faults listing every fault found.
using System.Globalization;
using System.Text.Json;
using System.Xml.Linq;

namespace StandIn;

public sealed class Sire : IStandInService
{
    static readonly XNamespace N = "http://www.afip.gob.ar/sire/c2005/";
    const string Service = "sire-ws";
    static readonly CultureInfo Inv = CultureInfo.InvariantCulture;

    sealed record Certificado(string Numero, int Impuesto, string CodigoSeguridad)
    {
        public bool Anulado { get; set; }
    }

    static readonly object Gate = new();
    static readonly Dictionary<long, int> Last = new();
    static readonly Dictionary<(long Cuit, string Numero), Certificado> Issued = new();
    static readonly HashSet<(long Cuit, string Codigo)> Trazabilidad = new();
    static JsonElement? data;

    public IEnumerable<string> Paths => ["/sire/ws/v1/c2005/2005"];

    public async Task<IResult> Handle(HttpRequest request, StandInData d)
    {
        data ??= JsonDocument.Parse(File.ReadAllText(Path.Combine(d.Folder, "sire.json"))).RootElement.Clone();
        var q = await Soap.Read(request);
        if (q == null) return Soap.Fault(false, true, "No se pudo interpretar el mensaje SOAP");
        var op = q.Operation;
        string method = op.Name.LocalName;
        if (op.Name.Namespace != N || (method != "emitir" && method != "anular"))
            return Soap.Fault(q.Is12, true, $"Operacion desconocida: {method}");

        var (cuit, authError) = Auth(op);
        if (authError != null)
        {
            Log.Line($"sire {method} -> {authError}");
            return Soap.Fault(q.Is12, true, authError);
        }
        string codigoSeguridad = Soap.Text(op, "codigoSeguridad");
        var (numero, errs) = method == "emitir"
            ? Emitir(Soap.Child(op, "certificado"), cuit, codigoSeguridad)
            : Anular(Soap.Child(op, "certificadoAnulacion"), cuit, codigoSeguridad);
        Log.Line($"sire {method} -> {(errs.Count == 0 ? "certificado " + numero : string.Join(",", errs.Select(e => e.Codigo)))}");
        if (errs.Count > 0)
            return Soap.Fault(q.Is12, true, string.Join("; ", errs.Select(e => $"[{e.Codigo}] {e.Mensaje}")));
        return Soap.Reply(q.Is12, new XElement(N + (method + "Response"), new XElement("return", numero)));
    }

    static (long, string?) Auth(XElement op)
    {
        string token = Soap.Text(op, "token"), sign = Soap.Text(op, "sign");
        var t = token == "" || sign == "" ? null : Wsaa.Find(token, sign);
        if (t == null) return (0, "[100] Token o firma invalidos");
        if (t.Expires <= DateTimeOffset.Now) return (0, "[101] El token ha expirado");
        if (t.Service != Service) return (0, $"[102] El token no fue emitido para el servicio {Service}");
        if (Long(op, "cuit") != t.Cuit) return (0, "[103] La CUIT informada no corresponde al token");
        return (t.Cuit, null);
    }

    static (string, List<(int Codigo, string Mensaje)>) Emitir(XElement? c, long cuit, string codigoSeguridad)
    {
        var errs = new List<(int, string)>();
        if (c == null) return ("", [(200, "El certificado es obligatorio")]);
        string trazabilidad = Soap.Text(c, "codigoTrazabilidad");
        Comunes(c, codigoSeguridad, trazabilidad, errs);
        int impuesto = Int(c, "impuesto"), regimen = Int(c, "regimen");
        var imp = Impuesto(impuesto);
        if (imp == null) errs.Add((210, $"El impuesto {impuesto} no es valido"));
        else if (!imp.Value.GetProperty("regimenes").EnumerateArray().Any(r => r.GetInt32() == regimen))
            errs.Add((211, $"El regimen {regimen} no corresponde al impuesto {impuesto}"));

        var fechaRetencion = Fecha(c, "fechaRetencion");
        if (fechaRetencion == null) errs.Add((212, "La fecha de retencion no es valida"));
        else if (fechaRetencion > DateTime.Today) errs.Add((213, "La fecha de retencion no puede ser posterior a hoy"));
        if (Soap.Child(c, "condicion") != null && !Listed("condiciones", Int(c, "condicion")))
            errs.Add((214, "La condicion no es valida"));

        double retencion = Dbl(c, "importeRetencion"), baseCalculo = Dbl(c, "importeBaseCalculo");
        if (Bool(c, "imposibilidadRetencion"))
        {
            if (Soap.Text(c, "motivoNoRetencion") == "") errs.Add((215, "Sin retencion se debe informar el motivo"));
            if (retencion != 0) errs.Add((216, "Sin retencion el importe retenido debe ser cero"));
        }
        else if (retencion <= 0) errs.Add((217, "El importe de la retencion debe ser mayor que cero"));
        if (baseCalculo <= 0) errs.Add((218, "La base de calculo debe ser mayor que cero"));
        else if (retencion > baseCalculo) errs.Add((219, "La retencion no puede superar la base de calculo"));
        if (Bool(c, "regimenExclusion") && (Soap.Child(c, "porcentajeExclusion") == null
            || Dbl(c, "porcentajeExclusion") <= 0 || Dbl(c, "porcentajeExclusion") > 100))
            errs.Add((220, "Con exclusion el porcentaje debe estar entre 0 y 100"));

        int tipo = Int(c, "tipoComprobante");
        if (!Listed("tiposComprobante", tipo)) errs.Add((221, $"El tipo de comprobante {tipo} no es valido"));
        else if (data!.Value.GetProperty("notaCredito").EnumerateArray().Any(t => t.GetInt32() == tipo)
            && Soap.Text(c, "motivoEmisionNotaCredito") == "")
            errs.Add((222, "La nota de credito debe informar el motivo de su emision"));
        var fechaComprobante = Fecha(c, "fechaComprobante");
        if (fechaComprobante == null) errs.Add((223, "La fecha del comprobante no es valida"));
        else if (fechaRetencion != null && fechaComprobante > fechaRetencion)
            errs.Add((224, "La fecha del comprobante no puede ser posterior a la retencion"));
        if (Soap.Text(c, "numeroComprobante") == "") errs.Add((225, "El numero de comprobante es obligatorio"));
        if (Dbl(c, "importeComprobante") <= 0) errs.Add((226, "El importe del comprobante debe ser mayor que cero"));

        long retenido = Long(c, "cuitRetenido");
        if (!CuitValida(retenido)) errs.Add((227, "La CUIT del retenido no es valida"));
        else if (retenido == cuit) errs.Add((228, "La CUIT del retenido no puede ser la del agente"));

        lock (Gate)
        {
            string original = Soap.Text(c, "numeroCertificadoOriginal");
            if (original != "" && !Issued.ContainsKey((cuit, original)))
                errs.Add((229, $"No existe el certificado original {original}"));
            if (trazabilidad != "" && Trazabilidad.Contains((cuit, trazabilidad)))
                errs.Add((230, $"El codigo de trazabilidad {trazabilidad} ya fue usado"));
            if (errs.Count > 0) return ("", errs);

            Last.TryGetValue(cuit, out int last);
            Last[cuit] = ++last;
            string numero = fechaRetencion!.Value.Year.ToString(Inv) + last.ToString("D8", Inv);
            Issued[(cuit, numero)] = new Certificado(numero, impuesto, codigoSeguridad);
            Trazabilidad.Add((cuit, trazabilidad));
            return (numero, errs);
        }
    }

    static (string, List<(int Codigo, string Mensaje)>) Anular(XElement? c, long cuit, string codigoSeguridad)
    {
        var errs = new List<(int, string)>();
        if (c == null) return ("", [(300, "La anulacion es obligatoria")]);
        string trazabilidad = Soap.Text(c, "codigoTrazabilidad");
        Comunes(c, codigoSeguridad, trazabilidad, errs);
        int impuesto = Int(c, "impuesto");
        if (Impuesto(impuesto) == null) errs.Add((210, $"El impuesto {impuesto} no es valido"));
        int motivo = Int(c, "motivoAnulacion");
        if (!Listed("motivosAnulacion", motivo)) errs.Add((301, $"El motivo de anulacion {motivo} no es valido"));
        string numero = Soap.Text(c, "numeroCertificado");
        lock (Gate)
        {
            if (!Issued.TryGetValue((cuit, numero), out var cert) || cert.Impuesto != impuesto)
                errs.Add((302, $"No existe el certificado {numero} del impuesto {impuesto} para la CUIT"));
            else if (cert.Anulado) errs.Add((303, $"El certificado {numero} ya esta anulado"));
            else if (codigoSeguridad != "" && cert.CodigoSeguridad != codigoSeguridad)
                errs.Add((304, "El codigo de seguridad no corresponde al certificado"));
            if (trazabilidad != "" && Trazabilidad.Contains((cuit, trazabilidad)))
                errs.Add((230, $"El codigo de trazabilidad {trazabilidad} ya fue usado"));
            if (errs.Count > 0) return ("", errs);

            cert!.Anulado = true;
            Trazabilidad.Add((cuit, trazabilidad));
            return (numero, errs);
        }
    }

    static void Comunes(XElement c, string codigoSeguridad, string trazabilidad, List<(int, string)> errs)
    {
        int version = Int(c, "version");
        if (!data!.Value.GetProperty("versiones").EnumerateArray().Any(v => v.GetInt32() == version))
            errs.Add((201, $"La version {version} no es valida"));
        if (trazabilidad == "") errs.Add((202, "El codigo de trazabilidad es obligatorio"));
        if (codigoSeguridad == "") errs.Add((203, "El codigo de seguridad es obligatorio"));
    }

    static JsonElement? Impuesto(int codigo)
    {
        foreach (var i in data!.Value.GetProperty("impuestos").EnumerateArray())
            if (i.GetProperty("codigo").GetInt32() == codigo) return i;
        return null;
    }

    static bool Listed(string list, int codigo) =>
        data!.Value.GetProperty(list).EnumerateArray().Any(r => r.GetProperty("codigo").GetInt32() == codigo);

    /// <summary>Eleven digits whose last one is the check digit of the first ten (weights 5432765432, modulo 11).</summary>
    static bool CuitValida(long cuit)
    {
        string s = cuit.ToString(Inv);
        if (s.Length != 11) return false;
        int[] w = [5, 4, 3, 2, 7, 6, 5, 4, 3, 2];
        int sum = 0;
        for (int i = 0; i < 10; i++) sum += (s[i] - '0') * w[i];
        int dv = 11 - sum % 11;
        if (dv == 11) dv = 0;
        return dv != 10 && dv == s[10] - '0';
    }

    static DateTime? Fecha(XElement c, string name)
    {
        string s = Soap.Text(c, name);
        return s.Length >= 10 && DateTime.TryParseExact(s[..10], "yyyy-MM-dd", Inv, DateTimeStyles.None, out var f) ? f : null;
    }

    static long Long(XElement? p, string name) =>
        long.TryParse(Soap.Text(p, name), NumberStyles.Integer, Inv, out var v) ? v : 0;

    static int Int(XElement? p, string name) => (int)Long(p, name);

    static double Dbl(XElement? p, string name) =>
        double.TryParse(Soap.Text(p, name), NumberStyles.Float, Inv, out var v) ? v : 0;

    static bool Bool(XElement? p, string name) => Soap.Text(p, name) is "true" or "1";
}
