' Declares the WCF service contract for six SOAP operations, once under sPami and once under
' sPamiTest. Each operation takes one request wrapper and returns one response wrapper, formatted
' with the XmlSerializer. The wrapper types are resolved in each interface's own namespace. Both
' interfaces use the same XML namespace and differ only in ConfigurationName, the key a client
' endpoint in the configuration file uses to choose its contract, so each interface needs its own
' endpoint entry.
Option Strict Off
Option Explicit On

Imports System
Imports System.CodeDom.Compiler
Imports System.ServiceModel
Imports System.Xml.Serialization

Namespace sPami
    
    ''' <summary>
    ''' ConfigurationName has to match the contract attribute of an endpoint element in
    ''' configuration. The contract namespace qualifies the SOAP body elements, so changing it stops
    ''' the messages from matching what the server expects.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", ConfigurationName:="sPami.IWebServiceSDRNPortType")>  _
    Public Interface IWebServiceSDRNPortType
        
        ''' <summary>
        ''' SupportFaults makes WCF read fault details with the XmlSerializer as well. Action is
        ''' empty, so no operation-specific action value is sent, and ReplyAction "*" means the
        ''' reply is not matched against a fixed action. ServiceKnownType lists
        ''' resultadoPersonalizado so the serializer can handle that type where the declared types
        ''' do not name it.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function saveTransacciones(ByVal request As saveTransacciones) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> saveTransaccionesResponse
        
        ''' <summary>
        ''' This operation carries the same attribute set as saveTransacciones. The MessageParameter
        ''' on the return value names the result part "return", which has to agree with the reply
        ''' the server sends.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function getTransaccionesWs(ByVal request As getTransaccionesWs) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> getTransaccionesWsResponse
        
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function sendCancelaTransac(ByVal request As sendCancelaTransac) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> sendCancelaTransacResponse
        
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function getOperadores(ByVal request As getOperadores) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> getOperadoresResponse
        
        ''' <summary>
        ''' The two catalogue lookups differ only in their request and response wrappers. What is
        ''' sent is decided by the members of those wrappers.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function getCatalogoElectronicoByGTIN(ByVal request As getCatalogoElectronicoByGTIN) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> getCatalogoElectronicoByGTINResponse
        
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function getCatalogoElectronicoByGLN(ByVal request As getCatalogoElectronicoByGLN) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> getCatalogoElectronicoByGLNResponse
        
    End Interface
    
End Namespace

Namespace sPamiTest
    
    ''' <summary>
    ''' This contract duplicates the one above under a different configuration key. The types it
    ''' names resolve to sPamiTest's classes, so request objects built for the sPami contract cannot
    ''' be passed here even though the XML is the same.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", ConfigurationName:="sPamiTest.IWebServiceSDRNPortType")>  _
    Public Interface IWebServiceSDRNPortType
        
        ''' <summary>
        ''' These attributes are kept identical to the sPami contract. A change to one operation's
        ''' attributes has to be made in both interfaces, or the two endpoints will format their
        ''' messages differently.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function saveTransacciones(ByVal request As saveTransacciones) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> saveTransaccionesResponse
        
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function getTransaccionesWs(ByVal request As getTransaccionesWs) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> getTransaccionesWsResponse
        
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function sendCancelaTransac(ByVal request As sendCancelaTransac) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> sendCancelaTransacResponse
        
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function getOperadores(ByVal request As getOperadores) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> getOperadoresResponse
        
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function getCatalogoElectronicoByGTIN(ByVal request As getCatalogoElectronicoByGTIN) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> getCatalogoElectronicoByGTINResponse
        
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function getCatalogoElectronicoByGLN(ByVal request As getCatalogoElectronicoByGLN) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> getCatalogoElectronicoByGLNResponse
        
    End Interface
    
End Namespace
