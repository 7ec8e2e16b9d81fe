Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace sAFIPTest

    ''' <summary>
    ''' SOAP client of the surety insurance service (wsseg), document/literal and wrapped, with the operations that
    ''' Factura calls. Url starts at https://wswhomo.afip.gov.ar/wsseg/service.asmx.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Web.Services.WebServiceBinding(Name:="ServiceSoap", [Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Same operations, SOAP actions and namespaces as sAFIP.Service, but aimed at the wswhomo
        ''' host. The wire format matches, and only the endpoint differs.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = "https://wswhomo.afip.gov.ar/wsseg/service.asmx"
        End Sub

        ''' <summary>
        ''' Parameter and return types here resolve to the sAFIPTest classes, which are distinct CLR
        ''' types from the same-named sAFIP ones. Objects built for one client cannot be passed to
        ''' the other without copying them field by field.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.seg/SEGAuthorize", RequestNamespace:="http://ar.gov.afip.dif.seg/", ResponseNamespace:="http://ar.gov.afip.dif.seg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function SEGAuthorize(ByVal Auth As ClsSEGAuthRequest, ByVal Cmp As ClsSEGRequest) As SEGResponseAuthorize
            ' The method name string must stay equal to the method's own name, because Invoke uses
            ' it to find the SoapDocumentMethod metadata that drives serialization.
            Dim results() As Object = Me.Invoke("SEGAuthorize", New Object() {Auth, Cmp})
            ' A reply whose SEGErr is filled still returns here. Only a SOAP fault raises
            ' SoapException, and HTTP failures raise WebException.
            Return CType(results(0), SEGResponseAuthorize)
        End Function

        ''' <summary>
        ''' Wrapped style: the SEGGetCMP request element holds Auth and then Cmp, each named after
        ''' its parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.seg/SEGGetCMP", RequestNamespace:="http://ar.gov.afip.dif.seg/", ResponseNamespace:="http://ar.gov.afip.dif.seg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function SEGGetCMP(ByVal Auth As ClsSEGAuthRequest, ByVal Cmp As ClsSEGGetCMP) As SEGGetCMPResponse
            ' The ClsSEGGetCMP argument carries only Tipo_cbte, Punto_vta and Cbte_nro; every
            ' other field of the reply comes from the server.
            Dim results() As Object = Me.Invoke("SEGGetCMP", New Object() {Auth, Cmp})
            Return CType(results(0), SEGGetCMPResponse)
        End Function

        ''' <summary>
        ''' ClsSEG_LastCMP bundles Token, Sign and Cuit with Pto_venta and Tipo_cbte, so credentials
        ''' and selection travel together inside the single Auth element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.seg/SEGGetLast_CMP", RequestNamespace:="http://ar.gov.afip.dif.seg/", ResponseNamespace:="http://ar.gov.afip.dif.seg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function SEGGetLast_CMP(ByVal Auth As ClsSEG_LastCMP) As SEGResponseLast_CMP
            ' One entry, matching the single declared parameter.
            Dim results() As Object = Me.Invoke("SEGGetLast_CMP", New Object() {Auth})
            Return CType(results(0), SEGResponseLast_CMP)
        End Function

        ''' <summary>
        ''' The remaining authenticated operations send only the ClsSEGAuthRequest and differ just
        ''' in action name and reply type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.seg/SEGGetLast_ID", RequestNamespace:="http://ar.gov.afip.dif.seg/", ResponseNamespace:="http://ar.gov.afip.dif.seg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function SEGGetLast_ID(ByVal Auth As ClsSEGAuthRequest) As SEGResponse_LastID
            Dim results() As Object = Me.Invoke("SEGGetLast_ID", New Object() {Auth})
            ' Returns the SEGResponse_LastID wrapper unopened; its SEGResultGet holds the Id when
            ' the server supplied one.
            Return CType(results(0), SEGResponse_LastID)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.seg/SEGGetPARAM_MON", RequestNamespace:="http://ar.gov.afip.dif.seg/", ResponseNamespace:="http://ar.gov.afip.dif.seg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function SEGGetPARAM_MON(ByVal Auth As ClsSEGAuthRequest) As SEGResponse_Mon
            ' The call is synchronous: the thread waits for the reply until Timeout, after which a
            ' WebException is thrown.
            Dim results() As Object = Me.Invoke("SEGGetPARAM_MON", New Object() {Auth})
            Return CType(results(0), SEGResponse_Mon)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.seg/SEGGetPARAM_Tipo_Cbte", RequestNamespace:="http://ar.gov.afip.dif.seg/", ResponseNamespace:="http://ar.gov.afip.dif.seg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function SEGGetPARAM_Tipo_Cbte(ByVal Auth As ClsSEGAuthRequest) As SEGResponse_Tipo_Cbte
            Dim results() As Object = Me.Invoke("SEGGetPARAM_Tipo_Cbte", New Object() {Auth})
            ' The reply list arrives as an array in SEGResultGet, and this method does not check
            ' it for Nothing or emptiness.
            Return CType(results(0), SEGResponse_Tipo_Cbte)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.seg/SEGGetPARAM_Tipo_IVA", RequestNamespace:="http://ar.gov.afip.dif.seg/", ResponseNamespace:="http://ar.gov.afip.dif.seg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function SEGGetPARAM_Tipo_IVA(ByVal Auth As ClsSEGAuthRequest) As SEGResponse_Tipo_IVA
            Dim results() As Object = Me.Invoke("SEGGetPARAM_Tipo_IVA", New Object() {Auth})
            Return CType(results(0), SEGResponse_Tipo_IVA)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.seg/SEGGetPARAM_Tipo_doc", RequestNamespace:="http://ar.gov.afip.dif.seg/", ResponseNamespace:="http://ar.gov.afip.dif.seg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function SEGGetPARAM_Tipo_doc(ByVal Auth As ClsSEGAuthRequest) As SEGResponse_Tipo_doc
            Dim results() As Object = Me.Invoke("SEGGetPARAM_Tipo_doc", New Object() {Auth})
            Return CType(results(0), SEGResponse_Tipo_doc)
        End Function

        ''' <summary>
        ''' Takes no credentials and no parameters, so the request body is an empty SEGDummy
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.seg/SEGDummy", RequestNamespace:="http://ar.gov.afip.dif.seg/", ResponseNamespace:="http://ar.gov.afip.dif.seg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function SEGDummy() As DummyResponse
            ' Invoke needs an array with one entry per parameter, here none, so an empty array is
            ' passed.
            Dim results() As Object = Me.Invoke("SEGDummy", New Object() {})
            ' DummyResponse exposes AppServer, DbServer and AuthServer as strings, and each is
            ' Nothing if its element is missing.
            Return CType(results(0), DummyResponse)
        End Function

    End Class

End Namespace
