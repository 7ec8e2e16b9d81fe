Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace dAFIPTest

    ''' <summary>
    ''' SOAP client of the depositary notices service (wDigDepFiel), document/literal and wrapped,
    ''' with the operations that Factura calls (dDummy, dAvisoDigit, dAvisoRecepAcept), written from
    ''' those callers. Url starts at https://fwshomo.afip.gov.ar/wsdigdepfiel/wDigDepFiel, the
    ''' homologation address, since the callers set none.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Web.Services.WebServiceBinding(Name:="wDigDepFielSoap", [Namespace]:="http://ar.gov.afip.dif.wDigDepFiel/")>
    Public Class wDigDepFiel
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Url is assigned after MyBase.New, so this address is the starting value; assigning Url
        ''' on an instance later sends its calls elsewhere.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = "https://fwshomo.afip.gov.ar/wsdigdepfiel/wDigDepFiel"
        End Sub

        ''' <summary>
        ''' Wrapped literal document style: the request body is one Dummy element in the request
        ''' namespace, here with no children, and the first argument is the SOAPAction sent with it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.wDigDepFiel/Dummy", RequestNamespace:="http://ar.gov.afip.dif.wDigDepFiel/", ResponseNamespace:="http://ar.gov.afip.dif.wDigDepFiel/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function Dummy() As WsDummyResponse
            ' Invoke looks up the SOAP method by this name string, so it must match the method's
            ' name; New Object(-1) {} is a zero-length argument array, since Dummy takes no
            ' parameters.
            Dim results() As Object = Me.Invoke("Dummy", New Object(-1) {})
            ' results(0) holds the reply's return element, read as the method's return type.
            Return CType(results(0), WsDummyResponse)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.wDigDepFiel/AvisoDigit", RequestNamespace:="http://ar.gov.afip.dif.wDigDepFiel/", ResponseNamespace:="http://ar.gov.afip.dif.wDigDepFiel/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function AvisoDigit(ByVal autenticacion As Autenticacion, ByVal nroLegajo As String, ByVal cuitDeclarante As String, ByVal cuitPSAD As String, ByVal cuitIE As String, ByVal cuitATA As String, ByVal codigo As String, ByVal url As String, ByVal familias() As Familia, ByVal ticket As String, ByVal hashing As String, ByVal cantidadTotal As Integer) As Recibo
            ' Values in this array must follow the parameter list order, since each is written
            ' under the name of the parameter in the same position; swapping two String arguments
            ' would compile and send them under the wrong element names.
            Dim results() As Object = Me.Invoke("AvisoDigit", New Object() {autenticacion, nroLegajo, cuitDeclarante, cuitPSAD, cuitIE, cuitATA, codigo, url, familias, ticket, hashing, cantidadTotal})
            Return CType(results(0), Recibo)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethod("http://ar.gov.afip.dif.wDigDepFiel/AvisoRecepAcept", RequestNamespace:="http://ar.gov.afip.dif.wDigDepFiel/", ResponseNamespace:="http://ar.gov.afip.dif.wDigDepFiel/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function AvisoRecepAcept(ByVal autenticacion As Autenticacion, ByVal nroLegajo As String, ByVal cuitDeclarante As String, ByVal cuitPSAD As String, ByVal cuitIE As String, ByVal codigo As String, ByVal fechaHoraAcept As Date, ByVal ticket As String) As Recibo
            ' fechaHoraAcept is a Date, so XmlSerializer writes it as xsd:dateTime text with its
            ' time part and, when its Kind is Local or Utc, an offset or Z.
            Dim results() As Object = Me.Invoke("AvisoRecepAcept", New Object() {autenticacion, nroLegajo, cuitDeclarante, cuitPSAD, cuitIE, codigo, fechaHoraAcept, ticket})
            Return CType(results(0), Recibo)
        End Function

    End Class

End Namespace
