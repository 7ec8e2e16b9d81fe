Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
' Completion delegates of the asynchronous calls of the wscdc clients: ccAFIP.Service in
' Reference.vb and ccTest.Service in Reference.TestService.vb.

Namespace ccAFIP
    
    ''' <summary>
    ''' Handler type for the completion event of an asynchronous ComprobantesModalidadConsultar
    ''' call: the client passes itself as sender and the outcome as e.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub ComprobantesModalidadConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As ComprobantesModalidadConsultarCompletedEventArgs)
    
    ''' <summary>
    ''' Same (sender, e) shape as the delegate above; only the event-args type differs, so a handler
    ''' written for one of these delegates cannot be attached to another.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub ComprobantesTipoConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As ComprobantesTipoConsultarCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub DocumentosTipoConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As DocumentosTipoConsultarCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub OpcionalesTipoConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As OpcionalesTipoConsultarCompletedEventArgs)
    
    ''' <summary>
    ''' A handler of this type must take ComprobanteConstatarCompletedEventArgs exactly; a method
    ''' taking the ComprobanteDummy args does not match the signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub ComprobanteConstatarCompletedEventHandler(ByVal sender As Object, ByVal e As ComprobanteConstatarCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub ComprobanteDummyCompletedEventHandler(ByVal sender As Object, ByVal e As ComprobanteDummyCompletedEventArgs)
    
End Namespace

Namespace ccTest
    
    ''' <summary>
    ''' These names repeat the ccAFIP delegates but take the ccTest event-args declared in
    ''' TestTypes.vb, so they are distinct types; code that imports both namespaces has to qualify
    ''' the name, and a ccAFIP handler cannot be attached to a ccTest event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub ComprobantesModalidadConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As ComprobantesModalidadConsultarCompletedEventArgs)
    
    ''' <summary>
    ''' Its e is ccTest.ComprobantesTipoConsultarCompletedEventArgs, whose Result throws when the
    ''' call failed or was cancelled, so handlers check e.Error and e.Cancelled first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub ComprobantesTipoConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As ComprobantesTipoConsultarCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub DocumentosTipoConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As DocumentosTipoConsultarCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub OpcionalesTipoConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As OpcionalesTipoConsultarCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub ComprobanteConstatarCompletedEventHandler(ByVal sender As Object, ByVal e As ComprobanteConstatarCompletedEventArgs)
    
    ''' <summary>
    ''' The ccTest ComprobanteDummy completion passes args whose Result is cast to DummyResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub ComprobanteDummyCompletedEventHandler(ByVal sender As Object, ByVal e As ComprobanteDummyCompletedEventArgs)
    
End Namespace
