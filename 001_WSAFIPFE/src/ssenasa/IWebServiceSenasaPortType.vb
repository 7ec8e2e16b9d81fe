' Declares a WCF service contract with six SOAP operations. Each operation takes one request
' wrapper and returns one response wrapper, both formatted by the XmlSerializer. Clients select
' the contract through the configuration key ssenasa.IWebServiceSenasaPortType. All six operations
' send an empty action value and do not match the reply against a fixed action.
Option Strict Off
Option Explicit On

Imports System
Imports System.CodeDom.Compiler
Imports System.ServiceModel
Imports System.Xml.Serialization

Namespace ssenasa
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", ConfigurationName:="ssenasa.IWebServiceSenasaPortType")>  _
    Public Interface IWebServiceSenasaPortType
        
        ''' <summary>
        ''' No ServiceKnownType is listed on these operations, so the serializer knows only the
        ''' types reachable from the declared wrappers.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function saveTransacciones(ByVal request As saveTransacciones) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> saveTransaccionesResponse
        
        ''' <summary>
        ''' getTransaccionesAlertadas and getTransacciones are separate operations with their own
        ''' wrappers, so one cannot be substituted for the other.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function getTransaccionesAlertadas(ByVal request As getTransaccionesAlertadas) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> getTransaccionesAlertadasResponse
        
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function sendCancelaTransac(ByVal request As sendCancelaTransac) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> sendCancelaTransacResponse
        
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function sendAlertaTransacc(ByVal request As sendAlertaTransacc) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> sendAlertaTransaccResponse
        
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function sendConfirmaTransacc(ByVal request As sendConfirmaTransacc) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> sendConfirmaTransaccResponse
        
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function getTransacciones(ByVal request As getTransacciones) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> getTransaccionesResponse
        
    End Interface
    
End Namespace
