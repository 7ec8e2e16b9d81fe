Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace bAFIP1

    ''' <summary>
    ''' SOAP client of the bonus invoice service v1 (wsbfev1), document/literal and wrapped, with the operations that
    ''' Factura calls. Url starts at https://servicios1.afip.gov.ar/wsbfev1/service.asmx; Factura sets it in fiscal mode from bDireccionServicioURL1.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Web.Services.WebServiceBinding(Name:="ServiceSoap", [Namespace]:="http://ar.gov.afip.dif.bfev1/")>
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Each instance carries its own Url, Timeout and credentials, inherited from
        ''' SoapHttpClientProtocol. Invoke reads Url at the moment of a call, so a caller may
        ''' replace it at any point before an operation, and every later call on that instance goes
        ''' to the new address.
        ''' </summary>
        Public Sub New()
            ' The base constructor must run first because it prepares the protocol state that Url
            ' and Invoke rely on. Timeout starts at 100000 ms, so a call with no answer by then
            ' ends in a WebException unless the caller changes Timeout.
            MyBase.New
            ' Default endpoint. Nothing here reads this literal again, so any later assignment to
            ' Url wins.
            Me.Url = "https://servicios1.afip.gov.ar/wsbfev1/service.asmx"
        End Sub

        ''' <summary>
        ''' With Literal use and Wrapped style, the request body is one element named after the
        ''' operation, in the namespace given above. Its child elements are named after the
        ''' parameters, here Auth then Cmp, so renaming or reordering the parameters changes the XML
        ''' the service receives. The first argument is sent as the SOAPAction header and must stay
        ''' in step with the binding namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.bfev1/BFEAuthorize", RequestNamespace:="http://ar.gov.afip.dif.bfev1/", ResponseNamespace:="http://ar.gov.afip.dif.bfev1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function BFEAuthorize(ByVal Auth As ClsBFEAuthRequest, ByVal Cmp As ClsBFERequest) As BFEResponseAuthorize
            ' Invoke finds this method's attributes by the name string, so the string must equal
            ' the method's own name, and the argument array must follow the signature order. The
            ' call blocks until the reply arrives. A SOAP fault surfaces as SoapException and a
            ' transport failure as WebException, and in both cases no response object is returned.
            Dim results() As Object = Me.Invoke("BFEAuthorize", New Object() {Auth, Cmp})
            ' results(0) holds the deserialized return element. Further slots would exist only for
            ' ByRef parameters, and there are none here.
            Return CType(results(0), BFEResponseAuthorize)
        End Function

        ''' <summary>
        ''' Cmp picks one stored voucher by type, point of sale and number (see ClsBFEGetCMP). The
        ''' reply's fields hold whatever element values the service sent back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.bfev1/BFEGetCMP", RequestNamespace:="http://ar.gov.afip.dif.bfev1/", ResponseNamespace:="http://ar.gov.afip.dif.bfev1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function BFEGetCMP(ByVal Auth As ClsBFEAuthRequest, ByVal Cmp As ClsBFEGetCMP) As BFEGetCMPResponse
            Dim results() As Object = Me.Invoke("BFEGetCMP", New Object() {Auth, Cmp})
            Return CType(results(0), BFEGetCMPResponse)
        End Function

        ''' <summary>
        ''' Unlike its neighbours, this operation takes a single ClsBFE_LastCMP, serialized under
        ''' the element name Auth. No separate ClsBFEAuthRequest is sent, so everything the request
        ''' needs must travel inside that one object.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.bfev1/BFEGetLast_CMP", RequestNamespace:="http://ar.gov.afip.dif.bfev1/", ResponseNamespace:="http://ar.gov.afip.dif.bfev1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function BFEGetLast_CMP(ByVal Auth As ClsBFE_LastCMP) As BFEResponseLast_CMP
            Dim results() As Object = Me.Invoke("BFEGetLast_CMP", New Object() {Auth})
            Return CType(results(0), BFEResponseLast_CMP)
        End Function

        ''' <summary>
        ''' Auth-only queries like this one send just the Auth element inside the wrapper. They
        ''' differ only in operation name and reply type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.bfev1/BFEGetLast_ID", RequestNamespace:="http://ar.gov.afip.dif.bfev1/", ResponseNamespace:="http://ar.gov.afip.dif.bfev1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function BFEGetLast_ID(ByVal Auth As ClsBFEAuthRequest) As BFEResponse_LastID
            Dim results() As Object = Me.Invoke("BFEGetLast_ID", New Object() {Auth})
            Return CType(results(0), BFEResponse_LastID)
        End Function

        ''' <summary>
        ''' The reply class decides which result elements are read back. XmlSerializer skips reply
        ''' elements the class does not declare instead of failing, so extra data from the service
        ''' is dropped without notice.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.bfev1/BFEGetPARAM_MON", RequestNamespace:="http://ar.gov.afip.dif.bfev1/", ResponseNamespace:="http://ar.gov.afip.dif.bfev1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function BFEGetPARAM_MON(ByVal Auth As ClsBFEAuthRequest) As BFEResponse_Mon
            Dim results() As Object = Me.Invoke("BFEGetPARAM_MON", New Object() {Auth})
            Return CType(results(0), BFEResponse_Mon)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.bfev1/BFEGetPARAM_NCM", RequestNamespace:="http://ar.gov.afip.dif.bfev1/", ResponseNamespace:="http://ar.gov.afip.dif.bfev1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function BFEGetPARAM_NCM(ByVal Auth As ClsBFEAuthRequest) As BFEResponse_NCM
            Dim results() As Object = Me.Invoke("BFEGetPARAM_NCM", New Object() {Auth})
            Return CType(results(0), BFEResponse_NCM)
        End Function

        ''' <summary>
        ''' Rows of this reply arrive as an array in BFEResultGet. When that element is absent, the
        ''' property stays Nothing rather than becoming an empty array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.bfev1/BFEGetPARAM_Tipo_Cbte", RequestNamespace:="http://ar.gov.afip.dif.bfev1/", ResponseNamespace:="http://ar.gov.afip.dif.bfev1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function BFEGetPARAM_Tipo_Cbte(ByVal Auth As ClsBFEAuthRequest) As BFEResponse_Tipo_Cbte
            Dim results() As Object = Me.Invoke("BFEGetPARAM_Tipo_Cbte", New Object() {Auth})
            Return CType(results(0), BFEResponse_Tipo_Cbte)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.bfev1/BFEGetPARAM_Tipo_IVA", RequestNamespace:="http://ar.gov.afip.dif.bfev1/", ResponseNamespace:="http://ar.gov.afip.dif.bfev1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function BFEGetPARAM_Tipo_IVA(ByVal Auth As ClsBFEAuthRequest) As BFEResponse_Tipo_IVA
            Dim results() As Object = Me.Invoke("BFEGetPARAM_Tipo_IVA", New Object() {Auth})
            Return CType(results(0), BFEResponse_Tipo_IVA)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.bfev1/BFEGetPARAM_Tipo_doc", RequestNamespace:="http://ar.gov.afip.dif.bfev1/", ResponseNamespace:="http://ar.gov.afip.dif.bfev1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function BFEGetPARAM_Tipo_doc(ByVal Auth As ClsBFEAuthRequest) As BFEResponse_Tipo_doc
            Dim results() As Object = Me.Invoke("BFEGetPARAM_Tipo_doc", New Object() {Auth})
            Return CType(results(0), BFEResponse_Tipo_doc)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.bfev1/BFEGetPARAM_UMed", RequestNamespace:="http://ar.gov.afip.dif.bfev1/", ResponseNamespace:="http://ar.gov.afip.dif.bfev1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function BFEGetPARAM_UMed(ByVal Auth As ClsBFEAuthRequest) As BFEResponse_Umed
            Dim results() As Object = Me.Invoke("BFEGetPARAM_UMed", New Object() {Auth})
            Return CType(results(0), BFEResponse_Umed)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.bfev1/BFEGetPARAM_Zonas", RequestNamespace:="http://ar.gov.afip.dif.bfev1/", ResponseNamespace:="http://ar.gov.afip.dif.bfev1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function BFEGetPARAM_Zonas(ByVal Auth As ClsBFEAuthRequest) As BFEResponse_Zon
            Dim results() As Object = Me.Invoke("BFEGetPARAM_Zonas", New Object() {Auth})
            Return CType(results(0), BFEResponse_Zon)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.bfev1/BFEGetPARAM_Tipo_Opc", RequestNamespace:="http://ar.gov.afip.dif.bfev1/", ResponseNamespace:="http://ar.gov.afip.dif.bfev1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function BFEGetPARAM_Tipo_Opc(ByVal Auth As ClsBFEAuthRequest) As BFEResponse_Opc
            Dim results() As Object = Me.Invoke("BFEGetPARAM_Tipo_Opc", New Object() {Auth})
            Return CType(results(0), BFEResponse_Opc)
        End Function

        ''' <summary>
        ''' MonId and FchCotiz travel as plain strings, exactly as given. Nothing here checks the
        ''' currency code or the date text, so the caller must already hold them in the form the
        ''' service accepts.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.bfev1/BFEGetCotizacion", RequestNamespace:="http://ar.gov.afip.dif.bfev1/", ResponseNamespace:="http://ar.gov.afip.dif.bfev1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function BFEGetCotizacion(ByVal Auth As ClsBFEAuthRequest, ByVal MonId As String, ByVal FchCotiz As String) As BFEResponse_Cotizacion
            Dim results() As Object = Me.Invoke("BFEGetCotizacion", New Object() {Auth, MonId, FchCotiz})
            Return CType(results(0), BFEResponse_Cotizacion)
        End Function

        ''' <summary>
        ''' ClaseCmp is passed through unchanged as a string element after Auth. A Nothing value is
        ''' left out of the request rather than sent empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.bfev1/BFEGetPARAM_CondicionIvaReceptor", RequestNamespace:="http://ar.gov.afip.dif.bfev1/", ResponseNamespace:="http://ar.gov.afip.dif.bfev1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function BFEGetPARAM_CondicionIvaReceptor(ByVal Auth As ClsBFEAuthRequest, ByVal ClaseCmp As String) As BFEResponse_CondicionIvaReceptor
            Dim results() As Object = Me.Invoke("BFEGetPARAM_CondicionIvaReceptor", New Object() {Auth, ClaseCmp})
            Return CType(results(0), BFEResponse_CondicionIvaReceptor)
        End Function

        ''' <summary>
        ''' Sends an empty wrapper with no Auth element, so it can be used to check that the
        ''' endpoint answers without building any credentials.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.bfev1/BFEDummy", RequestNamespace:="http://ar.gov.afip.dif.bfev1/", ResponseNamespace:="http://ar.gov.afip.dif.bfev1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function BFEDummy() As DummyResponse
            ' Invoke still needs an argument array even when there are no parameters, hence the
            ' empty one.
            Dim results() As Object = Me.Invoke("BFEDummy", New Object() {})
            Return CType(results(0), DummyResponse)
        End Function

    End Class

End Namespace
