' Declares the completion-callback delegate types for g4AFIP, one Sub per service operation name,
' with sender As Object and that operation's g4AFIP ...CompletedEventArgs class as e. The 24 names
' match those of g2AFIP in the same order, but every type here is distinct from its g2AFIP
' namesake. Handlers written for g2AFIP must be redeclared or rebound when calling code moves to
' g4AFIP. As in the other delegate files, the event-based asynchronous pattern of
' System.Web.Services clients calls a handler of each type when the matching asynchronous request
' completes.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace g4AFIP
    
    ''' <summary>
    ''' When one method handles this event for both g2AFIP and g4AFIP, its second parameter must be
    ''' wide enough to accept both arguments classes, such as Object, because the two classes are
    ''' different types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub CTGsPendientesResolucionCompletedEventHandler(ByVal sender As Object, ByVal e As CTGsPendientesResolucionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub anularCTGCompletedEventHandler(ByVal sender As Object, ByVal e As anularCTGCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub cambiarDestinoDestinatarioCTGRechazadoCompletedEventHandler(ByVal sender As Object, ByVal e As cambiarDestinoDestinatarioCTGRechazadoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub confirmarArriboCompletedEventHandler(ByVal sender As Object, ByVal e As confirmarArriboCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub confirmarDefinitivoCompletedEventHandler(ByVal sender As Object, ByVal e As confirmarDefinitivoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarCTGActivosPorPatenteCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCTGActivosPorPatenteCompletedEventArgs)
    
    ''' <summary>
    ''' An event field with no handlers holds Nothing, and invoking a Nothing delegate directly
    ''' raises a NullReferenceException. Test a delegate of this type against Nothing before calling
    ''' it directly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarCTGCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCTGCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarCTGExcelCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCTGExcelCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarCTGRechazadosCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCTGRechazadosCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarConstanciaCTGPDFCompletedEventHandler(ByVal sender As Object, ByVal e As consultarConstanciaCTGPDFCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarCosechasCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCosechasCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarDetalleCTGCompletedEventHandler(ByVal sender As Object, ByVal e As consultarDetalleCTGCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarEspeciesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarEspeciesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarEstablecimientosCompletedEventHandler(ByVal sender As Object, ByVal e As consultarEstablecimientosCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarLocalidadesPorProvinciaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarLocalidadesPorProvinciaCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarProvinciasCompletedEventHandler(ByVal sender As Object, ByVal e As consultarProvinciasCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub desviarCTGAOtroDestinoCompletedEventHandler(ByVal sender As Object, ByVal e As desviarCTGAOtroDestinoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub desviarCTGAOtroEstablecimientoCompletedEventHandler(ByVal sender As Object, ByVal e As desviarCTGAOtroEstablecimientoCompletedEventArgs)
    
    ''' <summary>
    ''' Two delegates of this type compare equal when they bind the same method on the same target,
    ''' which is how RemoveHandler finds the attachment to remove. A lambda written twice creates
    ''' two unequal delegates, so removing with a second, identical lambda leaves the first one
    ''' attached.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub dummyCompletedEventHandler(ByVal sender As Object, ByVal e As dummyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub modificarRemitenteComercialCompletedEventHandler(ByVal sender As Object, ByVal e As modificarRemitenteComercialCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub rechazarCTGCompletedEventHandler(ByVal sender As Object, ByVal e As rechazarCTGCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub regresarAOrigenCTGRechazadoCompletedEventHandler(ByVal sender As Object, ByVal e As regresarAOrigenCTGRechazadoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub solicitarCTGDatoPendienteCompletedEventHandler(ByVal sender As Object, ByVal e As solicitarCTGDatoPendienteCompletedEventArgs)
    
    ''' <summary>
    ''' Each delegate's signature names its arguments class, and the file does not compile without
    ''' that class. Adding a name to g4AFIP therefore means adding both its delegate here and its
    ''' arguments class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub solicitarCTGInicialCompletedEventHandler(ByVal sender As Object, ByVal e As solicitarCTGInicialCompletedEventArgs)
    
End Namespace
