' Declares completion-callback delegate types for the g2AFIP and g2AFIPTest namespaces, 24 in each
' with the same set of names. Every one is a Sub taking sender As Object and, as e, the same-named
' ...CompletedEventArgs class from its own namespace. Following the event-based asynchronous
' pattern of System.Web.Services clients, a handler of one of these types is called once the
' matching asynchronous request has finished. Because the namespaces line up name for name, moving
' calling code from g2AFIPTest to g2AFIP, or back, only changes which namespace is imported. Even
' so, every handler variable and argument type changes with it, because the same name is a
' different type in each namespace.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace g2AFIP
    
    ''' <summary>
    ''' CTGsPendientesResolucion, and modificarRemitenteComercial further down, have handler types
    ''' here and in g4AFIP but not among the g1AFIP or g1AFIPTest delegates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub CTGsPendientesResolucionCompletedEventHandler(ByVal sender As Object, ByVal e As CTGsPendientesResolucionCompletedEventArgs)
    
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
    
    ''' <summary>
    ''' The e parameter here names the g2AFIP arguments class, so this type and
    ''' g2AFIPTest.consultarCTGCompletedEventHandler are not interchangeable. Converting requires
    ''' New g2AFIPTest.consultarCTGCompletedEventHandler(AddressOf handler), and that only compiles
    ''' if the handler's second parameter accepts the g2AFIPTest arguments class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarCTGCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCTGCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarCTGExcelCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCTGExcelCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarCTGRechazadosCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCTGRechazadosCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarConstanciaCTGPDFCompletedEventHandler(ByVal sender As Object, ByVal e As consultarConstanciaCTGPDFCompletedEventArgs)
    
    ''' <summary>
    ''' Calling a delegate of this type directly, with Invoke or by name, runs its handlers
    ''' synchronously on the calling thread. Which thread runs them when a completion is raised
    ''' depends on the code raising the event, not on this declaration.
    ''' </summary>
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
    ''' dummy has a handler type in every namespace in these delegate files except lpgAFIP. A dummy
    ''' handler can therefore be written the same way against g1AFIP, g1AFIPTest, g2AFIP,
    ''' g2AFIPTest, g4AFIP and valtevelAFIPTest, with only the namespace changing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub dummyCompletedEventHandler(ByVal sender As Object, ByVal e As dummyCompletedEventArgs)
    
    ''' <summary>
    ''' The delegate is Public at namespace level rather than nested in a class. Code refers to it
    ''' as g2AFIP.modificarRemitenteComercialCompletedEventHandler, and any assembly that references
    ''' this one can declare handlers of it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub modificarRemitenteComercialCompletedEventHandler(ByVal sender As Object, ByVal e As modificarRemitenteComercialCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub rechazarCTGCompletedEventHandler(ByVal sender As Object, ByVal e As rechazarCTGCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub regresarAOrigenCTGRechazadoCompletedEventHandler(ByVal sender As Object, ByVal e As regresarAOrigenCTGRechazadoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub solicitarCTGDatoPendienteCompletedEventHandler(ByVal sender As Object, ByVal e As solicitarCTGDatoPendienteCompletedEventArgs)
    
    ''' <summary>
    ''' A Sub delegate returns nothing, so a handler cannot pass a value back to whatever raised the
    ''' event. Anything it must report has to go through its own state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub solicitarCTGInicialCompletedEventHandler(ByVal sender As Object, ByVal e As solicitarCTGInicialCompletedEventArgs)
    
End Namespace

Namespace g2AFIPTest
    
    ''' <summary>
    ''' g2AFIPTest repeats the 24 g2AFIP names in the same order. A handler method written once with
    ''' parameters (Object, Object) can be attached to the same-named event in either namespace
    ''' through relaxed delegate conversion, because every e type widens to Object. The cost is that
    ''' e must be cast before use.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub CTGsPendientesResolucionCompletedEventHandler(ByVal sender As Object, ByVal e As CTGsPendientesResolucionCompletedEventArgs)
    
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
    
    ''' <summary>
    ''' Attaching the same method twice with AddHandler makes it run twice per completion. Each
    ''' RemoveHandler call takes away only one of those attachments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarCTGCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCTGCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarCTGExcelCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCTGExcelCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub consultarCTGRechazadosCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCTGRechazadosCompletedEventArgs)
    
    ''' <summary>
    ''' For a Visual Basic event declared with one of these types, RaiseEvent does nothing when no
    ''' handler is attached. A request whose completion nobody listens for therefore finishes
    ''' without any callback.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub dummyCompletedEventHandler(ByVal sender As Object, ByVal e As dummyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub modificarRemitenteComercialCompletedEventHandler(ByVal sender As Object, ByVal e As modificarRemitenteComercialCompletedEventArgs)
    
    ''' <summary>
    ''' Each g2AFIPTest delegate accepts only the g2AFIPTest arguments class. Passing a g2AFIP
    ''' arguments object when invoking it directly fails at compile time when the types are known.
    ''' Under Option Strict Off, when the value is typed Object, it fails at run time with an
    ''' invalid cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub rechazarCTGCompletedEventHandler(ByVal sender As Object, ByVal e As rechazarCTGCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub regresarAOrigenCTGRechazadoCompletedEventHandler(ByVal sender As Object, ByVal e As regresarAOrigenCTGRechazadoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub solicitarCTGDatoPendienteCompletedEventHandler(ByVal sender As Object, ByVal e As solicitarCTGDatoPendienteCompletedEventArgs)
    
    ''' <summary>
    ''' solicitarCTGInicial has a handler type in all five CTG namespaces: g1AFIP, g1AFIPTest,
    ''' g2AFIP, g2AFIPTest and g4AFIP. Each is a distinct type tied to its own namespace's arguments
    ''' class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub solicitarCTGInicialCompletedEventHandler(ByVal sender As Object, ByVal e As solicitarCTGInicialCompletedEventArgs)
    
End Namespace
