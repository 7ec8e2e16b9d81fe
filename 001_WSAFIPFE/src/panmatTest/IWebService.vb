Option Strict Off
Option Explicit On

Imports System
Imports System.ServiceModel
Imports System.Xml.Serialization

Namespace panmatTest
    
    ''' <summary>
    ''' Service contract of the product traceability web service, one operation per message pair
    ''' that WebServiceClient implements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://business.webservice.inssjp.com/", ConfigurationName:="panmatTest.IWebService")>  _
    Public Interface IWebService
        
        ''' <summary>
        ''' Every operation sends an empty SOAP action, and ReplyAction "*" lets the client accept a
        ''' reply whatever action header it carries. SupportFaults sends fault details through
        ''' XmlSerializer as well, so fault detail types must be XmlSerializer-compatible.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(webServiceResponse))>  _
        Function informarProducto(ByVal request As informarProducto) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> informarProductoResponse
        
        ''' <summary>
        ''' ServiceKnownType registers webServiceResponse with the serializer for this operation.
        ''' Each operation repeats it, so a new operation whose reply can carry that type needs the
        ''' same attribute.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(webServiceResponse))>  _
        Function getTransaccionesWS(ByVal request As getTransaccionesWS) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> getTransaccionesWSResponse
        
        ''' <summary>
        ''' MessageParameter names the reply part "return", so the response is matched on an element
        ''' of that name rather than one derived from the method name.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(webServiceResponse))>  _
        Function getCatalogoElectronicoByGLN(ByVal request As getCatalogoElectronicoByGLN) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> getCatalogoElectronicoByGLNResponse
        
        ''' <summary>
        ''' OperationContract sets no Name, so the operation name on the wire is the method name.
        ''' Renaming the method changes the message the service receives.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(webServiceResponse))>  _
        Function sendCancelacTransacc(ByVal request As sendCancelacTransacc) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> sendCancelacTransaccResponse
        
        ''' <summary>
        ''' The call is synchronous and blocks until the reply arrives. A SOAP fault reaches the
        ''' caller as a FaultException instead of a return value.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(webServiceResponse))>  _
        Function getMedico(ByVal request As getMedico) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> getMedicoResponse
        
        ''' <summary>
        ''' Partial cancellation has request and reply types of its own, separate from those of
        ''' sendCancelacTransacc.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(webServiceResponse))>  _
        Function sendCancelacTransaccParcial(ByVal request As sendCancelacTransaccParcial) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> sendCancelacTransaccParcialResponse
        
        ''' <summary>
        ''' Lookup by GTIN and lookup by GLN are separate operations with separate request types.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(webServiceResponse))>  _
        Function getCatalogoElectronicoByGTIN(ByVal request As getCatalogoElectronicoByGTIN) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> getCatalogoElectronicoByGTINResponse
        
    End Interface
    
End Namespace
