Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace g2AFIP
    
    ''' <summary>
    ''' This is the client for the CTG service binding. Each operation has a blocking method, two
    ''' Async overloads, a private completion callback and a Completed event. DebuggerStepThrough
    ''' makes the debugger step over these members, so break in the caller or in an event handler
    ''' instead.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CTGServiceBinding", [Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class CTGService_v30
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' This holds one cached completion callback per operation, filled on the first async call
        ''' to that operation.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Stays Nothing until solicitarCTGInicialAsync first runs. The blocking
        ''' solicitarCTGInicial never reads it, so a proxy used only synchronously never builds this
        ''' delegate.
        ''' </summary>
        Private solicitarCTGInicialOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Filled on the first solicitarCTGDatoPendienteAsync call with a delegate to
        ''' OnsolicitarCTGDatoPendienteOperationCompleted. Every later call passes that same
        ''' delegate to InvokeAsync.
        ''' </summary>
        Private solicitarCTGDatoPendienteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is an instance field, not Shared. Each proxy object builds its own anularCTG
        ''' callback bound to itself, so a reply raises anularCTGCompleted only on the proxy that
        ''' started the call.
        ''' </summary>
        Private anularCTGOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Must stay paired with OnconfirmarArriboOperationCompleted. Pointing it at another On
        ''' method would raise that other operation's Completed event with a confirmarArribo reply
        ''' inside.
        ''' </summary>
        Private confirmarArriboOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for desviarCTGAOtroEstablecimientoAsync. It is kept apart from the
        ''' desviarCTGAOtroDestino field even though both operations return the same type, so each
        ''' raises only its own event.
        ''' </summary>
        Private desviarCTGAOtroEstablecimientoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for desviarCTGAOtroDestinoAsync. It is Nothing until that overload is
        ''' first used, then reused for the life of the proxy.
        ''' </summary>
        Private desviarCTGAOtroDestinoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached by rechazarCTGAsync and read only there. Nothing in this class sets it back to
        ''' Nothing once it has been filled.
        ''' </summary>
        Private rechazarCTGOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for confirmarDefinitivoAsync. Its handler builds
        ''' confirmarDefinitivoCompletedEventArgs, because this is the state-changing operation
        ''' whose reply is not operacionCTGReturnType.
        ''' </summary>
        Private confirmarDefinitivoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Used only by consultarCTGAsync. consultarCTGExcelAsync sends the same request type but
        ''' keeps its own field, so the two replies never share a callback or an event.
        ''' </summary>
        Private consultarCTGOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarCTGRechazadosAsync, created on first use by the same null test
        ''' that guards every other field in this group.
        ''' </summary>
        Private consultarCTGRechazadosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarCTGActivosPorPatenteAsync. Building it once means later async
        ''' calls reuse one delegate instead of allocating a new one each time.
        ''' </summary>
        Private consultarCTGActivosPorPatenteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarConstanciaCTGPDFAsync. The reply it hands to handlers is whatever
        ''' the deserializer produced for consultarConstanciaCTGPDFReturnType; this class does not
        ''' look inside it.
        ''' </summary>
        Private consultarConstanciaCTGPDFOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarEstablecimientosAsync. It is filled on first use and then shared
        ''' by all later calls to that operation on this proxy.
        ''' </summary>
        Private consultarEstablecimientosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarCosechasAsync. Overlapping calls share this one delegate, and only
        ''' the userState passed with each call tells them apart in the handler.
        ''' </summary>
        Private consultarCosechasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarProvinciasAsync. Its operation is the one whose reply is read from
        ''' a consultarProvinciasResponse element rather than from response.
        ''' </summary>
        Private consultarProvinciasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarLocalidadesPorProvinciaAsync. It is created on the first async
        ''' call and reused afterwards.
        ''' </summary>
        Private consultarLocalidadesPorProvinciaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarEspeciesAsync. It stays Nothing if only the blocking
        ''' consultarEspecies is ever used.
        ''' </summary>
        Private consultarEspeciesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarDetalleCTGAsync, bound to OnconsultarDetalleCTGOperationCompleted
        ''' on first use.
        ''' </summary>
        Private consultarDetalleCTGOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarCTGExcelAsync. It is kept apart from the consultarCTG field
        ''' although both operations take consultarCTGRequestType.
        ''' </summary>
        Private consultarCTGExcelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for regresarAOrigenCTGRechazadoAsync. Its handler passes on a reply of the
        ''' shared operacionCTGReturnType.
        ''' </summary>
        Private regresarAOrigenCTGRechazadoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for cambiarDestinoDestinatarioCTGRechazadoAsync, the operation whose action
        ''' string is split across two source lines.
        ''' </summary>
        Private cambiarDestinoDestinatarioCTGRechazadoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for CTGsPendientesResolucionAsync. The field name starts with upper-case CTGs,
        ''' matching the method and event names rather than the lower-case request type.
        ''' </summary>
        Private CTGsPendientesResolucionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for modificarRemitenteComercialAsync. Each operation in this class has one
        ''' field like this, one event, a blocking method, two Async overloads and one On method,
        ''' and all of them must name each other consistently.
        ''' </summary>
        Private modificarRemitenteComercialOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is True once the caller has chosen credentials, or once the constructor found the
        ''' starting address was not local. While it stays False, the Url setter may switch off the
        ''' default credentials that the constructor turned on.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from the application settings and then decides whether the Url setter
        ''' may later manage credentials on its own. Nothing in the constructor contacts the
        ''' service.
        ''' </summary>
        Public Sub New()
            ' The SoapHttpClientProtocol constructor runs first, so the base Url and credential
            ' properties are ready before this class writes to them.
            MyBase.New
            ' This assignment goes through the shadowed Url setter while
            ' useDefaultCredentialsSetExplicitly still holds its default False. A settings value
            ' that the Uri class cannot parse makes the constructor throw, in
            ' IsLocalFileSystemWebService if not sooner.
            Me.Url = Global.WSAFIPFE.My.MySettings.Default.WSAFIPFE_g2AFIP_CTGService_v3_0
            ' For a localhost address on port 1024 or above, default credentials are turned on but
            ' recorded as not explicit. That lets the Url setter turn them off again if the proxy
            ' is later pointed at a remote address.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through Me runs the shadowed setter, which also sets
                ' useDefaultCredentialsSetExplicitly to True. That is why the next line has to
                ' come after this one. Swapping them would leave the flag True, and the Url setter
                ' would then never switch credentials off.
                Me.UseDefaultCredentials = true
                ' Clears the flag that the setter on the previous line just raised. Only this line
                ' ever writes False to the field; every other write sets it to True.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other starting address the flag is set to True even though nothing was
                ' assigned. As a result, the Url setter never touches credentials for the life of
                ' this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' The property is declared Shadows, not Overrides. Code that holds this object as a
        ''' SoapHttpClientProtocol or WebClientProtocol reaches the base property and skips the
        ''' credential check below. Assign Url through a variable of this class.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads the base value directly. Only the setter adds behaviour, so reading Url
                ' through a variable of the base type returns the same address.
                Return MyBase.Url
            End Get
            Set
                ' The current address is read before it is overwritten below, so the test compares
                ' the old address with the new one. AndAlso stops at the first False, so value is
                ' parsed only when the old address is local and the choice is not explicit.
                ' Example: the old address is localhost on port 8080, the flag is False, and the
                ' new address is another host with no port. The new address then gives port 80 and
                ' a different host, so credentials go off. Moving back to localhost later leaves
                ' them off, because the old address is then remote.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This sets the base property directly so that
                    ' useDefaultCredentialsSetExplicitly stays False. Going through
                    ' Me.UseDefaultCredentials would mark the choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' This must come after the check. Moved above the If, it would make
                ' IsLocalFileSystemWebService(MyBase.Url) test the new address, and a move from a
                ' local to a remote address could never be detected.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' The Shadows rule applies here too: only assignments made through this class are
        ''' recorded. Any assignment, True or False, marks the choice as explicit.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Returns the base value whether or not the choice was recorded as explicit, so
                ' reading this property never changes how the Url setter behaves.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Writing the value the property already holds still counts. Setting True on a
                ' proxy whose constructor already turned credentials on for localhost freezes them
                ' on through any later Url change.
                MyBase.UseDefaultCredentials = value
                ' From here on the Url setter leaves credentials unchanged, whatever addresses are
                ' assigned later.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event fires once for each finished Async call to its operation, on the context
        ''' captured when that call started.
        ''' </summary>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnsolicitarCTGInicialOperationCompleted. A handler attached after
        ''' solicitarCTGInicialAsync starts but before the reply arrives still receives it, because
        ''' the listener test happens at completion time.
        ''' </summary>
        Public Event solicitarCTGInicialCompleted As solicitarCTGInicialCompletedEventHandler
        
        ''' <summary>
        ''' Raised only for solicitarCTGDatoPendienteAsync calls. solicitarCTGInicialAsync has its
        ''' own event, although both replies are solicitarCTGReturnType.
        ''' </summary>
        Public Event solicitarCTGDatoPendienteCompleted As solicitarCTGDatoPendienteCompletedEventHandler
        
        ''' <summary>
        ''' Raised for anularCTGAsync. When several calls are pending at once, handlers receive them
        ''' in the order they finish, not the order they started, so results should be matched by
        ''' userState.
        ''' </summary>
        Public Event anularCTGCompleted As anularCTGCompletedEventHandler
        
        ''' <summary>
        ''' Raised for confirmarArriboAsync. The event arguments are built from the Results array,
        ''' whose first element is the operacionCTGReturnType reply.
        ''' </summary>
        Public Event confirmarArriboCompleted As confirmarArriboCompletedEventHandler
        
        ''' <summary>
        ''' Raised for desviarCTGAOtroEstablecimientoAsync. A handler attached only to the Destino
        ''' event will not see these calls.
        ''' </summary>
        Public Event desviarCTGAOtroEstablecimientoCompleted As desviarCTGAOtroEstablecimientoCompletedEventHandler
        
        ''' <summary>
        ''' Raised for desviarCTGAOtroDestinoAsync. Handlers run on the captured context, so in a UI
        ''' application a slow handler holds up that thread.
        ''' </summary>
        Public Event desviarCTGAOtroDestinoCompleted As desviarCTGAOtroDestinoCompletedEventHandler
        
        ''' <summary>
        ''' Raised for rechazarCTGAsync. By the time it fires, the code that called rechazarCTGAsync
        ''' has already returned, so an exception thrown by a handler does not reach that caller.
        ''' </summary>
        Public Event rechazarCTGCompleted As rechazarCTGCompletedEventHandler
        
        ''' <summary>
        ''' Raised for confirmarDefinitivoAsync. It carries a confirmarDefinitivoReturnType rather
        ''' than the operacionCTGReturnType of the other state-changing events.
        ''' </summary>
        Public Event confirmarDefinitivoCompleted As confirmarDefinitivoCompletedEventHandler
        
        ''' <summary>
        ''' Raised only for consultarCTGAsync. consultarCTGExcelAsync takes the same request type
        ''' but reports through consultarCTGExcelCompleted.
        ''' </summary>
        Public Event consultarCTGCompleted As consultarCTGCompletedEventHandler
        
        ''' <summary>
        ''' Raised once for each finished consultarCTGRechazadosAsync call. Handlers added with
        ''' AddHandler all run, in the order they were attached.
        ''' </summary>
        Public Event consultarCTGRechazadosCompleted As consultarCTGRechazadosCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarCTGActivosPorPatenteAsync with the same four values that every
        ''' Completed event in this class carries: results, error, cancelled flag and user state.
        ''' </summary>
        Public Event consultarCTGActivosPorPatenteCompleted As consultarCTGActivosPorPatenteCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarConstanciaCTGPDFAsync. The reply object reaches handlers exactly as
        ''' it was deserialized.
        ''' </summary>
        Public Event consultarConstanciaCTGPDFCompleted As consultarConstanciaCTGPDFCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarEstablecimientosAsync. The sender passed by the On method is Me, so
        ''' one handler can serve several proxies and tell them apart by sender.
        ''' </summary>
        Public Event consultarEstablecimientosCompleted As consultarEstablecimientosCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarCosechasAsync. If the call was started on a thread with no
        ''' synchronization context, the handler runs on a thread-pool thread instead of the
        ''' caller's thread.
        ''' </summary>
        Public Event consultarCosechasCompleted As consultarCosechasCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarProvinciasAsync, whose reply was read from the
        ''' consultarProvinciasResponse element.
        ''' </summary>
        Public Event consultarProvinciasCompleted As consultarProvinciasCompletedEventHandler
        
        ''' <summary>
        ''' Raised at most once for each consultarLocalidadesPorProvinciaAsync call. If no handler
        ''' is attached at completion, the call raises nothing.
        ''' </summary>
        Public Event consultarLocalidadesPorProvinciaCompleted As consultarLocalidadesPorProvinciaCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarEspeciesAsync. The handler should read the result only when Error is
        ''' Nothing and Cancelled is False.
        ''' </summary>
        Public Event consultarEspeciesCompleted As consultarEspeciesCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarDetalleCTGAsync, carrying a consultarDetalleCTGReturnType reply.
        ''' </summary>
        Public Event consultarDetalleCTGCompleted As consultarDetalleCTGCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarCTGExcelAsync, carrying a consultarCTGExcelReturnType reply.
        ''' </summary>
        Public Event consultarCTGExcelCompleted As consultarCTGExcelCompletedEventHandler
        
        ''' <summary>
        ''' Raised for regresarAOrigenCTGRechazadoAsync with an operacionCTGReturnType reply, the
        ''' same type that the anularCTG and rechazarCTG events carry.
        ''' </summary>
        Public Event regresarAOrigenCTGRechazadoCompleted As regresarAOrigenCTGRechazadoCompletedEventHandler
        
        ''' <summary>
        ''' Raised for cambiarDestinoDestinatarioCTGRechazadoAsync, also with an
        ''' operacionCTGReturnType reply.
        ''' </summary>
        Public Event cambiarDestinoDestinatarioCTGRechazadoCompleted As cambiarDestinoDestinatarioCTGRechazadoCompletedEventHandler
        
        ''' <summary>
        ''' Raised for CTGsPendientesResolucionAsync. The event name keeps the upper-case CTGs
        ''' spelling used by the method.
        ''' </summary>
        Public Event CTGsPendientesResolucionCompleted As CTGsPendientesResolucionCompletedEventHandler
        
        ''' <summary>
        ''' Raised for modificarRemitenteComercialAsync, carrying its own
        ''' modificarRemitenteComercialReturnType.
        ''' </summary>
        Public Event modificarRemitenteComercialCompleted As modificarRemitenteComercialCompletedEventHandler
        
        ''' <summary>
        ''' In Bare style the body element itself is the return value. It is read as dummyResponse
        ''' in the service namespace, not as the unqualified "response" element the other operations
        ''' expect.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/dummy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("dummyResponse", [Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")> dummyResponseType
            ' Invoke looks up the method by the name it is given and reads that method's SOAP
            ' attributes. The string must therefore equal the method name, and renaming one
            ' without the other breaks the call. New Object(-1) {} is a zero-length array, so
            ' dummy sends no parameters.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' Invoke returns the deserialized values in an Object array. With no out parameters,
            ' element 0 is the only one and holds the return value. CType throws
            ' InvalidCastException if that object is not a dummyResponseType.
            Return CType(results(0),dummyResponseType)
        End Function
        
        ''' <summary>
        ''' In this form the result arrives only through dummyCompleted, and the call has no key
        ''' that CancelAsync could use to stop it.
        ''' </summary>
        Public Overloads Sub dummyAsync()
            ' Forwards to the two-argument overload, so the callback caching and the InvokeAsync
            ' call live in one place.
            Me.dummyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed to InvokeAsync unchanged and comes back to the handler in the event
        ''' arguments. The base class rejects a key that is still in use by a pending call, so
        ''' overlapping calls each need their own key.
        ''' </summary>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' The callback delegate is built on the first async call and cached in the field.
            ' Later calls reuse the same delegate.
            If (Me.dummyOperationCompleted Is Nothing) Then
                ' AddressOf Me creates a delegate whose target is this instance. Storing it means
                ' InvokeAsync receives the same delegate object on every call.
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' InvokeAsync returns at once. Completion arrives through OndummyOperationCompleted on
            ' the synchronization context captured when the call was made, which is the UI thread
            ' in a Windows Forms application.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs that the base class built for this call. It is typed
        ''' Object because SendOrPostCallback takes a single Object.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' dummyCompletedEvent is the hidden backing field VB creates for the dummyCompleted
            ' event. The test avoids the cast and the argument allocation when nobody listens.
            ' With no handler attached, the result and any error of the call are dropped unseen.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                ' The cast is required: SendOrPostCallback delivers Object, while Results, Error,
                ' Cancelled and UserState exist only on InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through as received. Handlers should check both
                ' before reading the result.
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' In Wrapped style the body element is named after the operation, in the service
        ''' namespace. Its child is named after the parameter, "request", and written without a
        ''' namespace, so renaming the parameter changes the XML that is sent. The reply must carry
        ''' an unqualified "response" child for the return value to be filled.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/solicitarCTGInicial", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function solicitarCTGInicial(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As solicitarCTGInicialRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> solicitarCTGReturnType
            ' The calling thread blocks until the reply arrives or Timeout expires. A SOAP fault
            ' from the service is thrown here as a SoapException. results(0) holds the
            ' deserialized return value.
            Dim results() As Object = Me.Invoke("solicitarCTGInicial", New Object() {request})
            ' results(0) is the unqualified response child, deserialized as
            ' solicitarCTGReturnType. If the reply lacks that child, results(0) is Nothing and the
            ' function returns Nothing rather than throwing.
            Return CType(results(0),solicitarCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Passing Nothing as userState means the handler cannot tell this call apart from other
        ''' calls started through this overload.
        ''' </summary>
        Public Overloads Sub solicitarCTGInicialAsync(ByVal request As solicitarCTGInicialRequestType)
            ' Forwards to the two-argument overload, which holds the only InvokeAsync call for
            ' this operation.
            Me.solicitarCTGInicialAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back unchanged in the event arguments. It is also the key that
        ''' CancelAsync takes to stop this particular call.
        ''' </summary>
        Public Overloads Sub solicitarCTGInicialAsync(ByVal request As solicitarCTGInicialRequestType, ByVal userState As Object)
            ' The delegate is created on the first call. After that this test is False for the
            ' life of the proxy, because nothing resets the field.
            If (Me.solicitarCTGInicialOperationCompleted Is Nothing) Then
                ' The delegate targets this proxy, so the completion raises this instance's event
                ' and no other.
                Me.solicitarCTGInicialOperationCompleted = AddressOf Me.OnsolicitarCTGInicialOperationCompleted
            End If
            ' The request goes into a one-element array because Invoke and InvokeAsync take
            ' parameters by position, matching the single request parameter of
            ' solicitarCTGInicial. Unlike the blocking call, a SOAP fault or network failure here
            ' is not thrown but comes back in Error.
            Me.InvokeAsync("solicitarCTGInicial", New Object() {request}, Me.solicitarCTGInicialOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This runs on the context captured by solicitarCTGInicialAsync, following the same
        ''' pattern as OndummyOperationCompleted.
        ''' </summary>
        Private Sub OnsolicitarCTGInicialOperationCompleted(ByVal arg As Object)
            ' Tests the hidden backing field of solicitarCTGInicialCompleted. Nothing there means
            ' no handler is attached at the moment the reply completes.
            If (Not (Me.solicitarCTGInicialCompletedEvent) Is Nothing) Then
                ' The base class always passes InvokeCompletedEventArgs to this callback, so the
                ' cast matches what InvokeAsync built.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A fresh event-args object is built for each completion, with this proxy as
                ' sender.
                RaiseEvent solicitarCTGInicialCompleted(Me, New solicitarCTGInicialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This returns the same solicitarCTGReturnType as solicitarCTGInicial, so a change to that
        ''' type affects both operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/solicitarCTGDatoPendiente", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function solicitarCTGDatoPendiente(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As solicitarCTGDatoPendienteRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> solicitarCTGReturnType
            ' Blocks like solicitarCTGInicial. A network failure surfaces as an exception from
            ' Invoke, while a SOAP fault surfaces as SoapException.
            Dim results() As Object = Me.Invoke("solicitarCTGDatoPendiente", New Object() {request})
            ' Casts to the same solicitarCTGReturnType that solicitarCTGInicial returns. A missing
            ' response child yields Nothing.
            Return CType(results(0),solicitarCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the call with a Nothing userState, so only the event tells the caller when it
        ''' finishes.
        ''' </summary>
        Public Overloads Sub solicitarCTGDatoPendienteAsync(ByVal request As solicitarCTGDatoPendienteRequestType)
            ' Forwards to the overload that caches the callback.
            Me.solicitarCTGDatoPendienteAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each overlapping call needs a distinct userState, which CancelAsync can later use to
        ''' stop it.
        ''' </summary>
        Public Overloads Sub solicitarCTGDatoPendienteAsync(ByVal request As solicitarCTGDatoPendienteRequestType, ByVal userState As Object)
            ' First-call initialisation, the same pattern as every other Async overload in this
            ' class.
            If (Me.solicitarCTGDatoPendienteOperationCompleted Is Nothing) Then
                ' Binds the callback to OnsolicitarCTGDatoPendienteOperationCompleted, which
                ' raises only solicitarCTGDatoPendienteCompleted.
                Me.solicitarCTGDatoPendienteOperationCompleted = AddressOf Me.OnsolicitarCTGDatoPendienteOperationCompleted
            End If
            ' The operation name string must equal the method name exactly, or InvokeAsync cannot
            ' find the method's SOAP attributes.
            Me.InvokeAsync("solicitarCTGDatoPendiente", New Object() {request}, Me.solicitarCTGDatoPendienteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context captured when solicitarCTGDatoPendienteAsync was called.
        ''' </summary>
        Private Sub OnsolicitarCTGDatoPendienteOperationCompleted(ByVal arg As Object)
            ' If no handler is attached when the reply arrives, the method returns and the result
            ' is discarded.
            If (Not (Me.solicitarCTGDatoPendienteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded exactly as the base class reported them.
                RaiseEvent solicitarCTGDatoPendienteCompleted(Me, New solicitarCTGDatoPendienteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' operacionCTGReturnType is the result of seven operations: anularCTG, confirmarArribo,
        ''' both desviar operations, rechazarCTG, regresarAOrigenCTGRechazado and
        ''' cambiarDestinoDestinatarioCTGRechazado. A change to it reaches all seven.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/anularCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function anularCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As anularCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' Sends the anularCTG wrapper with one unqualified request child and waits for the
            ' reply.
            Dim results() As Object = Me.Invoke("anularCTG", New Object() {request})
            ' The reply is read as operacionCTGReturnType, the type shared by seven operations. An
            ' unexpected object type makes CType throw InvalidCastException.
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so this call cannot be cancelled on its own later.
        ''' </summary>
        Public Overloads Sub anularCTGAsync(ByVal request As anularCTGRequestType)
            ' Forwards to the overload that holds the InvokeAsync call.
            Me.anularCTGAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState travels with the call and returns unchanged to the anularCTGCompleted handler.
        ''' </summary>
        Public Overloads Sub anularCTGAsync(ByVal request As anularCTGRequestType, ByVal userState As Object)
            ' The callback delegate is built only when the field is still Nothing.
            If (Me.anularCTGOperationCompleted Is Nothing) Then
                ' From here on every anularCTGAsync call reuses this delegate.
                Me.anularCTGOperationCompleted = AddressOf Me.OnanularCTGOperationCompleted
            End If
            ' Returns at once. Any fault from the service is reported later through the Error
            ' argument, not thrown here.
            Me.InvokeAsync("anularCTG", New Object() {request}, Me.anularCTGOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for anularCTGAsync, on the captured context.
        ''' </summary>
        Private Sub OnanularCTGOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when no handler is attached.
            If (Not (Me.anularCTGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result reaches the handler inside anularCTGCompletedEventArgs, built from
                ' the Results array.
                RaiseEvent anularCTGCompleted(Me, New anularCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has its own request type but shares operacionCTGReturnType with anularCTG and the
        ''' other state-changing calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/confirmarArribo", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function confirmarArribo(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As confirmarArriboRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' Blocking call. The thread waits up to Timeout for the confirmarArribo reply.
            Dim results() As Object = Me.Invoke("confirmarArribo", New Object() {request})
            ' Reads the reply as operacionCTGReturnType. A reply without the response child gives
            ' Nothing.
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Starts confirmarArribo without a key; completion arrives only through
        ''' confirmarArriboCompleted.
        ''' </summary>
        Public Overloads Sub confirmarArriboAsync(ByVal request As confirmarArriboRequestType)
            ' Forwards with Nothing as userState.
            Me.confirmarArriboAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Gives the call a userState that comes back in the event arguments and that CancelAsync
        ''' accepts.
        ''' </summary>
        Public Overloads Sub confirmarArriboAsync(ByVal request As confirmarArriboRequestType, ByVal userState As Object)
            ' The callback is built on first use and cached afterwards.
            If (Me.confirmarArriboOperationCompleted Is Nothing) Then
                ' Binds the cached callback to this operation's On method.
                Me.confirmarArriboOperationCompleted = AddressOf Me.OnconfirmarArriboOperationCompleted
            End If
            ' The request array holds exactly one element, the confirmarArribo request, in the
            ' same position as the method's parameter.
            Me.InvokeAsync("confirmarArribo", New Object() {request}, Me.confirmarArriboOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a confirmarArribo async call ends, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnconfirmarArriboOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing field, so no work is done without a listener.
            If (Not (Me.confirmarArriboCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base results in confirmarArriboCompletedEventArgs and raises the event
                ' with this proxy as sender.
                RaiseEvent confirmarArriboCompleted(Me, New confirmarArriboCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The two desviar operations have separate actions and request types, but both return
        ''' operacionCTGReturnType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/desviarCTGAOtroEstablecimiento", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function desviarCTGAOtroEstablecimiento(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As desviarCTGAOtroEstablecimientoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' The Invoke name picks this method's SOAP attributes, including its own action, so
            ' the Establecimiento request is never sent with the Destino action.
            Dim results() As Object = Me.Invoke("desviarCTGAOtroEstablecimiento", New Object() {request})
            ' Cast to the shared operacionCTGReturnType. Nothing if the response child is absent.
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the call with no key for later cancellation.
        ''' </summary>
        Public Overloads Sub desviarCTGAOtroEstablecimientoAsync(ByVal request As desviarCTGAOtroEstablecimientoRequestType)
            ' Forwards to the two-argument overload.
            Me.desviarCTGAOtroEstablecimientoAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies this call to the desviarCTGAOtroEstablecimientoCompleted handler.
        ''' </summary>
        Public Overloads Sub desviarCTGAOtroEstablecimientoAsync(ByVal request As desviarCTGAOtroEstablecimientoRequestType, ByVal userState As Object)
            ' The callback is created on the first async call only.
            If (Me.desviarCTGAOtroEstablecimientoOperationCompleted Is Nothing) Then
                ' Points at OndesviarCTGAOtroEstablecimientoOperationCompleted, not the Destino
                ' callback.
                Me.desviarCTGAOtroEstablecimientoOperationCompleted = AddressOf Me.OndesviarCTGAOtroEstablecimientoOperationCompleted
            End If
            ' Returns immediately, and the reply arrives later through the cached callback.
            Me.InvokeAsync("desviarCTGAOtroEstablecimiento", New Object() {request}, Me.desviarCTGAOtroEstablecimientoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for desviarCTGAOtroEstablecimientoAsync.
        ''' </summary>
        Private Sub OndesviarCTGAOtroEstablecimientoOperationCompleted(ByVal arg As Object)
            ' No handler attached means the reply and any error are not passed on.
            If (Not (Me.desviarCTGAOtroEstablecimientoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the event arguments from the four values the base class reported.
                RaiseEvent desviarCTGAOtroEstablecimientoCompleted(Me, New desviarCTGAOtroEstablecimientoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Keep the action string and the Invoke name distinct from desviarCTGAOtroEstablecimiento.
        ''' The two names differ only in their last word.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/desviarCTGAOtroDestino", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function desviarCTGAOtroDestino(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As desviarCTGAOtroDestinoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' Invoke name for the Destino variant; it selects this method's action, which differs
            ' from the Establecimiento action only in its last word.
            Dim results() As Object = Me.Invoke("desviarCTGAOtroDestino", New Object() {request})
            ' Reads the operacionCTGReturnType reply. A missing response child yields Nothing.
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the call with Nothing as userState.
        ''' </summary>
        Public Overloads Sub desviarCTGAOtroDestinoAsync(ByVal request As desviarCTGAOtroDestinoRequestType)
            ' Forwards to the overload that caches the callback.
            Me.desviarCTGAOtroDestinoAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back in desviarCTGAOtroDestinoCompleted and can be passed to
        ''' CancelAsync.
        ''' </summary>
        Public Overloads Sub desviarCTGAOtroDestinoAsync(ByVal request As desviarCTGAOtroDestinoRequestType, ByVal userState As Object)
            ' The callback is built once per proxy.
            If (Me.desviarCTGAOtroDestinoOperationCompleted Is Nothing) Then
                ' Bound to OndesviarCTGAOtroDestinoOperationCompleted, so only
                ' desviarCTGAOtroDestinoCompleted fires.
                Me.desviarCTGAOtroDestinoOperationCompleted = AddressOf Me.OndesviarCTGAOtroDestinoOperationCompleted
            End If
            ' The operation name must match this method exactly, including case.
            Me.InvokeAsync("desviarCTGAOtroDestino", New Object() {request}, Me.desviarCTGAOtroDestinoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for desviarCTGAOtroDestinoAsync.
        ''' </summary>
        Private Sub OndesviarCTGAOtroDestinoOperationCompleted(ByVal arg As Object)
            ' Checks the backing field of desviarCTGAOtroDestinoCompleted before raising it.
            If (Not (Me.desviarCTGAOtroDestinoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the results, error, cancelled flag and user state on unchanged.
                RaiseEvent desviarCTGAOtroDestinoCompleted(Me, New desviarCTGAOtroDestinoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This shares operacionCTGReturnType with the other state-changing operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/rechazarCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rechazarCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As rechazarCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' Sends rechazarCTG and blocks until the reply or the Timeout.
            Dim results() As Object = Me.Invoke("rechazarCTG", New Object() {request})
            ' Cast to operacionCTGReturnType. InvalidCastException if the deserialized object is
            ' of another type.
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Starts rechazarCTG with no userState.
        ''' </summary>
        Public Overloads Sub rechazarCTGAsync(ByVal request As rechazarCTGRequestType)
            ' Forwards to the two-argument overload.
            Me.rechazarCTGAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is returned in rechazarCTGCompleted and serves as the CancelAsync key.
        ''' </summary>
        Public Overloads Sub rechazarCTGAsync(ByVal request As rechazarCTGRequestType, ByVal userState As Object)
            ' First-use creation of the callback delegate.
            If (Me.rechazarCTGOperationCompleted Is Nothing) Then
                ' The cached delegate targets OnrechazarCTGOperationCompleted.
                Me.rechazarCTGOperationCompleted = AddressOf Me.OnrechazarCTGOperationCompleted
            End If
            ' Reports faults through Error in the event arguments, not as an exception here.
            Me.InvokeAsync("rechazarCTG", New Object() {request}, Me.rechazarCTGOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for rechazarCTGAsync.
        ''' </summary>
        Private Sub OnrechazarCTGOperationCompleted(ByVal arg As Object)
            ' Returns silently when no handler is attached.
            If (Not (Me.rechazarCTGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises rechazarCTGCompleted with a new args object built from the base results.
                RaiseEvent rechazarCTGCompleted(Me, New rechazarCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other state-changing operations, confirmarDefinitivo has its own return type,
        ''' confirmarDefinitivoReturnType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/confirmarDefinitivo", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function confirmarDefinitivo(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As confirmarDefinitivoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> confirmarDefinitivoReturnType
            ' Blocking call for confirmarDefinitivo.
            Dim results() As Object = Me.Invoke("confirmarDefinitivo", New Object() {request})
            ' Cast to confirmarDefinitivoReturnType, not to the operacionCTGReturnType used by the
            ' other state-changing calls.
            Return CType(results(0),confirmarDefinitivoReturnType)
        End Function
        
        ''' <summary>
        ''' Starts confirmarDefinitivo with Nothing as userState.
        ''' </summary>
        Public Overloads Sub confirmarDefinitivoAsync(ByVal request As confirmarDefinitivoRequestType)
            ' Forwards to the overload holding the InvokeAsync call.
            Me.confirmarDefinitivoAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is returned to the confirmarDefinitivoCompleted handler.
        ''' </summary>
        Public Overloads Sub confirmarDefinitivoAsync(ByVal request As confirmarDefinitivoRequestType, ByVal userState As Object)
            ' The callback is built only on the first async call.
            If (Me.confirmarDefinitivoOperationCompleted Is Nothing) Then
                ' Bound to OnconfirmarDefinitivoOperationCompleted.
                Me.confirmarDefinitivoOperationCompleted = AddressOf Me.OnconfirmarDefinitivoOperationCompleted
            End If
            ' Returns at once; the reply arrives later on the captured context.
            Me.InvokeAsync("confirmarDefinitivo", New Object() {request}, Me.confirmarDefinitivoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for confirmarDefinitivoAsync.
        ''' </summary>
        Private Sub OnconfirmarDefinitivoOperationCompleted(ByVal arg As Object)
            ' Skips the event when nothing is listening.
            If (Not (Me.confirmarDefinitivoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds confirmarDefinitivoCompletedEventArgs from the base results.
                RaiseEvent confirmarDefinitivoCompleted(Me, New confirmarDefinitivoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' consultarCTGRequestType is also the parameter of consultarCTGExcel. A change to it
        ''' alters the requests of both operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/consultarCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGReturnType
            ' The same request object type also serves consultarCTGExcel. The Invoke name, not the
            ' request, decides which action is sent.
            Dim results() As Object = Me.Invoke("consultarCTG", New Object() {request})
            ' Reads the reply as consultarCTGReturnType. A missing response child gives Nothing.
            Return CType(results(0),consultarCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Starts consultarCTG with no userState.
        ''' </summary>
        Public Overloads Sub consultarCTGAsync(ByVal request As consultarCTGRequestType)
            ' Forwards to the two-argument overload.
            Me.consultarCTGAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back in consultarCTGCompleted.
        ''' </summary>
        Public Overloads Sub consultarCTGAsync(ByVal request As consultarCTGRequestType, ByVal userState As Object)
            ' First-call creation of the cached delegate.
            If (Me.consultarCTGOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarCTGOperationCompleted, separate from the Excel callback.
                Me.consultarCTGOperationCompleted = AddressOf Me.OnconsultarCTGOperationCompleted
            End If
            ' Sends the consultarCTG action even though consultarCTGExcelAsync takes the same
            ' request type.
            Me.InvokeAsync("consultarCTG", New Object() {request}, Me.consultarCTGOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarCTGAsync.
        ''' </summary>
        Private Sub OnconsultarCTGOperationCompleted(ByVal arg As Object)
            ' No listener means no event and no args object.
            If (Not (Me.consultarCTGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarCTGCompleted with this proxy as sender.
                RaiseEvent consultarCTGCompleted(Me, New consultarCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both the request and the return type are used only by this operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/consultarCTGRechazados", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTGRechazados(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGRechazadosRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGRechazadosReturnType
            ' Blocking call for consultarCTGRechazados.
            Dim results() As Object = Me.Invoke("consultarCTGRechazados", New Object() {request})
            ' Cast to consultarCTGRechazadosReturnType. Nothing if the response child is absent.
            Return CType(results(0),consultarCTGRechazadosReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the call with Nothing as userState.
        ''' </summary>
        Public Overloads Sub consultarCTGRechazadosAsync(ByVal request As consultarCTGRechazadosRequestType)
            ' Forwards to the two-argument overload.
            Me.consultarCTGRechazadosAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies the call in consultarCTGRechazadosCompleted.
        ''' </summary>
        Public Overloads Sub consultarCTGRechazadosAsync(ByVal request As consultarCTGRechazadosRequestType, ByVal userState As Object)
            ' The callback is built on first use.
            If (Me.consultarCTGRechazadosOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarCTGRechazadosOperationCompleted.
                Me.consultarCTGRechazadosOperationCompleted = AddressOf Me.OnconsultarCTGRechazadosOperationCompleted
            End If
            ' Returns immediately; any error is delivered in the event arguments.
            Me.InvokeAsync("consultarCTGRechazados", New Object() {request}, Me.consultarCTGRechazadosOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarCTGRechazadosAsync.
        ''' </summary>
        Private Sub OnconsultarCTGRechazadosOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing field before doing any work.
            If (Not (Me.consultarCTGRechazadosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the four base values into consultarCTGRechazadosCompletedEventArgs.
                RaiseEvent consultarCTGRechazadosCompleted(Me, New consultarCTGRechazadosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has its own request and return types and no other operation shares them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/consultarCTGActivosPorPatente", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTGActivosPorPatente(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGActivosPorPatenteRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGActivosPorPatenteReturnType
            ' Blocking call for consultarCTGActivosPorPatente.
            Dim results() As Object = Me.Invoke("consultarCTGActivosPorPatente", New Object() {request})
            ' Cast to consultarCTGActivosPorPatenteReturnType. InvalidCastException on an object
            ' of another type.
            Return CType(results(0),consultarCTGActivosPorPatenteReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the call without a cancellation key.
        ''' </summary>
        Public Overloads Sub consultarCTGActivosPorPatenteAsync(ByVal request As consultarCTGActivosPorPatenteRequestType)
            ' Forwards to the two-argument overload.
            Me.consultarCTGActivosPorPatenteAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is returned in consultarCTGActivosPorPatenteCompleted.
        ''' </summary>
        Public Overloads Sub consultarCTGActivosPorPatenteAsync(ByVal request As consultarCTGActivosPorPatenteRequestType, ByVal userState As Object)
            ' The callback is built only when the field is still Nothing.
            If (Me.consultarCTGActivosPorPatenteOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarCTGActivosPorPatenteOperationCompleted.
                Me.consultarCTGActivosPorPatenteOperationCompleted = AddressOf Me.OnconsultarCTGActivosPorPatenteOperationCompleted
            End If
            ' The name string must equal the method name for InvokeAsync to find its SOAP
            ' attributes.
            Me.InvokeAsync("consultarCTGActivosPorPatente", New Object() {request}, Me.consultarCTGActivosPorPatenteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarCTGActivosPorPatenteAsync.
        ''' </summary>
        Private Sub OnconsultarCTGActivosPorPatenteOperationCompleted(ByVal arg As Object)
            ' Returns without raising anything if there is no handler.
            If (Not (Me.consultarCTGActivosPorPatenteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event with the base results, error, cancelled flag and user state.
                RaiseEvent consultarCTGActivosPorPatenteCompleted(Me, New consultarCTGActivosPorPatenteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has its own request and return types. Whatever the reply holds arrives as
        ''' consultarConstanciaCTGPDFReturnType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/consultarConstanciaCTGPDF", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarConstanciaCTGPDF(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarConstanciaCTGPDFRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarConstanciaCTGPDFReturnType
            ' Blocking call for consultarConstanciaCTGPDF.
            Dim results() As Object = Me.Invoke("consultarConstanciaCTGPDF", New Object() {request})
            ' Cast to consultarConstanciaCTGPDFReturnType. A missing response child yields
            ' Nothing.
            Return CType(results(0),consultarConstanciaCTGPDFReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the call with Nothing as userState.
        ''' </summary>
        Public Overloads Sub consultarConstanciaCTGPDFAsync(ByVal request As consultarConstanciaCTGPDFRequestType)
            ' Forwards to the two-argument overload.
            Me.consultarConstanciaCTGPDFAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back in consultarConstanciaCTGPDFCompleted.
        ''' </summary>
        Public Overloads Sub consultarConstanciaCTGPDFAsync(ByVal request As consultarConstanciaCTGPDFRequestType, ByVal userState As Object)
            ' First-use creation of the callback.
            If (Me.consultarConstanciaCTGPDFOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarConstanciaCTGPDFOperationCompleted.
                Me.consultarConstanciaCTGPDFOperationCompleted = AddressOf Me.OnconsultarConstanciaCTGPDFOperationCompleted
            End If
            ' Returns at once; the deserialized reply reaches the handler later.
            Me.InvokeAsync("consultarConstanciaCTGPDF", New Object() {request}, Me.consultarConstanciaCTGPDFOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarConstanciaCTGPDFAsync.
        ''' </summary>
        Private Sub OnconsultarConstanciaCTGPDFOperationCompleted(ByVal arg As Object)
            ' No handler means the reply is not passed on.
            If (Not (Me.consultarConstanciaCTGPDFCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds consultarConstanciaCTGPDFCompletedEventArgs from the base values.
                RaiseEvent consultarConstanciaCTGPDFCompleted(Me, New consultarConstanciaCTGPDFCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has its own request and return types and no other operation shares them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/consultarEstablecimientos", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarEstablecimientos(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarEstablecimientosRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarEstablecimientosReturnType
            ' Blocking call for consultarEstablecimientos.
            Dim results() As Object = Me.Invoke("consultarEstablecimientos", New Object() {request})
            ' Cast to consultarEstablecimientosReturnType. Nothing if the response child is
            ' missing.
            Return CType(results(0),consultarEstablecimientosReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the call with no userState.
        ''' </summary>
        Public Overloads Sub consultarEstablecimientosAsync(ByVal request As consultarEstablecimientosRequestType)
            ' Forwards to the two-argument overload.
            Me.consultarEstablecimientosAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is returned in consultarEstablecimientosCompleted.
        ''' </summary>
        Public Overloads Sub consultarEstablecimientosAsync(ByVal request As consultarEstablecimientosRequestType, ByVal userState As Object)
            ' The callback is created once per proxy.
            If (Me.consultarEstablecimientosOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarEstablecimientosOperationCompleted.
                Me.consultarEstablecimientosOperationCompleted = AddressOf Me.OnconsultarEstablecimientosOperationCompleted
            End If
            ' Faults are delivered through Error rather than thrown here.
            Me.InvokeAsync("consultarEstablecimientos", New Object() {request}, Me.consultarEstablecimientosOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarEstablecimientosAsync.
        ''' </summary>
        Private Sub OnconsultarEstablecimientosOperationCompleted(ByVal arg As Object)
            ' Checks for listeners before building arguments.
            If (Not (Me.consultarEstablecimientosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarEstablecimientosCompleted with this proxy as sender.
                RaiseEvent consultarEstablecimientosCompleted(Me, New consultarEstablecimientosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has its own request and return types and no other operation shares them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/consultarCosechas", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCosechas(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCosechasRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCosechasReturnType
            ' Blocking call for consultarCosechas.
            Dim results() As Object = Me.Invoke("consultarCosechas", New Object() {request})
            ' Cast to consultarCosechasReturnType. InvalidCastException on an object of another
            ' type.
            Return CType(results(0),consultarCosechasReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the call with Nothing as userState.
        ''' </summary>
        Public Overloads Sub consultarCosechasAsync(ByVal request As consultarCosechasRequestType)
            ' Forwards to the two-argument overload.
            Me.consultarCosechasAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is returned in consultarCosechasCompleted.
        ''' </summary>
        Public Overloads Sub consultarCosechasAsync(ByVal request As consultarCosechasRequestType, ByVal userState As Object)
            ' The callback is built on the first call only.
            If (Me.consultarCosechasOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarCosechasOperationCompleted.
                Me.consultarCosechasOperationCompleted = AddressOf Me.OnconsultarCosechasOperationCompleted
            End If
            ' Returns immediately; completion is posted to the context captured here.
            Me.InvokeAsync("consultarCosechas", New Object() {request}, Me.consultarCosechasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarCosechasAsync.
        ''' </summary>
        Private Sub OnconsultarCosechasOperationCompleted(ByVal arg As Object)
            ' Returns without raising anything when no handler is attached.
            If (Not (Me.consultarCosechasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the base values into consultarCosechasCompletedEventArgs.
                RaiseEvent consultarCosechasCompleted(Me, New consultarCosechasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike every other operation, the reply element is read as consultarProvinciasResponse,
        ''' not response. Element names are matched exactly, so keep this name as it stands.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/consultarProvincias", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarProvincias(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarProvinciasRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarProvinciasResponse", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarProvinciasReturnType
            ' The deserializer looks for the consultarProvinciasResponse child named in the return
            ' attribute, so a reply carrying response instead leaves the result Nothing.
            Dim results() As Object = Me.Invoke("consultarProvincias", New Object() {request})
            ' Cast to consultarProvinciasReturnType.
            Return CType(results(0),consultarProvinciasReturnType)
        End Function
        
        ''' <summary>
        ''' Starts consultarProvincias with no userState.
        ''' </summary>
        Public Overloads Sub consultarProvinciasAsync(ByVal request As consultarProvinciasRequestType)
            ' Forwards to the two-argument overload.
            Me.consultarProvinciasAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back in consultarProvinciasCompleted.
        ''' </summary>
        Public Overloads Sub consultarProvinciasAsync(ByVal request As consultarProvinciasRequestType, ByVal userState As Object)
            ' First-use creation of the callback.
            If (Me.consultarProvinciasOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarProvinciasOperationCompleted.
                Me.consultarProvinciasOperationCompleted = AddressOf Me.OnconsultarProvinciasOperationCompleted
            End If
            ' The async path reads the reply with the same attributes, so it also expects
            ' consultarProvinciasResponse.
            Me.InvokeAsync("consultarProvincias", New Object() {request}, Me.consultarProvinciasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarProvinciasAsync.
        ''' </summary>
        Private Sub OnconsultarProvinciasOperationCompleted(ByVal arg As Object)
            ' Tests the backing field of consultarProvinciasCompleted.
            If (Not (Me.consultarProvinciasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event with the base results and status.
                RaiseEvent consultarProvinciasCompleted(Me, New consultarProvinciasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has its own request and return types. The reply uses the ordinary "response"
        ''' element, unlike consultarProvincias.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/consultarLocalidadesPorProvincia", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarLocalidadesPorProvincia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarLocalidadesPorProvinciaRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarLocalidadesPorProvinciaReturnType
            ' Blocking call for consultarLocalidadesPorProvincia.
            Dim results() As Object = Me.Invoke("consultarLocalidadesPorProvincia", New Object() {request})
            ' Cast to consultarLocalidadesPorProvinciaReturnType. Nothing if the response child is
            ' absent.
            Return CType(results(0),consultarLocalidadesPorProvinciaReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the call with Nothing as userState.
        ''' </summary>
        Public Overloads Sub consultarLocalidadesPorProvinciaAsync(ByVal request As consultarLocalidadesPorProvinciaRequestType)
            ' Forwards to the two-argument overload.
            Me.consultarLocalidadesPorProvinciaAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is returned in consultarLocalidadesPorProvinciaCompleted.
        ''' </summary>
        Public Overloads Sub consultarLocalidadesPorProvinciaAsync(ByVal request As consultarLocalidadesPorProvinciaRequestType, ByVal userState As Object)
            ' The callback is built only once.
            If (Me.consultarLocalidadesPorProvinciaOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarLocalidadesPorProvinciaOperationCompleted.
                Me.consultarLocalidadesPorProvinciaOperationCompleted = AddressOf Me.OnconsultarLocalidadesPorProvinciaOperationCompleted
            End If
            ' Returns at once; the reply arrives through the cached callback.
            Me.InvokeAsync("consultarLocalidadesPorProvincia", New Object() {request}, Me.consultarLocalidadesPorProvinciaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarLocalidadesPorProvinciaAsync.
        ''' </summary>
        Private Sub OnconsultarLocalidadesPorProvinciaOperationCompleted(ByVal arg As Object)
            ' Skips the event without listeners.
            If (Not (Me.consultarLocalidadesPorProvinciaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds consultarLocalidadesPorProvinciaCompletedEventArgs from the base values.
                RaiseEvent consultarLocalidadesPorProvinciaCompleted(Me, New consultarLocalidadesPorProvinciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has its own request and return types and no other operation shares them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/consultarEspecies", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarEspecies(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarEspeciesRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarEspeciesReturnType
            ' Blocking call for consultarEspecies.
            Dim results() As Object = Me.Invoke("consultarEspecies", New Object() {request})
            ' Cast to consultarEspeciesReturnType. InvalidCastException on an object of another
            ' type.
            Return CType(results(0),consultarEspeciesReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the call with no userState.
        ''' </summary>
        Public Overloads Sub consultarEspeciesAsync(ByVal request As consultarEspeciesRequestType)
            ' Forwards to the two-argument overload.
            Me.consultarEspeciesAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back in consultarEspeciesCompleted.
        ''' </summary>
        Public Overloads Sub consultarEspeciesAsync(ByVal request As consultarEspeciesRequestType, ByVal userState As Object)
            ' First-use creation of the callback.
            If (Me.consultarEspeciesOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarEspeciesOperationCompleted.
                Me.consultarEspeciesOperationCompleted = AddressOf Me.OnconsultarEspeciesOperationCompleted
            End If
            ' Errors arrive later in the event arguments.
            Me.InvokeAsync("consultarEspecies", New Object() {request}, Me.consultarEspeciesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarEspeciesAsync.
        ''' </summary>
        Private Sub OnconsultarEspeciesOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing field first.
            If (Not (Me.consultarEspeciesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarEspeciesCompleted with this proxy as sender.
                RaiseEvent consultarEspeciesCompleted(Me, New consultarEspeciesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has its own request and return types and no other operation shares them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/consultarDetalleCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarDetalleCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarDetalleCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarDetalleCTGReturnType
            ' Blocking call for consultarDetalleCTG.
            Dim results() As Object = Me.Invoke("consultarDetalleCTG", New Object() {request})
            ' Cast to consultarDetalleCTGReturnType. A missing response child yields Nothing.
            Return CType(results(0),consultarDetalleCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the call with Nothing as userState.
        ''' </summary>
        Public Overloads Sub consultarDetalleCTGAsync(ByVal request As consultarDetalleCTGRequestType)
            ' Forwards to the two-argument overload.
            Me.consultarDetalleCTGAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is returned in consultarDetalleCTGCompleted.
        ''' </summary>
        Public Overloads Sub consultarDetalleCTGAsync(ByVal request As consultarDetalleCTGRequestType, ByVal userState As Object)
            ' The callback is built on first use.
            If (Me.consultarDetalleCTGOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarDetalleCTGOperationCompleted.
                Me.consultarDetalleCTGOperationCompleted = AddressOf Me.OnconsultarDetalleCTGOperationCompleted
            End If
            ' Returns immediately; the reply is delivered on the captured context.
            Me.InvokeAsync("consultarDetalleCTG", New Object() {request}, Me.consultarDetalleCTGOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarDetalleCTGAsync.
        ''' </summary>
        Private Sub OnconsultarDetalleCTGOperationCompleted(ByVal arg As Object)
            ' No listener means no event.
            If (Not (Me.consultarDetalleCTGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the base values into consultarDetalleCTGCompletedEventArgs.
                RaiseEvent consultarDetalleCTGCompleted(Me, New consultarDetalleCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter is consultarCTGRequestType, the same as consultarCTG. Only the action, the
        ''' wrapper element and the return type differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/consultarCTGExcel", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTGExcel(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGExcelReturnType
            ' The Invoke name consultarCTGExcel selects this method's action, so the same request
            ' object sent here gets the Excel operation, not consultarCTG.
            Dim results() As Object = Me.Invoke("consultarCTGExcel", New Object() {request})
            ' Cast to consultarCTGExcelReturnType. Nothing if the response child is absent.
            Return CType(results(0),consultarCTGExcelReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the call with no userState.
        ''' </summary>
        Public Overloads Sub consultarCTGExcelAsync(ByVal request As consultarCTGRequestType)
            ' Forwards to the two-argument overload.
            Me.consultarCTGExcelAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back in consultarCTGExcelCompleted.
        ''' </summary>
        Public Overloads Sub consultarCTGExcelAsync(ByVal request As consultarCTGRequestType, ByVal userState As Object)
            ' The callback is created once per proxy.
            If (Me.consultarCTGExcelOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarCTGExcelOperationCompleted.
                Me.consultarCTGExcelOperationCompleted = AddressOf Me.OnconsultarCTGExcelOperationCompleted
            End If
            ' Uses its own cached callback, so the reply never raises consultarCTGCompleted.
            Me.InvokeAsync("consultarCTGExcel", New Object() {request}, Me.consultarCTGExcelOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarCTGExcelAsync.
        ''' </summary>
        Private Sub OnconsultarCTGExcelOperationCompleted(ByVal arg As Object)
            ' Returns without raising anything when no handler is attached.
            If (Not (Me.consultarCTGExcelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarCTGExcelCompleted with the base results and status.
                RaiseEvent consultarCTGExcelCompleted(Me, New consultarCTGExcelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has its own request type but returns the shared operacionCTGReturnType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/regresarAOrigenCTGRechazado", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function regresarAOrigenCTGRechazado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As regresarAOrigenCTGRechazadoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' Blocking call for regresarAOrigenCTGRechazado.
            Dim results() As Object = Me.Invoke("regresarAOrigenCTGRechazado", New Object() {request})
            ' Cast to operacionCTGReturnType. InvalidCastException on an object of another type.
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the call with Nothing as userState.
        ''' </summary>
        Public Overloads Sub regresarAOrigenCTGRechazadoAsync(ByVal request As regresarAOrigenCTGRechazadoRequestType)
            ' Forwards to the two-argument overload.
            Me.regresarAOrigenCTGRechazadoAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is returned in regresarAOrigenCTGRechazadoCompleted.
        ''' </summary>
        Public Overloads Sub regresarAOrigenCTGRechazadoAsync(ByVal request As regresarAOrigenCTGRechazadoRequestType, ByVal userState As Object)
            ' First-use creation of the callback.
            If (Me.regresarAOrigenCTGRechazadoOperationCompleted Is Nothing) Then
                ' Bound to OnregresarAOrigenCTGRechazadoOperationCompleted.
                Me.regresarAOrigenCTGRechazadoOperationCompleted = AddressOf Me.OnregresarAOrigenCTGRechazadoOperationCompleted
            End If
            ' Returns at once; faults are reported through Error.
            Me.InvokeAsync("regresarAOrigenCTGRechazado", New Object() {request}, Me.regresarAOrigenCTGRechazadoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for regresarAOrigenCTGRechazadoAsync.
        ''' </summary>
        Private Sub OnregresarAOrigenCTGRechazadoOperationCompleted(ByVal arg As Object)
            ' Checks for listeners before building arguments.
            If (Not (Me.regresarAOrigenCTGRechazadoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds regresarAOrigenCTGRechazadoCompletedEventArgs from the base values.
                RaiseEvent regresarAOrigenCTGRechazadoCompleted(Me, New regresarAOrigenCTGRechazadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAPAction literal is split over two lines and joined with &amp;. The pieces must
        ''' join with nothing between them, because the whole string is sent as the SOAPAction
        ''' header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/cambiarDestinoDestinatarioCTGRechaz"& _ 
            "ado", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cambiarDestinoDestinatarioCTGRechazado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As cambiarDestinoDestinatarioCTGRechazadoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' The Invoke name is one unbroken string, unlike the action attribute above it. It
            ' must still equal the method name exactly.
            Dim results() As Object = Me.Invoke("cambiarDestinoDestinatarioCTGRechazado", New Object() {request})
            ' Cast to the shared operacionCTGReturnType. Nothing if the response child is absent.
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the call with no userState.
        ''' </summary>
        Public Overloads Sub cambiarDestinoDestinatarioCTGRechazadoAsync(ByVal request As cambiarDestinoDestinatarioCTGRechazadoRequestType)
            ' Forwards to the two-argument overload.
            Me.cambiarDestinoDestinatarioCTGRechazadoAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back in cambiarDestinoDestinatarioCTGRechazadoCompleted.
        ''' </summary>
        Public Overloads Sub cambiarDestinoDestinatarioCTGRechazadoAsync(ByVal request As cambiarDestinoDestinatarioCTGRechazadoRequestType, ByVal userState As Object)
            ' The callback is built only when the field is still Nothing.
            If (Me.cambiarDestinoDestinatarioCTGRechazadoOperationCompleted Is Nothing) Then
                ' Bound to OncambiarDestinoDestinatarioCTGRechazadoOperationCompleted.
                Me.cambiarDestinoDestinatarioCTGRechazadoOperationCompleted = AddressOf Me.OncambiarDestinoDestinatarioCTGRechazadoOperationCompleted
            End If
            ' The name string must match the method exactly, just as in the blocking call.
            Me.InvokeAsync("cambiarDestinoDestinatarioCTGRechazado", New Object() {request}, Me.cambiarDestinoDestinatarioCTGRechazadoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for cambiarDestinoDestinatarioCTGRechazadoAsync.
        ''' </summary>
        Private Sub OncambiarDestinoDestinatarioCTGRechazadoOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing field before doing any work.
            If (Not (Me.cambiarDestinoDestinatarioCTGRechazadoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event with this proxy as sender and the base values unchanged.
                RaiseEvent cambiarDestinoDestinatarioCTGRechazadoCompleted(Me, New cambiarDestinoDestinatarioCTGRechazadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns CTGsPendientesResolucionReturnType, which no other operation uses, and, like its
        ''' neighbours, sends the request as an unqualified request child of the wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/CTGsPendientesResolucion", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CTGsPendientesResolucion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As ctgsPendientesResolucionRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> CTGsPendientesResolucionReturnType
            ' The Invoke lookup by name is case-sensitive even though VB identifiers are not. This
            ' string must keep the exact spelling CTGsPendientesResolucion. The parameter type is
            ' spelled with lower-case ctgs, and the return type with CTGs.
            Dim results() As Object = Me.Invoke("CTGsPendientesResolucion", New Object() {request})
            ' Cast to CTGsPendientesResolucionReturnType. A missing response child yields Nothing.
            Return CType(results(0),CTGsPendientesResolucionReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the call with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CTGsPendientesResolucionAsync(ByVal request As ctgsPendientesResolucionRequestType)
            ' Forwards to the two-argument overload.
            Me.CTGsPendientesResolucionAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back in CTGsPendientesResolucionCompleted.
        ''' </summary>
        Public Overloads Sub CTGsPendientesResolucionAsync(ByVal request As ctgsPendientesResolucionRequestType, ByVal userState As Object)
            ' First-use creation of the callback.
            If (Me.CTGsPendientesResolucionOperationCompleted Is Nothing) Then
                ' Bound to OnCTGsPendientesResolucionOperationCompleted.
                Me.CTGsPendientesResolucionOperationCompleted = AddressOf Me.OnCTGsPendientesResolucionOperationCompleted
            End If
            ' The name keeps the upper-case CTGs spelling, the same as the blocking Invoke call.
            Me.InvokeAsync("CTGsPendientesResolucion", New Object() {request}, Me.CTGsPendientesResolucionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for CTGsPendientesResolucionAsync.
        ''' </summary>
        Private Sub OnCTGsPendientesResolucionOperationCompleted(ByVal arg As Object)
            ' Skips the event without listeners.
            If (Not (Me.CTGsPendientesResolucionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds CTGsPendientesResolucionCompletedEventArgs from the base values.
                RaiseEvent CTGsPendientesResolucionCompleted(Me, New CTGsPendientesResolucionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has its own request and return types and no other operation shares them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/modificarRemitenteComercial", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function modificarRemitenteComercial(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As modificarRemitenteComercialRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> modificarRemitenteComercialReturnType
            ' Blocking call for modificarRemitenteComercial.
            Dim results() As Object = Me.Invoke("modificarRemitenteComercial", New Object() {request})
            ' Cast to modificarRemitenteComercialReturnType. InvalidCastException on an object of
            ' another type.
            Return CType(results(0),modificarRemitenteComercialReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the call with no userState.
        ''' </summary>
        Public Overloads Sub modificarRemitenteComercialAsync(ByVal request As modificarRemitenteComercialRequestType)
            ' Forwards to the two-argument overload.
            Me.modificarRemitenteComercialAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is returned in modificarRemitenteComercialCompleted.
        ''' </summary>
        Public Overloads Sub modificarRemitenteComercialAsync(ByVal request As modificarRemitenteComercialRequestType, ByVal userState As Object)
            ' The callback is built on first use.
            If (Me.modificarRemitenteComercialOperationCompleted Is Nothing) Then
                ' Bound to OnmodificarRemitenteComercialOperationCompleted.
                Me.modificarRemitenteComercialOperationCompleted = AddressOf Me.OnmodificarRemitenteComercialOperationCompleted
            End If
            ' Returns immediately; the reply arrives through the cached callback.
            Me.InvokeAsync("modificarRemitenteComercial", New Object() {request}, Me.modificarRemitenteComercialOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for modificarRemitenteComercialAsync.
        ''' </summary>
        Private Sub OnmodificarRemitenteComercialOperationCompleted(ByVal arg As Object)
            ' No handler means the reply and any error are not passed on.
            If (Not (Me.modificarRemitenteComercialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises modificarRemitenteComercialCompleted with the base results and status.
                RaiseEvent modificarRemitenteComercialCompleted(Me, New modificarRemitenteComercialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This hands the key to the base class. The key is the userState given to one of the Async
        ''' overloads.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' The base class ends the pending call registered under this key. Its callback still
            ' runs, and the handler sees Cancelled set. A key with no pending call has no effect.
            ' Shadows loses nothing here, because this method only forwards.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for a host named localhost, in any letter case, on port 1024 or above.
        ''' The constructor and the Url setter use it to decide whether default credentials may be
        ''' switched automatically.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or the String.Empty instance itself, returns False without parsing. Is
            ' compares references here, not contents. Any other string goes to the Uri
            ' constructor, which throws on a relative or malformed address.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Counts as not local. Moving from a local address to Nothing therefore switches
                ' default credentials off, just as a move to a remote address does.
                Return false
            End If
            ' Parsing happens only after the Nothing test. A relative path such as a bare file
            ' name throws UriFormatException here, and the exception passes out through the Url
            ' setter or the constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri.Port returns the scheme default when no port is written. So LocalHost:8080 gives
            ' True, while localhost with no port over http gives 80 and therefore False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every other absolute address ends here, including localhost on a port below 1024,
            ' such as 443 for https with no port written.
            Return false
        End Function
    End Class
    
End Namespace
