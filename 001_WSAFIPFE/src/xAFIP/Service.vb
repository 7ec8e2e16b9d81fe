Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace xAFIP

    ''' <summary>
    ''' SOAP client of the export invoice service (wsfex), document/literal and wrapped, with the operations that
    ''' Factura calls. Url starts at https://servicios1.afip.gov.ar/wsfex/service.asmx; Factura sets it in fiscal mode from xDireccionServicioURL.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Web.Services.WebServiceBinding(Name:="ServiceSoap", [Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' MyBase.New sets up the SOAP client, and the Url set here is only a default; Invoke reads
        ''' Url when each call is made, so assigning Url after construction redirects every later
        ''' call.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = "https://servicios1.afip.gov.ar/wsfex/service.asmx"
        End Sub

        ''' <summary>
        ''' Wrapped document/literal: the request body is one FEXAuthorize element in the given
        ''' namespace whose children are named after the parameters, here Auth and Cmp, so renaming
        ''' a parameter changes the XML sent; the first argument is the SOAPAction header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.fex/FEXAuthorize", RequestNamespace:="http://ar.gov.afip.dif.fex/", ResponseNamespace:="http://ar.gov.afip.dif.fex/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function FEXAuthorize(ByVal Auth As ClsFEXAuthRequest, ByVal Cmp As ClsFEXRequest) As FEXResponseAuthorize
            ' Invoke finds this method's metadata by the name string, so the string must match the
            ' .NET method name; it serializes the array in parameter order, posts synchronously
            ' and blocks until a reply or fault arrives, turning a SOAP fault into a
            ' SoapException.
            Dim results() As Object = Me.Invoke("FEXAuthorize", New Object() {Auth, Cmp})
            ' results(0) is the deserialized return element; errors the service reports as data
            ' come back inside FEXErr of this object rather than as an exception, so a normal
            ' return does not by itself mean the request was accepted.
            Return CType(results(0), FEXResponseAuthorize)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.fex/FEXGetCMP", RequestNamespace:="http://ar.gov.afip.dif.fex/", ResponseNamespace:="http://ar.gov.afip.dif.fex/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function FEXGetCMP(ByVal Auth As ClsFEXAuthRequest, ByVal Cmp As ClsFEXGetCMP) As FEXGetCMPResponse
            ' Sends the auth block and a ClsFEXGetCMP as the Auth and Cmp elements and returns the
            ' reply cast to FEXGetCMPResponse.
            Dim results() As Object = Me.Invoke("FEXGetCMP", New Object() {Auth, Cmp})
            Return CType(results(0), FEXGetCMPResponse)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.fex/FEXGetLast_CMP", RequestNamespace:="http://ar.gov.afip.dif.fex/", ResponseNamespace:="http://ar.gov.afip.dif.fex/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function FEXGetLast_CMP(ByVal Auth As ClsFEX_LastCMP) As FEXResponseLast_CMP
            ' Unlike the other operations that send credentials, it takes no ClsFEXAuthRequest:
            ' its single argument is a ClsFEX_LastCMP carrying Token, Sign and Cuit itself
            ' together with Pto_venta and Tipo_cbte.
            Dim results() As Object = Me.Invoke("FEXGetLast_CMP", New Object() {Auth})
            Return CType(results(0), FEXResponseLast_CMP)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.fex/FEXGetLast_ID", RequestNamespace:="http://ar.gov.afip.dif.fex/", ResponseNamespace:="http://ar.gov.afip.dif.fex/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function FEXGetLast_ID(ByVal Auth As ClsFEXAuthRequest) As FEXResponse_LastID
            ' Needs only the auth block; the returned Id sits in FEXResultGet.Id, a single object
            ' rather than a list.
            Dim results() As Object = Me.Invoke("FEXGetLast_ID", New Object() {Auth})
            Return CType(results(0), FEXResponse_LastID)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.fex/FEXCheck_Permiso", RequestNamespace:="http://ar.gov.afip.dif.fex/", ResponseNamespace:="http://ar.gov.afip.dif.fex/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function FEXCheck_Permiso(ByVal Auth As ClsFEXAuthRequest, ByVal ID_Permiso As String, ByVal Dst_merc As Integer) As FEXResponse_CheckPermiso
            ' Scalars and objects mix in the wrapper: ID_Permiso goes out as a string element and
            ' Dst_merc as an int element, both named exactly as the parameters.
            Dim results() As Object = Me.Invoke("FEXCheck_Permiso", New Object() {Auth, ID_Permiso, Dst_merc})
            Return CType(results(0), FEXResponse_CheckPermiso)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.fex/FEXGetPARAM_Tipo_Cbte", RequestNamespace:="http://ar.gov.afip.dif.fex/", ResponseNamespace:="http://ar.gov.afip.dif.fex/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function FEXGetPARAM_Tipo_Cbte(ByVal Auth As ClsFEXAuthRequest) As FEXResponse_Tipo_Cbte
            ' All FEXGetPARAM_ calls here send the auth block; FEXGetPARAM_Ctz alone adds an
            ' argument, Mon_id, and alone returns a single FEXResultGet object instead of an array
            ' of entries.
            Dim results() As Object = Me.Invoke("FEXGetPARAM_Tipo_Cbte", New Object() {Auth})
            Return CType(results(0), FEXResponse_Tipo_Cbte)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.fex/FEXGetPARAM_Ctz", RequestNamespace:="http://ar.gov.afip.dif.fex/", ResponseNamespace:="http://ar.gov.afip.dif.fex/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function FEXGetPARAM_Ctz(ByVal Auth As ClsFEXAuthRequest, ByVal Mon_id As String) As FEXResponse_Ctz
            ' Mon_id travels as an element of that name and has the same String type as Mon_Id in
            ' the FEXGetPARAM_MON results.
            Dim results() As Object = Me.Invoke("FEXGetPARAM_Ctz", New Object() {Auth, Mon_id})
            Return CType(results(0), FEXResponse_Ctz)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.fex/FEXGetPARAM_Tipo_Expo", RequestNamespace:="http://ar.gov.afip.dif.fex/", ResponseNamespace:="http://ar.gov.afip.dif.fex/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function FEXGetPARAM_Tipo_Expo(ByVal Auth As ClsFEXAuthRequest) As FEXResponse_Tex
            Dim results() As Object = Me.Invoke("FEXGetPARAM_Tipo_Expo", New Object() {Auth})
            Return CType(results(0), FEXResponse_Tex)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.fex/FEXGetPARAM_Incoterms", RequestNamespace:="http://ar.gov.afip.dif.fex/", ResponseNamespace:="http://ar.gov.afip.dif.fex/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function FEXGetPARAM_Incoterms(ByVal Auth As ClsFEXAuthRequest) As FEXResponse_Inc
            ' Incoterm ids come back as strings in Inc_Id, unlike the Short ids of most other
            ' lookups.
            Dim results() As Object = Me.Invoke("FEXGetPARAM_Incoterms", New Object() {Auth})
            Return CType(results(0), FEXResponse_Inc)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.fex/FEXGetPARAM_Idiomas", RequestNamespace:="http://ar.gov.afip.dif.fex/", ResponseNamespace:="http://ar.gov.afip.dif.fex/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function FEXGetPARAM_Idiomas(ByVal Auth As ClsFEXAuthRequest) As FEXResponse_Idi
            Dim results() As Object = Me.Invoke("FEXGetPARAM_Idiomas", New Object() {Auth})
            Return CType(results(0), FEXResponse_Idi)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.fex/FEXGetPARAM_UMed", RequestNamespace:="http://ar.gov.afip.dif.fex/", ResponseNamespace:="http://ar.gov.afip.dif.fex/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function FEXGetPARAM_UMed(ByVal Auth As ClsFEXAuthRequest) As FEXResponse_Umed
            ' Unit ids come back as Integer Umed_Id, the type of Item.Pro_umed.
            Dim results() As Object = Me.Invoke("FEXGetPARAM_UMed", New Object() {Auth})
            Return CType(results(0), FEXResponse_Umed)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.fex/FEXGetPARAM_DST_pais", RequestNamespace:="http://ar.gov.afip.dif.fex/", ResponseNamespace:="http://ar.gov.afip.dif.fex/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function FEXGetPARAM_DST_pais(ByVal Auth As ClsFEXAuthRequest) As FEXResponse_DST_pais
            ' Destination countries carry a Short code, while FEXGetPARAM_DST_CUIT below returns
            ' Long CUIT numbers with a description.
            Dim results() As Object = Me.Invoke("FEXGetPARAM_DST_pais", New Object() {Auth})
            Return CType(results(0), FEXResponse_DST_pais)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.fex/FEXGetPARAM_DST_CUIT", RequestNamespace:="http://ar.gov.afip.dif.fex/", ResponseNamespace:="http://ar.gov.afip.dif.fex/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function FEXGetPARAM_DST_CUIT(ByVal Auth As ClsFEXAuthRequest) As FEXResponse_DST_cuit
            Dim results() As Object = Me.Invoke("FEXGetPARAM_DST_CUIT", New Object() {Auth})
            Return CType(results(0), FEXResponse_DST_cuit)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.fex/FEXGetPARAM_MON", RequestNamespace:="http://ar.gov.afip.dif.fex/", ResponseNamespace:="http://ar.gov.afip.dif.fex/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function FEXGetPARAM_MON(ByVal Auth As ClsFEXAuthRequest) As FEXResponse_Mon
            Dim results() As Object = Me.Invoke("FEXGetPARAM_MON", New Object() {Auth})
            Return CType(results(0), FEXResponse_Mon)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.fex/FEXDummy", RequestNamespace:="http://ar.gov.afip.dif.fex/", ResponseNamespace:="http://ar.gov.afip.dif.fex/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function FEXDummy() As DummyResponse
            ' Sends an empty wrapper with no credentials and returns the three server status
            ' strings directly, with no FEXErr or FEXEvents around them.
            Dim results() As Object = Me.Invoke("FEXDummy", New Object() {})
            Return CType(results(0), DummyResponse)
        End Function

    End Class

End Namespace
