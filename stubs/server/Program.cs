// Stand-in for the tax authority's homologation servers (wsaahomo, wswhomo and the other
// homologation host names mapped to 127.0.0.1 by stubs/start): one Kestrel process that answers
// the login service WSAA, the electronic invoice service wsfev1 and every IStandInService of this
// project over https and http.
// Options: --cert and --key (PEM server certificate), --data (folder with wsaa.json and
// wsfev1.json), --bind (address, default 127.0.0.1), --https-port (443), --http-port (80),
// --extra-port (one more http port, e.g. 8000 for the valrolio test service's localhost:8000).
using System.Net;
using System.Security.Authentication;
using System.Security.Cryptography.X509Certificates;
using StandIn;

var builder = WebApplication.CreateBuilder(args);
builder.Logging.SetMinimumLevel(LogLevel.Warning);
var cfg = builder.Configuration;
var bind = IPAddress.Parse(cfg["bind"] ?? "127.0.0.1");
var data = StandInData.Load(cfg["data"] ?? Path.Combine(AppContext.BaseDirectory, "data"));
var cert = X509Certificate2.CreateFromPemFile(cfg["cert"] ?? "server.crt", cfg["key"] ?? "server.key");

builder.WebHost.ConfigureKestrel(k =>
{
    k.Listen(bind, int.Parse(cfg["http-port"] ?? "80"));
    // TLS 1.0 and 1.1 too: the PAMI service client of the pq* jobs asks for TLS 1.0 only.
#pragma warning disable SYSLIB0039
    k.Listen(bind, int.Parse(cfg["https-port"] ?? "443"), o => o.UseHttps(h =>
    {
        h.ServerCertificate = cert;
        h.SslProtocols = SslProtocols.Tls | SslProtocols.Tls11 | SslProtocols.Tls12 | SslProtocols.Tls13;
    }));
#pragma warning restore SYSLIB0039
    if (cfg["extra-port"] is string extra) k.Listen(bind, int.Parse(extra));
});

var app = builder.Build();
app.MapGet("/", () => "stand-in up\n");
app.MapPost("/ws/services/LoginCms", (HttpRequest req) => Wsaa.Handle(req, data));
app.MapPost("/wsfev1/service.asmx", (HttpRequest req) => Wsfev1.Handle(req, data));
foreach (var t in typeof(IStandInService).Assembly.GetTypes().Where(t => t.IsClass && typeof(IStandInService).IsAssignableFrom(t)))
{
    var service = (IStandInService)Activator.CreateInstance(t)!;
    foreach (var path in service.Paths)
        app.MapMethods(path, service is IStandInMethods m ? m.Methods : ["POST"], (HttpRequest req) => service.Handle(req, data));
}
app.Run();
