Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Completion delegates that COCService's ...Completed events name and no other file of ocAFIPTest declares.
' Written from the events of the service class.

Namespace ocAFIPTest
    
    ''' <summary>
    ''' Each delegate here differs from the others only in the type of e, so a handler attached with
    ''' AddressOf must take that exact EventArgs type, or a base type under Visual Basic's relaxed
    ''' delegate conversion. The GeneratedCode attribute marks the declaration as tool-produced for
    ''' analysis tools.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub dummyCompletedEventHandler(ByVal sender As Object, ByVal e As dummyCompletedEventArgs)
    
    ''' <summary>
    ''' This delegate and the TurExt variant further down take different argument types, so a
    ''' handler written for one cannot be attached to the other's event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub generarSolicitudCompraDivisaCompletedEventHandler(ByVal sender As Object, ByVal e As generarSolicitudCompraDivisaCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub informarSolicitudCompraDivisaCompletedEventHandler(ByVal sender As Object, ByVal e As informarSolicitudCompraDivisaCompletedEventArgs)
    
    ''' <summary>
    ''' The singular consultarSolicitudCompraDivisa delegate is a separate type from the plural
    ''' consultarSolicitudesCompraDivisas one below, and each takes its own argument class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub consultarSolicitudCompraDivisaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarSolicitudCompraDivisaCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub consultarCOCCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCOCCompletedEventArgs)
    
    ''' <summary>
    ''' The plural form pairs only with consultarSolicitudesCompraDivisasCompletedEventArgs, not
    ''' with the singular request-query arguments above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub consultarSolicitudesCompraDivisasCompletedEventHandler(ByVal sender As Object, ByVal e As consultarSolicitudesCompraDivisasCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub anularCOCCompletedEventHandler(ByVal sender As Object, ByVal e As anularCOCCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub consultarTiposDocumentoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposDocumentoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub consultarMonedasCompletedEventHandler(ByVal sender As Object, ByVal e As consultarMonedasCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub consultarTiposEstadoSolicitudCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposEstadoSolicitudCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub consultarCUITCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCUITCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub consultarDestinosCompraCompletedEventHandler(ByVal sender As Object, ByVal e As consultarDestinosCompraCompletedEventArgs)
    
    ''' <summary>
    ''' The TurExt delegate takes generarSolicitudCompraDivisaTurExtCompletedEventArgs, which is
    ''' distinct from the plain generarSolicitudCompraDivisa arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub generarSolicitudCompraDivisaTurExtCompletedEventHandler(ByVal sender As Object, ByVal e As generarSolicitudCompraDivisaTurExtCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub consultarMotivosExcepcionDJAICompletedEventHandler(ByVal sender As Object, ByVal e As consultarMotivosExcepcionDJAICompletedEventArgs)
    
    ''' <summary>
    ''' The DJAI destinations delegate is a separate type from
    ''' consultarDestinosCompraCompletedEventHandler, so the two events need separately typed
    ''' handlers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub consultarDestinosCompraDJAICompletedEventHandler(ByVal sender As Object, ByVal e As consultarDestinosCompraDJAICompletedEventArgs)
    
End Namespace
