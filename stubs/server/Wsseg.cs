// Stand-in for the tax authority's surety insurance invoice service wsseg (namespace
// http://ar.gov.afip.dif.seg/, /wsseg/service.asmx, document/literal wrapped): the operations the
// proxy 001_WSAFIPFE/src/sAFIP/ServiceTest.vb calls (SEGAuthorize, SEGGetCMP, SEGGetLast_CMP,
// SEGGetLast_ID, SEGGetPARAM_* and SEGDummy). It runs on the voucher engine of Wsbfe.cs with the
// prefix SEG, takes tickets of the login service for "wsseg", has no zones or units and adds
// Imp_otrib_prov to the amounts that make up the total. Lists come from stubs/data/wsseg.json.
namespace StandIn;

public sealed class Wsseg : IStandInService
{
    static readonly Voucher Engine = new("SEG", "wsseg", "wsseg.json", false, ["Imp_otrib_prov"],
        ("http://ar.gov.afip.dif.seg/", false));

    public IEnumerable<string> Paths => ["/wsseg/service.asmx"];

    public Task<IResult> Handle(HttpRequest request, StandInData data) => Engine.Handle(request, data);
}
