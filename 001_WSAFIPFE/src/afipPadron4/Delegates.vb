Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
' Completion delegates of the asynchronous calls of the client in Reference.vb.

Namespace afipPadron4
    
    ''' <summary>
    ''' Handlers for the dummy call must take the sender first and a dummyCompletedEventArgs second,
    ''' in the order this declaration fixes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub dummyCompletedEventHandler(ByVal sender As Object, ByVal e As dummyCompletedEventArgs)
    
    ''' <summary>
    ''' The getPersona handler shape differs only in its second parameter, a
    ''' getPersonaCompletedEventArgs from this namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub getPersonaCompletedEventHandler(ByVal sender As Object, ByVal e As getPersonaCompletedEventArgs)
    
End Namespace
