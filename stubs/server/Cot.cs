// Stand-in for the provincial revenue authority's transport note service (COT): the form page
// /TransporteBienes/SeguridadCliente/presentarRemitos.do that Factura.rtPresentar posts to, a
// multipart/form-data request with the fields "user" (the CUIT), "password" and "file" (the
// shipping-note file rtGenerarArchivo writes: a "01|CUIT" header, one "02|...|" line of 44 fields
// per note, its "03|...|" item lines of 8 fields and a "04|count|" footer, each ending in a CR).
// The user and password must be listed in stubs/data/cot.json, the file must be named
// TB_<CUIT>_... .txt and be well formed; otherwise the answer is a TBError document (tipoError,
// codigoError, mensajeError). A well formed file gets a TBCOMPROBANTE document: this process's next
// file number, the file name, an integrity code (SHA-1 of the file) and, for each note, its unique
// code and either procesado SI with the next transport code (COT) or procesado NO with its errors
// (dates, CUITs, provinces and units from cot.json, amounts, items, a unique code already given).
using System.Globalization;
using System.Security.Cryptography;
using System.Text;
using System.Text.Json;
using System.Text.RegularExpressions;
using System.Xml.Linq;

namespace StandIn;

/// <summary>
/// All state is static and shared by every request; Gate guards the two counters and Given
/// together.
/// </summary>
public sealed class Cot : IStandInService
{
    static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
    /// <summary>
    /// The body is decoded as Latin-1 so each byte becomes one character and back; encoding the
    /// file content again gives its original bytes for the integrity hash.
    /// </summary>
    static readonly Encoding Latin1 = Encoding.Latin1;

    static readonly object Gate = new();
    /// <summary>
    /// Both counters start at 0, so the first file number is 1 and the first COT is "0000000001".
    /// </summary>
    static long lastComprobante;
    static long lastCot;
    /// <summary>
    /// The COT already given to each unique code, per user CUIT; the same code under a different
    /// CUIT is not a duplicate.
    /// </summary>
    static readonly Dictionary<(string Cuit, string Codigo), string> Given = new();
    static JsonElement? data;

    public IEnumerable<string> Paths => ["/TransporteBienes/SeguridadCliente/presentarRemitos.do"];

