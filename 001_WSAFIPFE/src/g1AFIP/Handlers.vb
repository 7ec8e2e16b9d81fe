Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Completion delegates that CTGService_v11's ...Completed events name and no other file of g1AFIP declares
' (Reference.Delegates.vb holds these for g1AFIPTest only). Written from the events of the service class.

Namespace g1AFIP
    
    ''' <summary>
    ''' Each delegate here is only a signature. A handler for the matching Completed event must take
    ''' the sender as Object and that operation's own args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub anularCTGCompletedEventHandler(ByVal sender As Object, ByVal e As anularCTGCompletedEventArgs)
    
    ''' <summary>
    ''' The event that uses this delegate refers to it by this exact name, so renaming the delegate
    ''' breaks that event declaration.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub confirmarArriboCompletedEventHandler(ByVal sender As Object, ByVal e As confirmarArriboCompletedEventArgs)
    
    ''' <summary>
    ''' Changing this parameter list changes the event's signature, so every handler already wired
    ''' with AddHandler or Handles must change with it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub confirmarDefinitivoCompletedEventHandler(ByVal sender As Object, ByVal e As confirmarDefinitivoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarCTGCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCTGCompletedEventArgs)
    
    ''' <summary>
    ''' The sender arrives typed as Object, so a handler must cast it before calling anything on it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarCTGRechazadosCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCTGRechazadosCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarCTGActivosPorPatenteCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCTGActivosPorPatenteCompletedEventArgs)
    
    ''' <summary>
    ''' The second parameter is this operation's own args class rather than a shared base, so a
    ''' handler sees that class's members without a cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarConstanciaCTGPDFCompletedEventHandler(ByVal sender As Object, ByVal e As consultarConstanciaCTGPDFCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarCosechasCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCosechasCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarDetalleCTGCompletedEventHandler(ByVal sender As Object, ByVal e As consultarDetalleCTGCompletedEventArgs)
    
    ''' <summary>
    ''' These delegates have the same shape and differ only in name and args type, so a new
    ''' operation's handler is declared by copying that pattern.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarCTGExcelCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCTGExcelCompletedEventArgs)
    
    ''' <summary>
    ''' This is the last completion delegate in the namespace; an event whose handler type is not
    ''' declared here cannot compile.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub cambiarDestinoDestinatarioCTGRechazadoCompletedEventHandler(ByVal sender As Object, ByVal e As cambiarDestinoDestinatarioCTGRechazadoCompletedEventArgs)
    
End Namespace
