' Declares eight completion-callback delegate types for the valtevelAFIPTest namespace. Each is a
' Sub taking sender As Object and the same-named ...CompletedEventArgs class as e, following the
' event-based asynchronous pattern of System.Web.Services clients.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace valtevelAFIPTest
    
    ''' <summary>
    ''' Handlers of these types run only while attached. Detaching one between a request and its
    ''' completion means that completion goes unobserved.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarBeneficiosCompletedEventHandler(ByVal sender As Object, ByVal e As consultarBeneficiosCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarEnteExentoLey25413CompletedEventHandler(ByVal sender As Object, ByVal e As consultarEnteExentoLey25413CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarEntesExentosLey25413CompletedEventHandler(ByVal sender As Object, ByVal e As consultarEntesExentosLey25413CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarEstadoCuentaPorFechaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarEstadoCuentaPorFechaCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarEstadosCompletedEventHandler(ByVal sender As Object, ByVal e As consultarEstadosCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarInscriptosRegistroCompletedEventHandler(ByVal sender As Object, ByVal e As consultarInscriptosRegistroCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarNovedadesPorFechaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarNovedadesPorFechaCompletedEventArgs)
    
    ''' <summary>
    ''' This dummyCompletedEventHandler is a different type from the dummy handlers of the CTG
    ''' namespaces, though all of them share the name. An unqualified reference therefore depends on
    ''' which namespace is imported.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub dummyCompletedEventHandler(ByVal sender As Object, ByVal e As dummyCompletedEventArgs)
    
End Namespace