    public async Task<IResult> Handle(HttpRequest request, StandInData d)
    {
        data ??= JsonDocument.Parse(File.ReadAllText(Path.Combine(d.Folder, "cot.json"))).RootElement.Clone();
        using var ms = new MemoryStream();
        // The copy stops if the client aborts the request.
        await request.Body.CopyToAsync(ms, request.HttpContext.RequestAborted);
        var parts = Multipart(request.ContentType, Latin1.GetString(ms.ToArray()));
        if (parts == null) return Error("ARCHIVO", "1", "El pedido debe ser multipart/form-data");

        // A missing field counts as "".
        string user = parts.TryGetValue("user", out var u) ? u.Content.Trim() : "";
        string password = parts.TryGetValue("password", out var p) ? p.Content.Trim() : "";
        bool known = data.Value.GetProperty("usuarios").EnumerateArray()
            .Any(x => x.GetProperty("cuit").GetString() == user && x.GetProperty("clave").GetString() == password);
        if (!known) return Error("SEGURIDAD", "10", "Usuario o clave incorrectos");
        if (!parts.TryGetValue("file", out var file) || file.FileName == null)
            return Error("ARCHIVO", "20", "No se recibio el archivo");
        // The name must be TB_, the user's CUIT, an underscore, at least one character that is not
        // a slash or backslash, and .txt, in any case: "TB_<CUIT>_001.txt" passes,
        // "TB_<CUIT>_.txt" does not.
        if (!Regex.IsMatch(file.FileName, "^TB_" + Regex.Escape(user) + "_[^/\\\\]+\\.txt$", RegexOptions.IgnoreCase))
            return Error("ARCHIVO", "21", $"El nombre del archivo {file.FileName} no es TB_{user}_....txt");

        // CRLF, LF and lone CR all end a line, and empty lines are dropped, so the line numbers in
        // later errors count only non-empty lines.
        var lines = file.Content.Split('\r', '\n').Where(l => l != "").Select(l => l.Split('|')).ToList();
        // The header has no trailing bar, so it must split into exactly two fields.
        if (lines.Count == 0 || lines[0][0] != "01" || lines[0].Length != 2)
            return Error("ARCHIVO", "30", "La primera linea debe ser la cabecera 01|CUIT");
        if (lines[0][1] != user) return Error("ARCHIVO", "31", "La CUIT de la cabecera no es la del usuario");
        var remitos = new List<(string[] Campos, List<string[]> Items)>();
        for (int i = 1; i < lines.Count; i++)
        {
            var l = lines[i];
            int n = i + 1;
            // Every other record ends in "|", so splitting adds one empty last field: a note of 44
            // fields splits into 45 parts whose last is "".
            switch (l[0])
            {
                case "02" when l.Length == 45 && l[44] == "":
                    remitos.Add((l, []));
                    break;
                case "03" when l.Length == 9 && l[8] == "":
                    if (remitos.Count == 0) return Error("ARCHIVO", "33", $"Linea {n}: un producto sin remito");
                    remitos[^1].Items.Add(l);
                    break;
                // The footer must be the last line and give the number of notes: a file with three
                // 02 lines needs "04|3|".
                case "04" when l.Length == 3 && l[2] == "":
                    if (i != lines.Count - 1) return Error("ARCHIVO", "34", $"Linea {n}: hay lineas despues del pie");
                    if (remitos.Count == 0) return Error("ARCHIVO", "35", "El archivo no tiene remitos");
                    if (l[1] != remitos.Count.ToString(Inv))
                        return Error("ARCHIVO", "36", $"El pie informa {l[1]} remitos y el archivo tiene {remitos.Count}");
                    break;
                default:
                    return Error("ARCHIVO", "32", $"Linea {n}: registro {l[0]} con {l.Length - 1} campos no es valido");
            }
        }
        // The loop already rejects a footer that is not last; this rejects a file with none.
        if (lines[^1][0] != "04") return Error("ARCHIVO", "37", "Falta el pie 04 del archivo");

        var bytes = Latin1.GetBytes(file.Content);
        var validaciones = new XElement("validacionesRemitos", new XAttribute("class", "list"));
        long numero;
        // Numbering, validation and recording the COT happen under one lock, so the same unique
        // code cannot get two COTs from concurrent uploads, and a second note with the same code
        // in one file is refused by error 102.
        lock (Gate)
        {
            // The file number is used up even when every note is refused.
            numero = ++lastComprobante;
            foreach (var (campos, items) in remitos)
            {
                var errs = Validar(campos, items, user);
                string codigo = campos[2];
                var remito = new XElement("remito", new XElement("numeroUnico", codigo));
                if (errs.Count == 0)
                {
                    // "D10" pads to ten digits: 7 gives "0000000007".
                    string cot = (++lastCot).ToString("D10", Inv);
                    Given[(user, codigo)] = cot;
                    remito.Add(new XElement("procesado", "SI"), new XElement("cot", cot));
                }
                else
                    remito.Add(new XElement("procesado", "NO"),
                        new XElement("errores", new XAttribute("class", "list"),
                            errs.Select(e => new XElement("error", new XElement("codigo", e.Codigo), new XElement("descripcion", e.Descripcion)))));
                validaciones.Add(remito);
            }
        }
        Log.Line($"cot {file.FileName} -> comprobante {numero}: " + string.Join(" ", validaciones.Elements().Select(r =>
            Soap.Text(r, "numeroUnico") + " " + (Soap.Text(r, "cot") is var c && c != "" ? "COT " + c
                : "errores " + string.Join(",", r.Descendants("codigo").Select(x => x.Value))))));
        // The integrity code is the lowercase hex SHA-1 of the file's bytes, 40 characters.
        return Xml(new XElement("TBCOMPROBANTE",
            new XElement("cuitEmpresa", user),
            new XElement("numeroComprobante", numero),
            new XElement("nombreArchivo", file.FileName),
            new XElement("codigoIntegridad", Convert.ToHexString(SHA1.HashData(bytes)).ToLowerInvariant()),
            validaciones));
    }

