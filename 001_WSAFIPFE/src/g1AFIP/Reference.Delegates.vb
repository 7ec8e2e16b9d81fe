' Declares the completion-callback delegate types for two SOAP client namespaces, g1AFIP and
' g1AFIPTest, one Sub per service operation name. Each takes the raising object as sender and that
' operation's own ...CompletedEventArgs class as e. Under the event-based asynchronous pattern
' that System.Web.Services client code follows, an event of one of these types is raised when the
' matching asynchronous call finishes, and a handler reads the outcome from e. The two namespaces
' repeat many names, but each declaration is a separate type, so a delegate built for one
' namespace cannot be assigned to an event of the other. A method with the right signature can
' still be bound to either with AddressOf.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace g1AFIP
    
    ''' <summary>
    ''' g1AFIP declares 11 handler types here, and every one of their names also appears in
    ''' g1AFIPTest below. Which namespace is imported decides what an unqualified
    ''' consultarEspeciesCompletedEventHandler means. Code that imports both namespaces must qualify
    ''' the name, or the compiler reports an ambiguity.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarEspeciesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarEspeciesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarEstablecimientosCompletedEventHandler(ByVal sender As Object, ByVal e As consultarEstablecimientosCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarLocalidadesPorProvinciaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarLocalidadesPorProvinciaCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarProvinciasCompletedEventHandler(ByVal sender As Object, ByVal e As consultarProvinciasCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub desviarCTGAOtroDestinoCompletedEventHandler(ByVal sender As Object, ByVal e As desviarCTGAOtroDestinoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub desviarCTGAOtroEstablecimientoCompletedEventHandler(ByVal sender As Object, ByVal e As desviarCTGAOtroEstablecimientoCompletedEventArgs)
    
    ''' <summary>
    ''' Because e is typed as dummyCompletedEventArgs rather than a base class, a handler reaches
    ''' that class's members without a cast. A handler whose second parameter is declared as a base
    ''' class of it can still be attached through Visual Basic's relaxed delegate conversion, but it
    ''' then needs a cast to read anything specific.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub dummyCompletedEventHandler(ByVal sender As Object, ByVal e As dummyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub rechazarCTGCompletedEventHandler(ByVal sender As Object, ByVal e As rechazarCTGCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub regresarAOrigenCTGRechazadoCompletedEventHandler(ByVal sender As Object, ByVal e As regresarAOrigenCTGRechazadoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub solicitarCTGDatoPendienteCompletedEventHandler(ByVal sender As Object, ByVal e As solicitarCTGDatoPendienteCompletedEventArgs)
    
    ''' <summary>
    ''' Each delegate here is a Sub. When several handlers are combined on one event they run one
    ''' after another in the order they were added, and an exception thrown by one stops the later
    ''' ones from running for that completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub solicitarCTGInicialCompletedEventHandler(ByVal sender As Object, ByVal e As solicitarCTGInicialCompletedEventArgs)
    
End Namespace

Namespace g1AFIPTest
    
    ''' <summary>
    ''' g1AFIPTest declares 22 handler types: the 11 names from g1AFIP plus 11 more, such as
    ''' anularCTG, confirmarArribo and consultarCTG. The arguments class for each is the g1AFIPTest
    ''' class of the same name, which is distinct from any g1AFIP class of that name even when their
    ''' members match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub anularCTGCompletedEventHandler(ByVal sender As Object, ByVal e As anularCTGCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub cambiarDestinoDestinatarioCTGRechazadoCompletedEventHandler(ByVal sender As Object, ByVal e As cambiarDestinoDestinatarioCTGRechazadoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub confirmarArriboCompletedEventHandler(ByVal sender As Object, ByVal e As confirmarArriboCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub confirmarDefinitivoCompletedEventHandler(ByVal sender As Object, ByVal e As confirmarDefinitivoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarCTGActivosPorPatenteCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCTGActivosPorPatenteCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarCTGCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCTGCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarCTGExcelCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCTGExcelCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarCTGRechazadosCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCTGRechazadosCompletedEventArgs)
    
    ''' <summary>
    ''' sender arrives as Object, so a handler that needs the object that raised the event must cast
    ''' it. With Option Strict Off in the calling file, a late-bound member call on sender also
    ''' compiles, but calling a member the object lacks fails only at run time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarConstanciaCTGPDFCompletedEventHandler(ByVal sender As Object, ByVal e As consultarConstanciaCTGPDFCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarCosechasCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCosechasCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarDetalleCTGCompletedEventHandler(ByVal sender As Object, ByVal e As consultarDetalleCTGCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarEspeciesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarEspeciesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarEstablecimientosCompletedEventHandler(ByVal sender As Object, ByVal e As consultarEstablecimientosCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarLocalidadesPorProvinciaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarLocalidadesPorProvinciaCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarProvinciasCompletedEventHandler(ByVal sender As Object, ByVal e As consultarProvinciasCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub desviarCTGAOtroDestinoCompletedEventHandler(ByVal sender As Object, ByVal e As desviarCTGAOtroDestinoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub desviarCTGAOtroEstablecimientoCompletedEventHandler(ByVal sender As Object, ByVal e As desviarCTGAOtroEstablecimientoCompletedEventArgs)
    
    ''' <summary>
    ''' An event holds a reference to each attached handler's target object. A handler attached with
    ''' AddHandler therefore keeps that object reachable until it is detached with RemoveHandler or
    ''' the event source itself is released.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub dummyCompletedEventHandler(ByVal sender As Object, ByVal e As dummyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub rechazarCTGCompletedEventHandler(ByVal sender As Object, ByVal e As rechazarCTGCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub regresarAOrigenCTGRechazadoCompletedEventHandler(ByVal sender As Object, ByVal e As regresarAOrigenCTGRechazadoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub solicitarCTGDatoPendienteCompletedEventHandler(ByVal sender As Object, ByVal e As solicitarCTGDatoPendienteCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub solicitarCTGInicialCompletedEventHandler(ByVal sender As Object, ByVal e As solicitarCTGInicialCompletedEventArgs)
    
End Namespace
