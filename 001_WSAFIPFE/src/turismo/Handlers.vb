Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Completion delegates that CTService's ...Completed events name and no other file of turismo declares.
' Written from the events and the Result types of the matching operations.

Namespace turismo
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub dummyCompletedEventHandler(ByVal sender As Object, ByVal e As dummyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarUltimoComprobanteAutorizadoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarUltimoComprobanteAutorizadoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarTiposTributoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposTributoCompletedEventArgs)
    
End Namespace