    /// <summary>
    /// f is the split 02 line with f[0] = "02", so the file's field k sits at index k; every check
    /// runs and all errors are collected. It reads Given, so it is called only under Gate.
    /// </summary>
    static List<(string Codigo, string Descripcion)> Validar(string[] f, List<string[]> items, string user)
    {
        var errs = new List<(string, string)>();
        var emision = Fecha(f[1]);
        if (emision == null) errs.Add(("100", "FECHA_EMISION debe ser AAAAMMDD"));
        if (f[2].Trim() == "") errs.Add(("101", "CODIGO_UNICO es obligatorio"));
        else if (Given.TryGetValue((user, f[2]), out var cot)) errs.Add(("102", $"El CODIGO_UNICO {f[2]} ya tiene el COT {cot}"));
        var salida = Fecha(f[3]);
        if (salida == null) errs.Add(("103", "FECHA_SALIDA_TRANSPORTE debe ser AAAAMMDD"));
        else if (emision != null && salida < emision) errs.Add(("104", "FECHA_SALIDA_TRANSPORTE no puede ser anterior a FECHA_EMISION"));
        // Exactly four digits as a valid time: "0930" passes, "2460" does not.
        if (!DateTime.TryParseExact(f[4], "HHmm", Inv, DateTimeStyles.None, out _)) errs.Add(("105", "HORA_SALIDA_TRANSPORTE debe ser HHMM"));
        if (!InList("sujetosGenerador", f[5])) errs.Add(("106", "SUJETO_GENERADOR no es valido"));
        // Only one of errors 107, 108 and 109 can occur: a recipient who is not a final consumer
        // needs a valid CUIT, a final consumer a document type and number.
        if (!InList("consumidorFinal", f[6])) errs.Add(("107", "DESTINATARIO_CONSUMIDOR_FINAL debe ser 0 o 1"));
        else if (f[6] == "0" && !CuitValida(f[9])) errs.Add(("108", "DESTINATARIO_CUIT no es una CUIT valida"));
        else if (f[6] == "1" && (f[7].Trim() == "" || f[8].Trim() == ""))
            errs.Add(("109", "Un consumidor final debe informar DESTINATARIO_TIPO_DOCUMENTO y DESTINATARIO_DOCUMENTO"));
        if (f[10].Trim() == "") errs.Add(("110", "DESTINATARIO_RAZON_SOCIAL es obligatorio"));
        if (f[12].Trim() == "" || f[19].Trim() == "") errs.Add(("111", "El domicilio de destino debe tener calle y localidad"));
        if (!Listed("provincias", f[20])) errs.Add(("112", $"DESTINO_DOMICILIO_PROVINCIA {f[20]} no es valida"));
        if (!CuitValida(f[23])) errs.Add(("113", "ORIGEN_CUIT no es una CUIT valida"));
        if (f[26].Trim() == "" || f[33].Trim() == "") errs.Add(("114", "El domicilio de origen debe tener calle y localidad"));
        if (!Listed("provincias", f[34])) errs.Add(("115", $"ORIGEN_DOMICILIO_PROVINCIA {f[34]} no es valida"));
        // The carrier CUIT may be left blank; if given it must be valid.
        if (f[35].Trim() != "" && !CuitValida(f[35])) errs.Add(("116", "TRANSPORTISTA_CUIT no es una CUIT valida"));
        // Only digits and a decimal point: "1500.75" passes, "1,500" and "-3" do not.
        if (!decimal.TryParse(f[43], NumberStyles.AllowDecimalPoint, Inv, out _)) errs.Add(("117", "IMPORTE debe ser un numero"));
        if (items.Count == 0) errs.Add(("120", "El remito debe tener al menos un producto"));
        for (int i = 0; i < items.Count; i++)
        {
            var it = items[i];
            // it[0] is "03", so the item's fields start at index 1.
            if (it[1].Trim() == "") errs.Add(("121", $"Producto {i + 1}: CODIGO_UNICO_PRODUCTO es obligatorio"));
            if (!Listed("unidadesMedida", it[2])) errs.Add(("122", $"Producto {i + 1}: RENTAS_CODIGO_UNIDAD_MEDIDA {it[2]} no es valida"));
            if (!decimal.TryParse(it[3], NumberStyles.AllowDecimalPoint, Inv, out var cantidad) || cantidad <= 0)
                errs.Add(("123", $"Producto {i + 1}: CANTIDAD debe ser un numero mayor que cero"));
        }
        return errs;
    }

