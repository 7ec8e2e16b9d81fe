Option Strict Off
Option Explicit On

Imports System
Imports System.ServiceModel
Imports System.Xml.Serialization

Namespace anmatTest
    
    ''' <summary>
    ''' Service contract of the traceability web service, one operation per message pair that
    ''' WebServicePortTypeClient implements. The channel interface is what ChannelFactory builds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", ConfigurationName:="anmatTest.IWebServicePortType")>  _
    Public Interface IWebServicePortType
        
        ''' <summary>
        ''' XmlSerializerFormat sends both this operation's request and response classes through
        ''' XmlSerializer, so their XmlElement attributes decide the XML. SupportFaults sends SOAP
        ''' faults through the same serializer. Action "" sends the request with an empty action, so
        ''' the endpoint must tell operations apart by the body's wrapper element. ReplyAction "*"
        ''' accepts a reply whatever action it carries. Every operation repeats these three
        ''' attributes. An operation added later needs the same set to go out the same way.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function sendMedicamentosFraccion(ByVal request As sendMedicamentosFraccion) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> sendMedicamentosFraccionResponse
        
        ''' <summary>
        ''' ServiceKnownType registers resultadoPersonalizado with the serializer for this operation
        ''' only. A reply element that names that type through xsi:type in place of the declared
        ''' result type can then still be read. Because it is scoped per operation, it is repeated
        ''' on each one instead of once on the contract.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function sendConfirmaTransacc(ByVal request As sendConfirmaTransacc) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> sendConfirmaTransaccResponse
        
        ''' <summary>
        ''' The call returns the whole response message object. The result sits in its return
        ''' member, which stays Nothing when the reply carries no return element. Callers have to
        ''' check that member, not only the returned object.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function sendCancelacTransacc(ByVal request As sendCancelacTransacc) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> sendCancelacTransaccResponse
        
        ''' <summary>
        ''' Replies with a transaccionesNoConfirmadasWSResult, the same result type that
        ''' getEnviosPropiosAlertados returns. Code that reads one of these replies can therefore
        ''' read the other.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function getTransaccionesNoConfirmadas(ByVal request As getTransaccionesNoConfirmadas) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> getTransaccionesNoConfirmadasResponse
        
        ''' <summary>
        ''' The request carries a list of Long values as its third argument, sent as repeated
        ''' elements. An empty list and a missing list look the same to the endpoint.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function sendAlertaTransacc(ByVal request As sendAlertaTransacc) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> sendAlertaTransaccResponse
        
        ''' <summary>
        ''' The request begins with an array of medicamentosDTO items. sendMedicamentosDHSerie below
        ''' has the same three-argument shape but carries medicamentosDTODHSerie items instead.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function sendMedicamentos(ByVal request As sendMedicamentos) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> sendMedicamentosResponse
        
        ''' <summary>
        ''' The request mixes eleven string and Long arguments. Long arguments are always sent, as 0
        ''' when unset, so a filter the caller leaves unset is sent to the endpoint as 0.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function getConsultaStock(ByVal request As getConsultaStock) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> getConsultaStockResponse
        
        ''' <summary>
        ''' The request has sixteen ordered arguments. Only its first eight match
        ''' getTransaccionesNoConfirmadas in type and position, so request objects cannot be swapped
        ''' between the two operations.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function getEnviosPropiosAlertados(ByVal request As getEnviosPropiosAlertados) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> getEnviosPropiosAlertadosResponse
        
        ''' <summary>
        ''' The request extends sendCancelacTransacc's Long and two strings with two more strings.
        ''' The reply is the same webServiceResult type.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function sendCancelacTransaccParcial(ByVal request As sendCancelacTransaccParcial) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> sendCancelacTransaccParcialResponse
        
        ''' <summary>
        ''' The request has eighteen ordered arguments, five of them Long. The reply type,
        ''' transaccionesWSResult, is used by this operation only.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function getTransaccionesWS(ByVal request As getTransaccionesWS) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> getTransaccionesWSResponse
        
        ''' <summary>
        ''' The request is eight ordered arguments: six strings, then two Longs. The reply is a
        ''' catalogoGTINResult.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function getCatalogoElectronicoByGTIN(ByVal request As getCatalogoElectronicoByGTIN) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> getCatalogoElectronicoByGTINResponse
        
        ''' <summary>
        ''' The request is ten ordered arguments, with four Longs between five leading strings and a
        ''' trailing string. The reply is a catalogoGLNResult.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function getCatalogoElectronicoByGLN(ByVal request As getCatalogoElectronicoByGLN) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> getCatalogoElectronicoByGLNResponse
        
        ''' <summary>
        ''' Same request shape as sendMedicamentos, differing only in the item type of the first
        ''' argument. It also replies with webServiceResult.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(resultadoPersonalizado))>  _
        Function sendMedicamentosDHSerie(ByVal request As sendMedicamentosDHSerie) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> sendMedicamentosDHSerieResponse
        
    End Interface
    
    ''' <summary>
    ''' Because it adds IClientChannel, a caller holding this type can Open and Close the channel,
    ''' or Abort it after a fault. The bare IWebServicePortType does not offer these, so code that
    ''' must shut a channel down cleanly should keep this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Interface IWebServicePortTypeChannel
        Inherits IWebServicePortType, System.ServiceModel.IClientChannel
    End Interface
    
End Namespace
