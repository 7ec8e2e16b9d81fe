// Stand-in data: the lookup tables the stand-in services answer from (stubs/data/*.json), and a
// one-line log of each call.
using System.Text.Json;

namespace StandIn;

public sealed class StandInData
{
    /// <summary>Service names the login service issues tickets for (wsaa.json "services").</summary>
    public required HashSet<string> Services { get; init; }
    /// <summary>The data folder (stubs/data), for the services that read a file of their own.</summary>
    public required string Folder { get; init; }
    /// <summary>The contents of wsfev1.json.</summary>
    public required JsonElement Wsfev1 { get; init; }

    public static StandInData Load(string folder)
    {
        using var wsaa = JsonDocument.Parse(File.ReadAllText(Path.Combine(folder, "wsaa.json")));
        var services = wsaa.RootElement.GetProperty("services").EnumerateArray()
            .Select(e => e.GetString()!).ToHashSet(StringComparer.Ordinal);
        var fe = JsonDocument.Parse(File.ReadAllText(Path.Combine(folder, "wsfev1.json")));
        return new StandInData { Folder = folder, Services = services, Wsfev1 = fe.RootElement.Clone() };
    }
}

/// <summary>A stand-in service: the paths it answers POST requests on (any of the mapped host
/// names) and its handler. Program maps every class of this project that implements it.</summary>
public interface IStandInService
{
    IEnumerable<string> Paths { get; }
    Task<IResult> Handle(HttpRequest request, StandInData data);
}

/// <summary>A stand-in service whose paths answer other HTTP methods than POST (REST services).</summary>
public interface IStandInMethods
{
    IEnumerable<string> Methods { get; }
}

public static class Log
{
    public static void Line(string s) => Console.WriteLine($"{DateTime.Now:HH:mm:ss} {s}");
}