    /// <summary>The parts of a multipart/form-data body by field name. Header lines may end in CRLF
    /// or LF, and the line break before each boundary belongs to the boundary.</summary>
    static Dictionary<string, (string? FileName, string Content)>? Multipart(string? contentType, string body)
    {
        // The boundary may be quoted or not and ends at a quote, a semicolon or the end of the
        // header; any other content type gives null.
        var m = contentType == null ? null : Regex.Match(contentType, "^multipart/form-data;.*boundary=\"?([^\";]+)\"?", RegexOptions.IgnoreCase);
        if (m == null || !m.Success) return null;
        string delimiter = "--" + m.Groups[1].Value;
        var parts = new Dictionary<string, (string?, string)>(StringComparer.OrdinalIgnoreCase);
        // Chunk 0 is the preamble before the first boundary and is skipped.
        var chunks = body.Split(delimiter);
        for (int i = 1; i < chunks.Length; i++)
        {
            string chunk = chunks[i];
            // A chunk starting with "--" follows the closing boundary, so parsing stops there.
            if (chunk.StartsWith("--")) break;
            // The line break after a boundary and the one before the next boundary are not part of
            // the content.
            chunk = chunk.StartsWith("\r\n") ? chunk[2..] : chunk.StartsWith('\n') ? chunk[1..] : chunk;
            if (chunk.EndsWith("\r\n")) chunk = chunk[..^2];
            else if (chunk.EndsWith('\n')) chunk = chunk[..^1];
            // The headers end at the first blank line; a chunk without one is skipped.
            var sep = Regex.Match(chunk, "\r?\n\r?\n");
            if (!sep.Success) continue;
            string headers = chunk[..sep.Index], content = chunk[(sep.Index + sep.Length)..];
            var name = Regex.Match(headers, "content-disposition:[^\n]*?\\bname=\"([^\"]*)\"", RegexOptions.IgnoreCase);
            if (!name.Success) continue;
            var fileName = Regex.Match(headers, "content-disposition:[^\n]*?\\bfilename=\"([^\"]*)\"", RegexOptions.IgnoreCase);
            // Names are compared without regard to case, and a later part with the same name
            // replaces an earlier one.
            parts[name.Groups[1].Value] = (fileName.Success ? fileName.Groups[1].Value : null, content);
        }
        return parts;
    }

    static IResult Error(string tipo, string codigo, string mensaje)
    {
        Log.Line($"cot -> error {codigo} {mensaje}");
        // The error is reported in the document only; the HTTP status stays 200.
        return Xml(new XElement("TBError", new XElement("tipoError", tipo), new XElement("codigoError", codigo), new XElement("mensajeError", mensaje)));
    }

    static IResult Xml(XElement root)
    {
        var doc = new XDocument(new XDeclaration("1.0", "ISO-8859-1", null), root);
        // XDocument.ToString leaves out the declaration, so it is written in front by hand.
        return Results.Text(doc.Declaration + doc.ToString(SaveOptions.DisableFormatting), "text/xml; charset=ISO-8859-1", Latin1);
    }

    /// <summary>
    /// InList checks lists of plain strings; Listed checks lists of objects by their codigo.
    /// </summary>
    static bool InList(string list, string value) =>
        data!.Value.GetProperty(list).EnumerateArray().Any(x => x.GetString() == value);

    static bool Listed(string list, string codigo) =>
        data!.Value.GetProperty(list).EnumerateArray().Any(x => x.GetProperty("codigo").GetString() == codigo);

    static DateTime? Fecha(string s) =>
        DateTime.TryParseExact(s, "yyyyMMdd", Inv, DateTimeStyles.None, out var f) ? f : null;

    /// <summary>Eleven digits whose last one is the check digit of the first ten (weights 5432765432, modulo 11).</summary>
    static bool CuitValida(string s)
    {
        if (s.Length != 11 || !s.All(char.IsAsciiDigit)) return false;
        int[] w = [5, 4, 3, 2, 7, 6, 5, 4, 3, 2];
        int sum = 0;
        for (int i = 0; i < 10; i++) sum += (s[i] - '0') * w[i];
        // For example, a sum of 148 leaves 148 % 11 = 5, so the check digit must be 6; a remainder
        // of 0 gives 11, taken as 0, and a remainder of 1 gives 10, which no digit matches, so
        // such a number is always invalid.
        int dv = 11 - sum % 11;
        if (dv == 11) dv = 0;
        return dv != 10 && dv == s[10] - '0';
    }
}
