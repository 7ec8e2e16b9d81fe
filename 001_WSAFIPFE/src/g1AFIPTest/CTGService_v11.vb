Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace g1AFIPTest
    
    ''' <summary>
    ''' Client proxy for the CTGServiceBinding SOAP binding. Each operation has a blocking method,
    ''' two Async overloads and a private completion handler that raises a matching Completed event.
    ''' The action URIs, namespaces and element names in the attributes are part of the wire
    ''' contract with the service, so changing any of them makes requests or responses fail to
    ''' match.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CTGServiceBinding", [Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class CTGService_v11
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callbacks are created on the first async call of each operation and then
        ''' reused, so every pending call of one operation shares a single handler instance. A field
        ''' left as Nothing only means that operation has not been started asynchronously yet.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Stays Nothing until the two-argument solicitarCTGInicialAsync first runs. From then on
        ''' it holds the delegate to OnsolicitarCTGInicialOperationCompleted, and that overload
        ''' passes it to InvokeAsync on every later call. The blocking solicitarCTGInicial never
        ''' reads it.
        ''' </summary>
        Private solicitarCTGInicialOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Has its own slot even though solicitarCTGDatoPendiente returns the same
        ''' solicitarCTGReturnType as solicitarCTGInicial. That way completions of the two
        ''' operations go to different handlers and raise different events.
        ''' </summary>
        Private solicitarCTGDatoPendienteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Written only inside the two-argument anularCTGAsync, where it is bound to
        ''' OnanularCTGOperationCompleted. No other member assigns it.
        ''' </summary>
        Private anularCTGOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate slot for confirmarArribo. confirmarArriboAsync fills it lazily and then reads
        ''' it back in the same call as the InvokeAsync callback.
        ''' </summary>
        Private confirmarArriboOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback slot for desviarCTGAOtroEstablecimientoAsync. It is kept apart from the
        ''' desviarCTGAOtroDestino slot below, although both operations yield
        ''' operacionCTGReturnType.
        ''' </summary>
        Private desviarCTGAOtroEstablecimientoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback slot for desviarCTGAOtroDestinoAsync. The handler it points to raises
        ''' desviarCTGAOtroDestinoCompleted and nothing else.
        ''' </summary>
        Private desviarCTGAOtroDestinoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the rechazarCTG completion delegate. If it were reset to Nothing, the next
        ''' rechazarCTGAsync call would simply create an equivalent delegate again.
        ''' </summary>
        Private rechazarCTGOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate slot for confirmarDefinitivoAsync. It is created on first use, and
        ''' this class never clears it.
        ''' </summary>
        Private confirmarDefinitivoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Slot for consultarCTG. consultarCTGExcel accepts the same request type but uses its own
        ''' slot further down, so the two queries never share a completion callback.
        ''' </summary>
        Private consultarCTGOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnconsultarCTGRechazadosOperationCompleted the first time
        ''' consultarCTGRechazadosAsync runs with either overload, because the one-argument overload
        ''' forwards to the two-argument one.
        ''' </summary>
        Private consultarCTGRechazadosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnconsultarCTGActivosPorPatenteOperationCompleted on the first async call of
        ''' that operation, then reused for every later one.
        ''' </summary>
        Private consultarCTGActivosPorPatenteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for consultarConstanciaCTGPDFAsync. Its handler passes the
        ''' consultarConstanciaCTGPDFReturnType result along inside
        ''' consultarConstanciaCTGPDFCompletedEventArgs.
        ''' </summary>
        Private consultarConstanciaCTGPDFOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazy callback slot for consultarEstablecimientosAsync, filled with the same
        ''' check-then-assign step as the other operations.
        ''' </summary>
        Private consultarEstablecimientosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazy callback slot for consultarCosechasAsync, pointing at
        ''' OnconsultarCosechasOperationCompleted once set.
        ''' </summary>
        Private consultarCosechasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Slot for consultarProvinciasAsync. The async path finds the SOAP metadata by the name
        ''' consultarProvincias, so the special consultarProvinciasResponse element name applies to
        ''' async replies as well.
        ''' </summary>
        Private consultarProvinciasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazy callback slot for consultarLocalidadesPorProvinciaAsync, bound to the matching
        ''' On…OperationCompleted handler.
        ''' </summary>
        Private consultarLocalidadesPorProvinciaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazy callback slot for consultarEspeciesAsync, bound to
        ''' OnconsultarEspeciesOperationCompleted.
        ''' </summary>
        Private consultarEspeciesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazy callback slot for consultarDetalleCTGAsync, bound to
        ''' OnconsultarDetalleCTGOperationCompleted.
        ''' </summary>
        Private consultarDetalleCTGOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Slot for consultarCTGExcelAsync. Because it is separate from the consultarCTG slot,
        ''' sending one request object to both queries still yields two distinct completion events.
        ''' </summary>
        Private consultarCTGExcelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazy callback slot for regresarAOrigenCTGRechazadoAsync, whose handler wraps an
        ''' operacionCTGReturnType result.
        ''' </summary>
        Private regresarAOrigenCTGRechazadoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazy callback slot for cambiarDestinoDestinatarioCTGRechazadoAsync, the last of the
        ''' operations that share operacionCTGReturnType.
        ''' </summary>
        Private cambiarDestinoDestinatarioCTGRechazadoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' While this is False, the Url setter may turn default credentials off again. It becomes
        ''' True once a caller assigns UseDefaultCredentials, or when the constructor starts with a
        ''' URL that is not local. After that, later Url changes never touch the credential choice.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint comes from application settings. Assigning it through Me.Url runs the
        ''' shadowing setter below. At that point MyBase.Url is still unset, so
        ''' IsLocalFileSystemWebService returns False for it and no credential reset happens during
        ''' construction.
        ''' </summary>
        Public Sub New()
            ' Runs the SoapHttpClientProtocol setup before any member of this class reads or
            ' writes MyBase.Url or MyBase.UseDefaultCredentials.
            MyBase.New
            ' The setting is read only once, here. MyBase.Url keeps its own string reference, so
            ' editing the setting later does not move an instance that already exists. During this
            ' assignment the setter's AndAlso chain stops at its first test, so the value is not
            ' parsed yet.
            Me.Url = My.MySettings.Default.WSAFIPFE_g1AFIPTest_CTGService_v1_0
            ' This is the first place the configured URL is parsed, so a setting that is not an
            ' absolute URI makes the constructor throw UriFormatException. Example: host localhost
            ' on port 8080 gives True and takes the first branch; the same host on port 80 gives
            ' False and takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through Me.UseDefaultCredentials marks the choice as explicit as a
                ' side effect. That is why the next line must come after it and clear the flag
                ' again. If the order were swapped, the flag would stay True and a later move to a
                ' remote URL would keep sending default credentials.
                Me.UseDefaultCredentials = true
                ' Left False on purpose, so that the credentials enabled automatically for a local
                ' endpoint are dropped again if Url is later pointed elsewhere.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a starting URL that is not local, the credential setting is frozen at its
                ' current value. Later switches to localhost and back do not change it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can undo the automatic credential
        ''' choice made for a local URL.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Returns the base value unchanged. The property is Shadows rather than Overrides,
                ' so code holding this object through a base-class reference reads and writes the
                ' base Url directly and skips the credential logic in the setter.
                Return MyBase.Url
            End Get
            Set
                ' AndAlso evaluates left to right and stops at the first False. So value is parsed
                ' only when the current URL is local and the flag is False; in any other state an
                ' unparsable value is stored unchecked. Example: the current URL is localhost on
                ' port 8080, the flag is False and the new URL is remote, so all three tests hold
                ' and default credentials are switched off. Moving from localhost port 8080 to
                ' localhost port 9000 fails the third test, and credentials stay on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly instead of Me.UseDefaultCredentials, so the explicit
                    ' flag stays False and the automatic behaviour still applies to later Url
                    ' changes.
                    MyBase.UseDefaultCredentials = false
                End If
                ' A relative or malformed value reaches the System.Uri constructor inside
                ' IsLocalFileSystemWebService first, and that throws UriFormatException before the
                ' assignment.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that the caller has decided. Any assignment
        ''' counts, even one that repeats the current value, and from then on Url changes no longer
        ''' alter credentials.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reads straight from the base, so it reports the same value whether that value
                ' was set through this property, in the constructor or by the Url setter writing
                ' MyBase directly.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' This property is Shadows too. An assignment made through a base-class reference
                ' sets the credential choice without raising the flag, so a later Url change may
                ' still reset it.
                MyBase.UseDefaultCredentials = value
                ' Must follow the base assignment. The constructor relies on this side effect and
                ' undoes it for local URLs.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event is raised only for calls started through the matching Async method, never for
        ''' the blocking methods. Handlers run through the callback supplied to InvokeAsync, which
        ''' posts to the synchronization context captured when the call started.
        ''' </summary>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnsolicitarCTGInicialOperationCompleted. Its args are built from the Results
        ''' array that InvokeAsync produced for the solicitarCTGInicial operation.
        ''' </summary>
        Public Event solicitarCTGInicialCompleted As solicitarCTGInicialCompletedEventHandler
        
        ''' <summary>
        ''' Raised only from OnsolicitarCTGDatoPendienteOperationCompleted, never from the
        ''' solicitarCTGInicial handler, even though both carry a solicitarCTGReturnType result.
        ''' </summary>
        Public Event solicitarCTGDatoPendienteCompleted As solicitarCTGDatoPendienteCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnanularCTGOperationCompleted after an anularCTGAsync call finishes, is
        ''' cancelled or fails.
        ''' </summary>
        Public Event anularCTGCompleted As anularCTGCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnconfirmarArriboOperationCompleted. A handler attached after the call
        ''' completes does not see that completion, because the handler checks for listeners only at
        ''' completion time.
        ''' </summary>
        Public Event confirmarArriboCompleted As confirmarArriboCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OndesviarCTGAOtroEstablecimientoOperationCompleted, and only for calls started
        ''' with desviarCTGAOtroEstablecimientoAsync.
        ''' </summary>
        Public Event desviarCTGAOtroEstablecimientoCompleted As desviarCTGAOtroEstablecimientoCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OndesviarCTGAOtroDestinoOperationCompleted, and only for calls started with
        ''' desviarCTGAOtroDestinoAsync.
        ''' </summary>
        Public Event desviarCTGAOtroDestinoCompleted As desviarCTGAOtroDestinoCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnrechazarCTGOperationCompleted. Its UserState is whatever was passed to
        ''' rechazarCTGAsync, or Nothing from the one-argument overload.
        ''' </summary>
        Public Event rechazarCTGCompleted As rechazarCTGCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnconfirmarDefinitivoOperationCompleted with args wrapping an
        ''' operacionCTGReturnType result.
        ''' </summary>
        Public Event confirmarDefinitivoCompleted As confirmarDefinitivoCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnconsultarCTGOperationCompleted, never for consultarCTGExcel calls, although
        ''' both take consultarCTGRequestType.
        ''' </summary>
        Public Event consultarCTGCompleted As consultarCTGCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnconsultarCTGRechazadosOperationCompleted with args built from that
        ''' operation's Results array.
        ''' </summary>
        Public Event consultarCTGRechazadosCompleted As consultarCTGRechazadosCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnconsultarCTGActivosPorPatenteOperationCompleted with args built from that
        ''' operation's Results array.
        ''' </summary>
        Public Event consultarCTGActivosPorPatenteCompleted As consultarCTGActivosPorPatenteCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnconsultarConstanciaCTGPDFOperationCompleted. The PDF query's reply object is
        ''' available to handlers only through these args.
        ''' </summary>
        Public Event consultarConstanciaCTGPDFCompleted As consultarConstanciaCTGPDFCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnconsultarEstablecimientosOperationCompleted once an async
        ''' consultarEstablecimientos call ends.
        ''' </summary>
        Public Event consultarEstablecimientosCompleted As consultarEstablecimientosCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnconsultarCosechasOperationCompleted once an async consultarCosechas call
        ''' ends.
        ''' </summary>
        Public Event consultarCosechasCompleted As consultarCosechasCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnconsultarProvinciasOperationCompleted once an async consultarProvincias call
        ''' ends.
        ''' </summary>
        Public Event consultarProvinciasCompleted As consultarProvinciasCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnconsultarLocalidadesPorProvinciaOperationCompleted once an async call of
        ''' that operation ends.
        ''' </summary>
        Public Event consultarLocalidadesPorProvinciaCompleted As consultarLocalidadesPorProvinciaCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnconsultarEspeciesOperationCompleted once an async consultarEspecies call
        ''' ends.
        ''' </summary>
        Public Event consultarEspeciesCompleted As consultarEspeciesCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnconsultarDetalleCTGOperationCompleted once an async consultarDetalleCTG call
        ''' ends.
        ''' </summary>
        Public Event consultarDetalleCTGCompleted As consultarDetalleCTGCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnconsultarCTGExcelOperationCompleted. It is a different event from
        ''' consultarCTGCompleted, so handlers for one query never receive the other's result.
        ''' </summary>
        Public Event consultarCTGExcelCompleted As consultarCTGExcelCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnregresarAOrigenCTGRechazadoOperationCompleted with args wrapping an
        ''' operacionCTGReturnType result.
        ''' </summary>
        Public Event regresarAOrigenCTGRechazadoCompleted As regresarAOrigenCTGRechazadoCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OncambiarDestinoDestinatarioCTGRechazadoOperationCompleted with args wrapping
        ''' an operacionCTGReturnType result.
        ''' </summary>
        Public Event cambiarDestinoDestinatarioCTGRechazadoCompleted As cambiarDestinoDestinatarioCTGRechazadoCompletedEventHandler
        
        ''' <summary>
        ''' Bare parameter style with no arguments. The whole response body is the dummyResponse
        ''' element in the service namespace, unlike the wrapped operations below, whose result
        ''' element is an unqualified "response".
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/dummy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("dummyResponse", [Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")> dummyResponseType
            ' The string passed to Invoke must equal the name of this method. The base class finds
            ' the SOAP metadata by that name, so renaming the method alone breaks the call. New
            ' Object(-1) {} is an empty argument array, matching the parameterless signature.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' results(0) holds the deserialized response body. A SOAP fault from the service
            ' surfaces from Invoke as a SoapException, so the cast is never reached on failure.
            Return CType(results(0),dummyResponseType)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state. That call then carries no token of its own for
        ''' CancelAsync or for telling completions apart in the handler.
        ''' </summary>
        Public Overloads Sub dummyAsync()
            ' Forwards to the two-argument overload, so the lazy callback setup and the
            ' InvokeAsync call are written only once per operation.
            Me.dummyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns as soon as the request is queued. The outcome, including any exception, arrives
        ''' only through dummyCompleted.
        ''' </summary>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' Lazy one-time creation of the callback. Concurrent first calls may each assign it,
            ' which only replaces one equivalent delegate with another.
            If (Me.dummyOperationCompleted Is Nothing) Then
                ' AddressOf Me binds the delegate to this instance, so the stored callback keeps
                ' this proxy reachable for as long as the field holds it.
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' Operation name, argument array and callback must stay in step with the blocking
            ' dummy method. InvokeAsync resolves the operation by the same name.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the base class when an async call finishes, succeeds, fails or is cancelled.
        ''' arg is always the InvokeCompletedEventArgs built by InvokeAsync.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' dummyCompletedEvent is the hidden backing delegate that Visual Basic declares for
            ' the dummyCompleted event. When no handler is attached, the result is dropped,
            ' including any error or cancellation, and nothing is thrown to the caller.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                ' The CType here is direct. An argument of any other type would throw
                ' InvalidCastException inside the completion callback, not at the place where
                ' dummyAsync was called.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are passed through unchanged. Reading Result on
                ' the new args after an error or cancellation throws, in line with
                ' AsyncCompletedEventArgs, so handlers should check those first.
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped document/literal. The request element is the unqualified "request" child of the
        ''' operation wrapper, and the result is read from the unqualified "response" child. This
        ''' operation and solicitarCTGDatoPendiente return the same solicitarCTGReturnType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/solicitarCTGInicial", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function solicitarCTGInicial(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As solicitarCTGInicialRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> solicitarCTGReturnType
            ' One request object per call, placed in a one-element argument array to match the
            ' single parameter of the method signature.
            Dim results() As Object = Me.Invoke("solicitarCTGInicial", New Object() {request})
            ' If results(0) is Nothing, CType passes Nothing through and the caller receives
            ' Nothing. A non-Nothing object of another type would throw InvalidCastException
            ' instead.
            Return CType(results(0),solicitarCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Same pattern as dummyAsync. With no user state, this call cannot be singled out for
        ''' cancellation.
        ''' </summary>
        Public Overloads Sub solicitarCTGInicialAsync(ByVal request As solicitarCTGInicialRequestType)
            ' request is not checked for Nothing here or in the two-argument overload; it goes to
            ' InvokeAsync exactly as given.
            Me.solicitarCTGInicialAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub solicitarCTGInicialAsync(ByVal request As solicitarCTGInicialRequestType, ByVal userState As Object)
            If (Me.solicitarCTGInicialOperationCompleted Is Nothing) Then
                Me.solicitarCTGInicialOperationCompleted = AddressOf Me.OnsolicitarCTGInicialOperationCompleted
            End If
            ' The name string must match the blocking method solicitarCTGInicial, because
            ' InvokeAsync finds that method's SOAP attributes through it. The attributes then
            ' decide the action URI and element names for this async request.
            Me.InvokeAsync("solicitarCTGInicial", New Object() {request}, Me.solicitarCTGInicialOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises solicitarCTGInicialCompleted only when a handler is attached. Otherwise the
        ''' response or fault is discarded.
        ''' </summary>
        Private Sub OnsolicitarCTGInicialOperationCompleted(ByVal arg As Object)
            ' The explicit check skips both the cast and the args construction when nobody is
            ' listening. RaiseEvent on its own would also do nothing without handlers.
            If (Not (Me.solicitarCTGInicialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Exceptions thrown by a handler are not caught here. They surface in whatever
                ' context runs this callback, not at solicitarCTGInicialAsync.
                RaiseEvent solicitarCTGInicialCompleted(Me, New solicitarCTGInicialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shares solicitarCTGReturnType with solicitarCTGInicial, so code reading either result
        ''' can handle both.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/solicitarCTGDatoPendiente", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function solicitarCTGDatoPendiente(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As solicitarCTGDatoPendienteRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> solicitarCTGReturnType
            ' Same argument layout as solicitarCTGInicial: a single request in a one-element
            ' array, with the name string equal to this method's name.
            Dim results() As Object = Me.Invoke("solicitarCTGDatoPendiente", New Object() {request})
            ' Casts to the same solicitarCTGReturnType as solicitarCTGInicial, so a change to that
            ' type changes what both methods return.
            Return CType(results(0),solicitarCTGReturnType)
        End Function
        
        Public Overloads Sub solicitarCTGDatoPendienteAsync(ByVal request As solicitarCTGDatoPendienteRequestType)
            Me.solicitarCTGDatoPendienteAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub solicitarCTGDatoPendienteAsync(ByVal request As solicitarCTGDatoPendienteRequestType, ByVal userState As Object)
            If (Me.solicitarCTGDatoPendienteOperationCompleted Is Nothing) Then
                Me.solicitarCTGDatoPendienteOperationCompleted = AddressOf Me.OnsolicitarCTGDatoPendienteOperationCompleted
            End If
            ' Passes the solicitarCTGDatoPendiente callback slot, not the solicitarCTGInicial one.
            ' Swapping the two would raise the wrong Completed event without any type error,
            ' because the result types match.
            Me.InvokeAsync("solicitarCTGDatoPendiente", New Object() {request}, Me.solicitarCTGDatoPendienteOperationCompleted, userState)
        End Sub
        
        Private Sub OnsolicitarCTGDatoPendienteOperationCompleted(ByVal arg As Object)
            If (Not (Me.solicitarCTGDatoPendienteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState comes back exactly as it was passed to solicitarCTGDatoPendienteAsync,
                ' so a caller with several pending calls can match each completion by that object.
                RaiseEvent solicitarCTGDatoPendienteCompleted(Me, New solicitarCTGDatoPendienteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' anularCTG, confirmarArribo, both desviar operations, rechazarCTG, confirmarDefinitivo,
        ''' regresarAOrigenCTGRechazado and cambiarDestinoDestinatarioCTGRechazado all return
        ''' operacionCTGReturnType. A change to that type affects every one of them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/anularCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function anularCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As anularCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' Blocks the calling thread until the reply arrives or the call fails. Transport
            ' errors and SoapException both leave through Invoke, so no partial result is ever
            ' returned.
            Dim results() As Object = Me.Invoke("anularCTG", New Object() {request})
            ' operacionCTGReturnType is shared with the other state-changing operations listed in
            ' the summary above.
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        Public Overloads Sub anularCTGAsync(ByVal request As anularCTGRequestType)
            Me.anularCTGAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub anularCTGAsync(ByVal request As anularCTGRequestType, ByVal userState As Object)
            If (Me.anularCTGOperationCompleted Is Nothing) Then
                Me.anularCTGOperationCompleted = AddressOf Me.OnanularCTGOperationCompleted
            End If
            ' The anularCTG name, the one-element argument array and the anularCTG callback slot
            ' must agree with the blocking method's signature, or InvokeAsync serializes against
            ' the wrong contract.
            Me.InvokeAsync("anularCTG", New Object() {request}, Me.anularCTGOperationCompleted, userState)
        End Sub
        
        Private Sub OnanularCTGOperationCompleted(ByVal arg As Object)
            If (Not (Me.anularCTGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds anularCTGCompletedEventArgs from the four parts of invokeArgs and hands
                ' them to every attached handler on the context that InvokeAsync posted to.
                RaiseEvent anularCTGCompleted(Me, New anularCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The first attribute argument is the SOAPAction for confirmarArribo. RequestNamespace and
        ''' ResponseNamespace repeat the same service namespace that each wrapped operation in this
        ''' class uses.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/confirmarArribo", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function confirmarArribo(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As confirmarArriboRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' The request is serialized as an unqualified child element named "request" inside the
            ' confirmarArribo wrapper, because the parameter is named that way and marked
            ' Unqualified.
            Dim results() As Object = Me.Invoke("confirmarArribo", New Object() {request})
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        Public Overloads Sub confirmarArriboAsync(ByVal request As confirmarArriboRequestType)
            Me.confirmarArriboAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub confirmarArriboAsync(ByVal request As confirmarArriboRequestType, ByVal userState As Object)
            If (Me.confirmarArriboOperationCompleted Is Nothing) Then
                Me.confirmarArriboOperationCompleted = AddressOf Me.OnconfirmarArriboOperationCompleted
            End If
            ' Reuses the callback slot filled just above. The first call creates the delegate, and
            ' every later call passes the same instance.
            Me.InvokeAsync("confirmarArribo", New Object() {request}, Me.confirmarArriboOperationCompleted, userState)
        End Sub
        
        Private Sub OnconfirmarArriboOperationCompleted(ByVal arg As Object)
            If (Not (Me.confirmarArriboCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Reached only when at least one handler is attached. Otherwise the
                ' confirmarArribo result, error or cancellation is dropped without trace.
                RaiseEvent confirmarArriboCompleted(Me, New confirmarArriboCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/desviarCTGAOtroEstablecimiento", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function desviarCTGAOtroEstablecimiento(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As desviarCTGAOtroEstablecimientoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' Blocking call for desviarCTGAOtroEstablecimiento. The request type is specific to
            ' this operation, while the result type is the shared operacionCTGReturnType.
            Dim results() As Object = Me.Invoke("desviarCTGAOtroEstablecimiento", New Object() {request})
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        Public Overloads Sub desviarCTGAOtroEstablecimientoAsync(ByVal request As desviarCTGAOtroEstablecimientoRequestType)
            Me.desviarCTGAOtroEstablecimientoAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub desviarCTGAOtroEstablecimientoAsync(ByVal request As desviarCTGAOtroEstablecimientoRequestType, ByVal userState As Object)
            If (Me.desviarCTGAOtroEstablecimientoOperationCompleted Is Nothing) Then
                Me.desviarCTGAOtroEstablecimientoOperationCompleted = AddressOf Me.OndesviarCTGAOtroEstablecimientoOperationCompleted
            End If
            ' Starts the request and returns. Completion later runs
            ' OndesviarCTGAOtroEstablecimientoOperationCompleted through the stored delegate.
            Me.InvokeAsync("desviarCTGAOtroEstablecimiento", New Object() {request}, Me.desviarCTGAOtroEstablecimientoOperationCompleted, userState)
        End Sub
        
        Private Sub OndesviarCTGAOtroEstablecimientoOperationCompleted(ByVal arg As Object)
            If (Not (Me.desviarCTGAOtroEstablecimientoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args type is specific to desviarCTGAOtroEstablecimiento, although its result
                ' has the same operacionCTGReturnType as the desviarCTGAOtroDestino one.
                RaiseEvent desviarCTGAOtroEstablecimientoCompleted(Me, New desviarCTGAOtroEstablecimientoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/desviarCTGAOtroDestino", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function desviarCTGAOtroDestino(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As desviarCTGAOtroDestinoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' Identical in shape to desviarCTGAOtroEstablecimiento. Only the operation name, the
            ' request type and therefore the SOAPAction differ.
            Dim results() As Object = Me.Invoke("desviarCTGAOtroDestino", New Object() {request})
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        Public Overloads Sub desviarCTGAOtroDestinoAsync(ByVal request As desviarCTGAOtroDestinoRequestType)
            Me.desviarCTGAOtroDestinoAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub desviarCTGAOtroDestinoAsync(ByVal request As desviarCTGAOtroDestinoRequestType, ByVal userState As Object)
            If (Me.desviarCTGAOtroDestinoOperationCompleted Is Nothing) Then
                ' Lazy binding to OndesviarCTGAOtroDestinoOperationCompleted. Each operation owns
                ' its own handler, so the two desviar operations never share completion code.
                Me.desviarCTGAOtroDestinoOperationCompleted = AddressOf Me.OndesviarCTGAOtroDestinoOperationCompleted
            End If
            Me.InvokeAsync("desviarCTGAOtroDestino", New Object() {request}, Me.desviarCTGAOtroDestinoOperationCompleted, userState)
        End Sub
        
        Private Sub OndesviarCTGAOtroDestinoOperationCompleted(ByVal arg As Object)
            If (Not (Me.desviarCTGAOtroDestinoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Carries Error and Cancelled through unchanged, so a handler must check them
                ' before touching the operacionCTGReturnType result.
                RaiseEvent desviarCTGAOtroDestinoCompleted(Me, New desviarCTGAOtroDestinoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/rechazarCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rechazarCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As rechazarCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' Blocking rechazarCTG call that returns the shared operacionCTGReturnType.
            Dim results() As Object = Me.Invoke("rechazarCTG", New Object() {request})
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        Public Overloads Sub rechazarCTGAsync(ByVal request As rechazarCTGRequestType)
            Me.rechazarCTGAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Without a userState from this overload, CancelAsync cannot single out one pending
        ''' rechazarCTG call from another.
        ''' </summary>
        Public Overloads Sub rechazarCTGAsync(ByVal request As rechazarCTGRequestType, ByVal userState As Object)
            If (Me.rechazarCTGOperationCompleted Is Nothing) Then
                Me.rechazarCTGOperationCompleted = AddressOf Me.OnrechazarCTGOperationCompleted
            End If
            Me.InvokeAsync("rechazarCTG", New Object() {request}, Me.rechazarCTGOperationCompleted, userState)
        End Sub
        
        Private Sub OnrechazarCTGOperationCompleted(ByVal arg As Object)
            If (Not (Me.rechazarCTGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with Me as sender, so a handler serving several proxies can tell which
                ' instance made the call.
                RaiseEvent rechazarCTGCompleted(Me, New rechazarCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/confirmarDefinitivo", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function confirmarDefinitivo(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As confirmarDefinitivoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' Blocking confirmarDefinitivo call that returns operacionCTGReturnType like the other
            ' state-changing operations.
            Dim results() As Object = Me.Invoke("confirmarDefinitivo", New Object() {request})
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        Public Overloads Sub confirmarDefinitivoAsync(ByVal request As confirmarDefinitivoRequestType)
            Me.confirmarDefinitivoAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub confirmarDefinitivoAsync(ByVal request As confirmarDefinitivoRequestType, ByVal userState As Object)
            ' A plain Is Nothing check with no lock. Two threads starting the first call at once
            ' may both assign, but they store equivalent delegates to the same handler.
            If (Me.confirmarDefinitivoOperationCompleted Is Nothing) Then
                Me.confirmarDefinitivoOperationCompleted = AddressOf Me.OnconfirmarDefinitivoOperationCompleted
            End If
            Me.InvokeAsync("confirmarDefinitivo", New Object() {request}, Me.confirmarDefinitivoOperationCompleted, userState)
        End Sub
        
        Private Sub OnconfirmarDefinitivoOperationCompleted(ByVal arg As Object)
            If (Not (Me.confirmarDefinitivoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises confirmarDefinitivoCompleted with args built from the completed
                ' invocation.
                RaiseEvent confirmarDefinitivoCompleted(Me, New confirmarDefinitivoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' consultarCTGExcel takes this same consultarCTGRequestType, so one request object can be
        ''' sent to both operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/consultarCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGReturnType
            ' Blocking query that takes consultarCTGRequestType and returns
            ' consultarCTGReturnType, read from results(0).
            Dim results() As Object = Me.Invoke("consultarCTG", New Object() {request})
            Return CType(results(0),consultarCTGReturnType)
        End Function
        
        Public Overloads Sub consultarCTGAsync(ByVal request As consultarCTGRequestType)
            Me.consultarCTGAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub consultarCTGAsync(ByVal request As consultarCTGRequestType, ByVal userState As Object)
            ' Binds OnconsultarCTGOperationCompleted. consultarCTGExcelAsync uses a different
            ' field, so starting both with one request still keeps their callbacks apart.
            If (Me.consultarCTGOperationCompleted Is Nothing) Then
                Me.consultarCTGOperationCompleted = AddressOf Me.OnconsultarCTGOperationCompleted
            End If
            Me.InvokeAsync("consultarCTG", New Object() {request}, Me.consultarCTGOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarCTGOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCTGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only for consultarCTG completions. The Excel variant with the same
                ' request type reports through consultarCTGExcelCompleted instead.
                RaiseEvent consultarCTGCompleted(Me, New consultarCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/consultarCTGRechazados", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTGRechazados(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGRechazadosRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGRechazadosReturnType
            ' Blocking consultarCTGRechazados call whose result is read from the unqualified
            ' response child.
            Dim results() As Object = Me.Invoke("consultarCTGRechazados", New Object() {request})
            Return CType(results(0),consultarCTGRechazadosReturnType)
        End Function
        
        Public Overloads Sub consultarCTGRechazadosAsync(ByVal request As consultarCTGRechazadosRequestType)
            Me.consultarCTGRechazadosAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub consultarCTGRechazadosAsync(ByVal request As consultarCTGRechazadosRequestType, ByVal userState As Object)
            If (Me.consultarCTGRechazadosOperationCompleted Is Nothing) Then
                Me.consultarCTGRechazadosOperationCompleted = AddressOf Me.OnconsultarCTGRechazadosOperationCompleted
            End If
            ' Queues the consultarCTGRechazados request with this operation's callback and the
            ' caller's userState.
            Me.InvokeAsync("consultarCTGRechazados", New Object() {request}, Me.consultarCTGRechazadosOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarCTGRechazadosOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCTGRechazadosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the reply in consultarCTGRechazadosCompletedEventArgs, which holds the
                ' same Results array that the blocking path indexes at 0.
                RaiseEvent consultarCTGRechazadosCompleted(Me, New consultarCTGRechazadosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/consultarCTGActivosPorPatente", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTGActivosPorPatente(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGActivosPorPatenteRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGActivosPorPatenteReturnType
            ' Blocking consultarCTGActivosPorPatente call that returns
            ' consultarCTGActivosPorPatenteReturnType.
            Dim results() As Object = Me.Invoke("consultarCTGActivosPorPatente", New Object() {request})
            Return CType(results(0),consultarCTGActivosPorPatenteReturnType)
        End Function
        
        Public Overloads Sub consultarCTGActivosPorPatenteAsync(ByVal request As consultarCTGActivosPorPatenteRequestType)
            Me.consultarCTGActivosPorPatenteAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub consultarCTGActivosPorPatenteAsync(ByVal request As consultarCTGActivosPorPatenteRequestType, ByVal userState As Object)
            If (Me.consultarCTGActivosPorPatenteOperationCompleted Is Nothing) Then
                Me.consultarCTGActivosPorPatenteOperationCompleted = AddressOf Me.OnconsultarCTGActivosPorPatenteOperationCompleted
            End If
            ' Queues the request. The outcome reaches consultarCTGActivosPorPatenteCompleted only
            ' if a handler is attached when the call completes.
            Me.InvokeAsync("consultarCTGActivosPorPatente", New Object() {request}, Me.consultarCTGActivosPorPatenteOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarCTGActivosPorPatenteOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCTGActivosPorPatenteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarCTGActivosPorPatenteCompleted with the invocation's Results,
                ' Error, Cancelled and UserState.
                RaiseEvent consultarCTGActivosPorPatenteCompleted(Me, New consultarCTGActivosPorPatenteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The result type is the only carrier of the PDF content here. This proxy does not write
        ''' or open any file.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/consultarConstanciaCTGPDF", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarConstanciaCTGPDF(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarConstanciaCTGPDFRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarConstanciaCTGPDFReturnType
            ' Blocking call. The whole reply, including whatever PDF payload the result type
            ' carries, is deserialized in memory before this line returns.
            Dim results() As Object = Me.Invoke("consultarConstanciaCTGPDF", New Object() {request})
            ' The caller receives the consultarConstanciaCTGPDFReturnType object as deserialized
            ' and is responsible for any further handling of its content.
            Return CType(results(0),consultarConstanciaCTGPDFReturnType)
        End Function
        
        Public Overloads Sub consultarConstanciaCTGPDFAsync(ByVal request As consultarConstanciaCTGPDFRequestType)
            Me.consultarConstanciaCTGPDFAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub consultarConstanciaCTGPDFAsync(ByVal request As consultarConstanciaCTGPDFRequestType, ByVal userState As Object)
            If (Me.consultarConstanciaCTGPDFOperationCompleted Is Nothing) Then
                Me.consultarConstanciaCTGPDFOperationCompleted = AddressOf Me.OnconsultarConstanciaCTGPDFOperationCompleted
            End If
            Me.InvokeAsync("consultarConstanciaCTGPDF", New Object() {request}, Me.consultarConstanciaCTGPDFOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarConstanciaCTGPDFOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarConstanciaCTGPDFCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarConstanciaCTGPDFCompleted. The result object reaches handlers
                ' inside the args, not through any return value.
                RaiseEvent consultarConstanciaCTGPDFCompleted(Me, New consultarConstanciaCTGPDFCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/consultarEstablecimientos", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarEstablecimientos(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarEstablecimientosRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarEstablecimientosReturnType
            ' Blocking consultarEstablecimientos call returning
            ' consultarEstablecimientosReturnType from results(0).
            Dim results() As Object = Me.Invoke("consultarEstablecimientos", New Object() {request})
            Return CType(results(0),consultarEstablecimientosReturnType)
        End Function
        
        Public Overloads Sub consultarEstablecimientosAsync(ByVal request As consultarEstablecimientosRequestType)
            Me.consultarEstablecimientosAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub consultarEstablecimientosAsync(ByVal request As consultarEstablecimientosRequestType, ByVal userState As Object)
            If (Me.consultarEstablecimientosOperationCompleted Is Nothing) Then
                Me.consultarEstablecimientosOperationCompleted = AddressOf Me.OnconsultarEstablecimientosOperationCompleted
            End If
            ' Queues the consultarEstablecimientos request with its own callback slot and the
            ' caller's userState.
            Me.InvokeAsync("consultarEstablecimientos", New Object() {request}, Me.consultarEstablecimientosOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarEstablecimientosOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarEstablecimientosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarEstablecimientosCompleted(Me, New consultarEstablecimientosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/consultarCosechas", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCosechas(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCosechasRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCosechasReturnType
            ' Blocking consultarCosechas call returning consultarCosechasReturnType from
            ' results(0).
            Dim results() As Object = Me.Invoke("consultarCosechas", New Object() {request})
            Return CType(results(0),consultarCosechasReturnType)
        End Function
        
        Public Overloads Sub consultarCosechasAsync(ByVal request As consultarCosechasRequestType)
            Me.consultarCosechasAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub consultarCosechasAsync(ByVal request As consultarCosechasRequestType, ByVal userState As Object)
            If (Me.consultarCosechasOperationCompleted Is Nothing) Then
                Me.consultarCosechasOperationCompleted = AddressOf Me.OnconsultarCosechasOperationCompleted
            End If
            ' Queues the consultarCosechas request with its own callback slot and the caller's
            ' userState.
            Me.InvokeAsync("consultarCosechas", New Object() {request}, Me.consultarCosechasOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarCosechasOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCosechasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarCosechasCompleted(Me, New consultarCosechasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other wrapped operations, the result element here is named
        ''' "consultarProvinciasResponse", not "response". Aligning it with the others would stop
        ''' the reply from deserializing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/consultarProvincias", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarProvincias(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarProvinciasRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarProvinciasResponse", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarProvinciasReturnType
            ' The Invoke call itself looks like every other operation here. The different result
            ' element name comes only from the attribute on the return type above.
            Dim results() As Object = Me.Invoke("consultarProvincias", New Object() {request})
            ' results(0) is filled from the consultarProvinciasResponse child. If that element
            ' were missing, results(0) would be Nothing and CType would return Nothing.
            Return CType(results(0),consultarProvinciasReturnType)
        End Function
        
        Public Overloads Sub consultarProvinciasAsync(ByVal request As consultarProvinciasRequestType)
            Me.consultarProvinciasAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub consultarProvinciasAsync(ByVal request As consultarProvinciasRequestType, ByVal userState As Object)
            If (Me.consultarProvinciasOperationCompleted Is Nothing) Then
                Me.consultarProvinciasOperationCompleted = AddressOf Me.OnconsultarProvinciasOperationCompleted
            End If
            ' The async path uses the same metadata as the blocking method, so the
            ' consultarProvinciasResponse element name also governs replies delivered here.
            Me.InvokeAsync("consultarProvincias", New Object() {request}, Me.consultarProvinciasOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarProvinciasOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarProvinciasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarProvinciasCompleted with args wrapping the consultarProvincias
                ' results.
                RaiseEvent consultarProvinciasCompleted(Me, New consultarProvinciasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/consultarLocalidadesPorProvincia", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarLocalidadesPorProvincia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarLocalidadesPorProvinciaRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarLocalidadesPorProvinciaReturnType
            ' Blocking consultarLocalidadesPorProvincia call with the usual unqualified response
            ' element.
            Dim results() As Object = Me.Invoke("consultarLocalidadesPorProvincia", New Object() {request})
            Return CType(results(0),consultarLocalidadesPorProvinciaReturnType)
        End Function
        
        Public Overloads Sub consultarLocalidadesPorProvinciaAsync(ByVal request As consultarLocalidadesPorProvinciaRequestType)
            Me.consultarLocalidadesPorProvinciaAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub consultarLocalidadesPorProvinciaAsync(ByVal request As consultarLocalidadesPorProvinciaRequestType, ByVal userState As Object)
            If (Me.consultarLocalidadesPorProvinciaOperationCompleted Is Nothing) Then
                Me.consultarLocalidadesPorProvinciaOperationCompleted = AddressOf Me.OnconsultarLocalidadesPorProvinciaOperationCompleted
            End If
            ' Queues the request with the consultarLocalidadesPorProvincia callback and the
            ' caller's userState.
            Me.InvokeAsync("consultarLocalidadesPorProvincia", New Object() {request}, Me.consultarLocalidadesPorProvinciaOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarLocalidadesPorProvinciaOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarLocalidadesPorProvinciaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarLocalidadesPorProvinciaCompleted(Me, New consultarLocalidadesPorProvinciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/consultarEspecies", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarEspecies(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarEspeciesRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarEspeciesReturnType
            ' Blocking consultarEspecies call returning consultarEspeciesReturnType from
            ' results(0).
            Dim results() As Object = Me.Invoke("consultarEspecies", New Object() {request})
            Return CType(results(0),consultarEspeciesReturnType)
        End Function
        
        Public Overloads Sub consultarEspeciesAsync(ByVal request As consultarEspeciesRequestType)
            Me.consultarEspeciesAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub consultarEspeciesAsync(ByVal request As consultarEspeciesRequestType, ByVal userState As Object)
            If (Me.consultarEspeciesOperationCompleted Is Nothing) Then
                Me.consultarEspeciesOperationCompleted = AddressOf Me.OnconsultarEspeciesOperationCompleted
            End If
            ' Queues the consultarEspecies request with its own callback slot.
            Me.InvokeAsync("consultarEspecies", New Object() {request}, Me.consultarEspeciesOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarEspeciesOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarEspeciesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarEspeciesCompleted(Me, New consultarEspeciesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/consultarDetalleCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarDetalleCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarDetalleCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarDetalleCTGReturnType
            ' Blocking consultarDetalleCTG call returning consultarDetalleCTGReturnType from
            ' results(0).
            Dim results() As Object = Me.Invoke("consultarDetalleCTG", New Object() {request})
            Return CType(results(0),consultarDetalleCTGReturnType)
        End Function
        
        Public Overloads Sub consultarDetalleCTGAsync(ByVal request As consultarDetalleCTGRequestType)
            Me.consultarDetalleCTGAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub consultarDetalleCTGAsync(ByVal request As consultarDetalleCTGRequestType, ByVal userState As Object)
            If (Me.consultarDetalleCTGOperationCompleted Is Nothing) Then
                Me.consultarDetalleCTGOperationCompleted = AddressOf Me.OnconsultarDetalleCTGOperationCompleted
            End If
            ' Queues the consultarDetalleCTG request with its own callback slot.
            Me.InvokeAsync("consultarDetalleCTG", New Object() {request}, Me.consultarDetalleCTGOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarDetalleCTGOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarDetalleCTGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarDetalleCTGCompleted(Me, New consultarDetalleCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Reuses consultarCTGRequestType rather than a type of its own, so fields added for
        ''' consultarCTG also change what this operation sends.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/consultarCTGExcel", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTGExcel(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGExcelReturnType
            ' The operation name string, not the request type, selects consultarCTGExcel over
            ' consultarCTG. Passing the same request object to both methods produces two different
            ' SOAP actions.
            Dim results() As Object = Me.Invoke("consultarCTGExcel", New Object() {request})
            ' Returns consultarCTGExcelReturnType, unlike consultarCTG, even though the request
            ' type is the same.
            Return CType(results(0),consultarCTGExcelReturnType)
        End Function
        
        ''' <summary>
        ''' Shares its request type with consultarCTGAsync but has a separate callback and event.
        ''' Completions of the two never mix.
        ''' </summary>
        Public Overloads Sub consultarCTGExcelAsync(ByVal request As consultarCTGRequestType)
            Me.consultarCTGExcelAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub consultarCTGExcelAsync(ByVal request As consultarCTGRequestType, ByVal userState As Object)
            If (Me.consultarCTGExcelOperationCompleted Is Nothing) Then
                Me.consultarCTGExcelOperationCompleted = AddressOf Me.OnconsultarCTGExcelOperationCompleted
            End If
            ' The name consultarCTGExcel and the Excel callback slot must stay paired. Using the
            ' consultarCTG slot here would report Excel results through consultarCTGCompleted.
            Me.InvokeAsync("consultarCTGExcel", New Object() {request}, Me.consultarCTGExcelOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarCTGExcelOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCTGExcelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarCTGExcelCompleted with args built from the Excel query's
                ' invocation.
                RaiseEvent consultarCTGExcelCompleted(Me, New consultarCTGExcelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/regresarAOrigenCTGRechazado", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function regresarAOrigenCTGRechazado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As regresarAOrigenCTGRechazadoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' Blocking regresarAOrigenCTGRechazado call that returns the shared
            ' operacionCTGReturnType.
            Dim results() As Object = Me.Invoke("regresarAOrigenCTGRechazado", New Object() {request})
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        Public Overloads Sub regresarAOrigenCTGRechazadoAsync(ByVal request As regresarAOrigenCTGRechazadoRequestType)
            Me.regresarAOrigenCTGRechazadoAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub regresarAOrigenCTGRechazadoAsync(ByVal request As regresarAOrigenCTGRechazadoRequestType, ByVal userState As Object)
            If (Me.regresarAOrigenCTGRechazadoOperationCompleted Is Nothing) Then
                Me.regresarAOrigenCTGRechazadoOperationCompleted = AddressOf Me.OnregresarAOrigenCTGRechazadoOperationCompleted
            End If
            ' Queues the request with the regresarAOrigenCTGRechazado callback and the caller's
            ' userState.
            Me.InvokeAsync("regresarAOrigenCTGRechazado", New Object() {request}, Me.regresarAOrigenCTGRechazadoOperationCompleted, userState)
        End Sub
        
        Private Sub OnregresarAOrigenCTGRechazadoOperationCompleted(ByVal arg As Object)
            If (Not (Me.regresarAOrigenCTGRechazadoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent regresarAOrigenCTGRechazadoCompleted(Me, New regresarAOrigenCTGRechazadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/cambiarDestinoDestinatarioCTGRechazado", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cambiarDestinoDestinatarioCTGRechazado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As cambiarDestinoDestinatarioCTGRechazadoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' Blocking cambiarDestinoDestinatarioCTGRechazado call that returns the shared
            ' operacionCTGReturnType.
            Dim results() As Object = Me.Invoke("cambiarDestinoDestinatarioCTGRechazado", New Object() {request})
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        Public Overloads Sub cambiarDestinoDestinatarioCTGRechazadoAsync(ByVal request As cambiarDestinoDestinatarioCTGRechazadoRequestType)
            Me.cambiarDestinoDestinatarioCTGRechazadoAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub cambiarDestinoDestinatarioCTGRechazadoAsync(ByVal request As cambiarDestinoDestinatarioCTGRechazadoRequestType, ByVal userState As Object)
            If (Me.cambiarDestinoDestinatarioCTGRechazadoOperationCompleted Is Nothing) Then
                Me.cambiarDestinoDestinatarioCTGRechazadoOperationCompleted = AddressOf Me.OncambiarDestinoDestinatarioCTGRechazadoOperationCompleted
            End If
            ' Queues the request with the cambiarDestinoDestinatarioCTGRechazado callback and the
            ' caller's userState.
            Me.InvokeAsync("cambiarDestinoDestinatarioCTGRechazado", New Object() {request}, Me.cambiarDestinoDestinatarioCTGRechazadoOperationCompleted, userState)
        End Sub
        
        Private Sub OncambiarDestinoDestinatarioCTGRechazadoOperationCompleted(ByVal arg As Object)
            If (Not (Me.cambiarDestinoDestinatarioCTGRechazadoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises cambiarDestinoDestinatarioCTGRechazadoCompleted, the last operation
                ' handler in this class, in the same pattern as the others.
                RaiseEvent cambiarDestinoDestinatarioCTGRechazadoCompleted(Me, New cambiarDestinoDestinatarioCTGRechazadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels only a pending async call started with an equal userState. Its Completed event
        ''' then fires with Cancelled set to True. Calls started through the one-argument overloads
        ''' carry Nothing as their state.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards unchanged to the base class. None of this class's callback fields or events
            ' is touched, so later async calls work as before.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL points at a local service for the credential rules. Nothing and
        ''' String.Empty return False without parsing. Any other value that is not an absolute URI
        ''' makes the System.Uri constructor throw UriFormatException.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and String.Empty are handled before parsing, which is why the constructor's
            ' first Url assignment, made while the base URL is still unset, cannot throw here.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Any string that is not an absolute URI throws here, before host or port is looked
            ' at. The exception propagates to the Url setter or the constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both conditions must hold. Examples: localhost on port 8080 gives True; localhost on
            ' port 80 or 443 gives False; a different host on port 8080 gives False. The host is
            ' compared case-insensitively, so LOCALHOST matches.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' True only for localhost on a port of 1024 or above. This is the case in which
                ' the constructor turns default credentials on automatically.
                Return true
            End If
            ' Every other absolute URI counts as not local, so the constructor freezes the
            ' credential choice and the Url setter may turn default credentials off.
            Return false
        End Function
    End Class
    
End Namespace
