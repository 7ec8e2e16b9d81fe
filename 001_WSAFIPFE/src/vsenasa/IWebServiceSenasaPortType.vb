Option Strict Off
Option Explicit On

Imports System
Imports System.CodeDom.Compiler
Imports System.ServiceModel
Imports System.Xml.Serialization

Namespace vsenasa
    
    ''' <summary>
    ''' Looked up in configuration as "ssenasatest.IWebServiceSenasaPortType". It shares its service
    ''' namespace with ssenasa, so identical messages go to whichever address that entry holds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", ConfigurationName:="vsenasa.IWebServiceSenasaPortType")>  _
    Public Interface IWebServiceSenasaPortType
        
        ''' <summary>
        ''' As in the other contracts, an empty Action and a ReplyAction of "*" mean no SOAP action
        ''' is sent and any reply action is accepted.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function saveTransacciones(ByVal request As saveTransacciones) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> saveTransaccionesResponse
        
        ''' <summary>
        ''' Sends a getTransaccionesAlertadas request of seventeen strings and two Long values and
        ''' returns a wrapper whose return member is a resultadoTransaccionSenasaPaginadoWS. Because
        ''' SupportFaults is set, SOAP faults in the reply are read with XmlSerializer and raised as
        ''' exceptions instead of being returned as a result.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function getTransaccionesAlertadas(ByVal request As getTransaccionesAlertadas) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> getTransaccionesAlertadasResponse
        
        ''' <summary>
        ''' Cancels using a Long first argument plus two strings. The reply carries a
        ''' webServiceResult, the same type that sendAlertaTransacc and sendConfirmaTransacc return.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function sendCancelaTransac(ByVal request As sendCancelaTransac) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> sendCancelaTransacResponse
        
        ''' <summary>
        ''' arg2 of the request goes out as a list of Long values, one repeated element per item.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function sendAlertaTransacc(ByVal request As sendAlertaTransacc) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> sendAlertaTransaccResponse
        
        ''' <summary>
        ''' Takes an array of confirmacionTransaccionSenasaDTO as arg2, and the reply is again a
        ''' webServiceResult.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function sendConfirmaTransacc(ByVal request As sendConfirmaTransacc) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> sendConfirmaTransaccResponse
        
        ''' <summary>
        ''' Returns the same paged result type as getTransaccionesAlertadas, but its request holds
        ''' sixteen strings and no Long members, so the two request types cannot be swapped.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True),  _
         System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function getTransacciones(ByVal request As getTransacciones) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> getTransaccionesResponse
        
    End Interface
    
End Namespace
