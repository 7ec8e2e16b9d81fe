Namespace lspAFIPTest
    
    ''' <summary>
    ''' Event-based SOAP client for the wslspSOAP binding. Every operation has a blocking method and
    ''' two ...Async overloads. Each request is document/literal and, except for dummy, sends auth
    ''' as an unqualified element, followed by solicitud when the operation takes one.
    ''' DebuggerStepThrough makes the debugger step over these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wslspSOAP", [Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class LspService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One completion delegate per operation. Each is Nothing until the first ...Async call for
        ''' that operation creates it, and is then reused for every later call.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set on the first consultarProvinciasAsync(auth, userState) call to point at
        ''' OnconsultarProvinciasOperationCompleted. The blocking consultarProvincias never reads
        ''' it.
        ''' </summary>
        Private consultarProvinciasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Used only by consultarLocalidadesPorProvinciaAsync, which hands it to InvokeAsync so
        ''' that the reply for that operation reaches its own handler and its own event.
        ''' </summary>
        Private consultarLocalidadesPorProvinciaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for consultarPuntosVenta. It is kept apart from the other fields so
        ''' that each operation raises only its own Completed event.
        ''' </summary>
        Private consultarPuntosVentaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the callback for consultarUltimoNroComprobantePorPtoVta. The field follows the
        ''' long operation name even though the request and response types use the ConsultarUltNro
        ''' spelling.
        ''' </summary>
        Private consultarUltimoNroComprobantePorPtoVtaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for consultarOperaciones, filled by its two-argument Async overload the
        ''' first time that overload runs.
        ''' </summary>
        Private consultarOperacionesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for consultarTiposComprobante. It stays Nothing for as long as only the
        ''' blocking method is used.
        ''' </summary>
        Private consultarTiposComprobanteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for consultarTiposLiquidacion. It is created once per client instance and
        ''' reused for every later call.
        ''' </summary>
        Private consultarTiposLiquidacionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for consultarCaracteresParticipante.
        ''' </summary>
        Private consultarCaracteresParticipanteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarCategorias. It is separate from the next field even though both
        ''' operations return ConsultarCategoriasRespuesta, so each operation raises its own event.
        ''' </summary>
        Private consultarCategoriasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarCategoriasPorMotivo, which shares its response type with
        ''' consultarCategorias but not its completion path.
        ''' </summary>
        Private consultarCategoriasPorMotivoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for consultarMotivos.
        ''' </summary>
        Private consultarMotivosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for consultarRazas.
        ''' </summary>
        Private consultarRazasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for consultarCortes.
        ''' </summary>
        Private consultarCortesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for consultarGastos.
        ''' </summary>
        Private consultarGastosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for consultarTributos.
        ''' </summary>
        Private consultarTributosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for generarLiquidacion. Each of the three operations that return
        ''' LiquidacionDetalleRespuesta keeps its own field, so their replies never cross events.
        ''' </summary>
        Private generarLiquidacionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarLiquidacionPorNroComprobante.
        ''' </summary>
        Private consultarLiquidacionPorNroComprobanteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for generarAjuste.
        ''' </summary>
        Private generarAjusteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for consultarConceptosAvicola.
        ''' </summary>
        Private consultarConceptosAvicolaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for generarLiquidacionAvicola. Like the other two fields for operations
        ''' returning LiquidacionAvicolaDetalleRespuesta, it sends that reply only to its own event.
        ''' </summary>
        Private generarLiquidacionAvicolaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarLiquidacionAvicolaPorNroComp. Its name follows the shorter
        ''' PorNroComp operation name.
        ''' </summary>
        Private consultarLiquidacionAvicolaPorNroCompOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for generarAjusteAvicola, the last of the per-operation callback fields.
        ''' </summary>
        Private generarAjusteAvicolaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has set UseDefaultCredentials through this class, or when the
        ''' constructor's URL was not local. While it is False, switching Url from a local endpoint
        ''' to a remote one turns default credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from application settings. For a localhost URL on port 1024 or above,
        ''' default credentials are switched on but recorded as not explicit, so a later move to a
        ''' remote Url drops them again.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs before any member of this class, so the base Url and
            ' credential properties exist before the shadowed Url setter below reads MyBase.Url.
            MyBase.New
            ' This goes through the shadowed Url setter. A malformed or relative setting makes the
            ' Uri constructor in IsLocalFileSystemWebService throw, so construction fails here.
            Me.Url = Global.WSAFIPFE.My.MySettings.Default.WSAFIPFE_lspAFIPTest_LspService
            ' Tests the Url just loaded from settings, read back through the getter, not the base
            ' value from before it. Example: a setting naming localhost on port 8080 takes the
            ' first branch, while one naming a remote host, or localhost with no port, takes the
            ' Else.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment uses the shadowed property, which marks the choice as explicit.
                ' The next line must stay after it to clear that mark.
                Me.UseDefaultCredentials = true
                ' From here on the client sends default credentials. A later Url change to a
                ' non-local address clears them, but a change to another local address keeps them,
                ' because the Url setter also tests the new value.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint, credentials are treated as caller-managed from the
                ' start, so the Url setter never resets them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property only for calls made through an LspService reference.
        ''' Code that holds the object as SoapHttpClientProtocol or another base type skips this
        ''' credential logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads straight from the base, so this getter and a reference typed as the base
                ' class always see the same string.
                Return MyBase.Url
            End Get
            Set
                ' This checks the current MyBase.Url, not the new value, so it must run before the
                ' assignment below. Example: moving from a localhost URL on port 8080 to a remote
                ' host, with credentials never set by a caller, turns default credentials off.
                ' Moving the other way leaves them unchanged.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written to MyBase so the explicit flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' AndAlso short-circuits, so the new value is parsed only when the current Url is
                ' local and the flag is False. In that case a malformed value throws before this
                ' line and Url keeps its old value. In every other case the value reaches the base
                ' setter unchecked here.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed for the same reason as Url. Any set through this class, even to False, counts
        ''' as explicit and stops the Url setter from changing the value later.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Returns whatever the base holds, including a False written by the Url setter,
                ' which leaves the explicit flag untouched.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Written through MyBase so that this setter does not call itself.
                MyBase.UseDefaultCredentials = value
                ' Once True, this flag stays True for the life of the object. Only the
                ' constructor's local branch ever writes False, and a constructor runs once.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Completed events are raised only for ...Async calls; the blocking methods never raise
        ''' them. The userState given to the call comes back in the event args.
        ''' </summary>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnconsultarProvinciasOperationCompleted whether the call succeeded, failed or
        ''' was cancelled. The args carry Error and Cancelled next to Results, so handlers need to
        ''' look at them before using the reply.
        ''' </summary>
        Public Event consultarProvinciasCompleted As consultarProvinciasCompletedEventHandler
        
        ''' <summary>
        ''' Raised once for each consultarLocalidadesPorProvinciaAsync call, from the posted
        ''' callback and not from inside the Async method, which has already returned.
        ''' </summary>
        Public Event consultarLocalidadesPorProvinciaCompleted As consultarLocalidadesPorProvinciaCompletedEventHandler
        
        ''' <summary>
        ''' Only handlers attached when the reply arrives are called, because the callback tests for
        ''' handlers at completion time, not when the Async method starts.
        ''' </summary>
        Public Event consultarPuntosVentaCompleted As consultarPuntosVentaCompletedEventHandler
        
        ''' <summary>
        ''' Fires for consultarUltimoNroComprobantePorPtoVtaAsync. When several of these calls are
        ''' in flight, the userState each one was given is the only way to match a reply to its
        ''' request.
        ''' </summary>
        Public Event consultarUltimoNroComprobantePorPtoVtaCompleted As consultarUltimoNroComprobantePorPtoVtaCompletedEventHandler
        
        ''' <summary>
        ''' A multicast event. Every attached handler receives the same args instance, built once
        ''' per completed call.
        ''' </summary>
        Public Event consultarOperacionesCompleted As consultarOperacionesCompletedEventHandler
        
        ''' <summary>
        ''' Fires for consultarTiposComprobanteAsync. An exception thrown by a handler leaves the
        ''' callback, not the Async method that started the call, since that method has already
        ''' returned.
        ''' </summary>
        Public Event consultarTiposComprobanteCompleted As consultarTiposComprobanteCompletedEventHandler
        
        ''' <summary>
        ''' Fires for consultarTiposLiquidacionAsync, with the sender set to this client instance.
        ''' </summary>
        Public Event consultarTiposLiquidacionCompleted As consultarTiposLiquidacionCompletedEventHandler
        
        ''' <summary>
        ''' Fires for consultarCaracteresParticipanteAsync.
        ''' </summary>
        Public Event consultarCaracteresParticipanteCompleted As consultarCaracteresParticipanteCompletedEventHandler
        
        ''' <summary>
        ''' Fires for consultarCategoriasAsync. It is distinct from
        ''' consultarCategoriasPorMotivoCompleted, so a handler on one never sees the other's
        ''' replies.
        ''' </summary>
        Public Event consultarCategoriasCompleted As consultarCategoriasCompletedEventHandler
        
        ''' <summary>
        ''' The event for consultarCategoriasPorMotivoAsync. Its args type differs from
        ''' consultarCategoriasCompleted's even though the reply type is the same.
        ''' </summary>
        Public Event consultarCategoriasPorMotivoCompleted As consultarCategoriasPorMotivoCompletedEventHandler
        
        ''' <summary>
        ''' Fires for consultarMotivosAsync.
        ''' </summary>
        Public Event consultarMotivosCompleted As consultarMotivosCompletedEventHandler
        
        ''' <summary>
        ''' Fires for consultarRazasAsync.
        ''' </summary>
        Public Event consultarRazasCompleted As consultarRazasCompletedEventHandler
        
        ''' <summary>
        ''' Fires for consultarCortesAsync.
        ''' </summary>
        Public Event consultarCortesCompleted As consultarCortesCompletedEventHandler
        
        ''' <summary>
        ''' Fires for consultarGastosAsync.
        ''' </summary>
        Public Event consultarGastosCompleted As consultarGastosCompletedEventHandler
        
        ''' <summary>
        ''' Fires for consultarTributosAsync.
        ''' </summary>
        Public Event consultarTributosCompleted As consultarTributosCompletedEventHandler
        
        ''' <summary>
        ''' Fires for generarLiquidacionAsync. generarAjusteCompleted and
        ''' consultarLiquidacionPorNroComprobanteCompleted are separate events even though all three
        ''' carry a LiquidacionDetalleRespuesta.
        ''' </summary>
        Public Event generarLiquidacionCompleted As generarLiquidacionCompletedEventHandler
        
        ''' <summary>
        ''' Fires for consultarLiquidacionPorNroComprobanteAsync.
        ''' </summary>
        Public Event consultarLiquidacionPorNroComprobanteCompleted As consultarLiquidacionPorNroComprobanteCompletedEventHandler
        
        ''' <summary>
        ''' Fires for generarAjusteAsync.
        ''' </summary>
        Public Event generarAjusteCompleted As generarAjusteCompletedEventHandler
        
        ''' <summary>
        ''' Fires for consultarConceptosAvicolaAsync.
        ''' </summary>
        Public Event consultarConceptosAvicolaCompleted As consultarConceptosAvicolaCompletedEventHandler
        
        ''' <summary>
        ''' Fires for generarLiquidacionAvicolaAsync.
        ''' </summary>
        Public Event generarLiquidacionAvicolaCompleted As generarLiquidacionAvicolaCompletedEventHandler
        
        ''' <summary>
        ''' Fires for consultarLiquidacionAvicolaPorNroCompAsync.
        ''' </summary>
        Public Event consultarLiquidacionAvicolaPorNroCompCompleted As consultarLiquidacionAvicolaPorNroCompCompletedEventHandler
        
        ''' <summary>
        ''' Fires for generarAjusteAvicolaAsync, the last of the completion events.
        ''' </summary>
        Public Event generarAjusteAvicolaCompleted As generarAjusteAvicolaCompletedEventHandler
        
        ''' <summary>
        ''' This is the only operation with Bare parameter style and no arguments. The request
        ''' carries no auth, and the response element is DummyResp rather than a wrapped respuesta.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/dummy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("DummyResp", [Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")> DummyResponse
            ' New Object(-1) {} is an empty argument array, matching the parameterless signature.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' Invoke returns the deserialized return value at index 0. A SOAP fault surfaces as an
            ' exception from Invoke, so no result is returned in that case.
            Return CType(results(0),DummyResponse)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the call has no token of its own for CancelAsync or for
        ''' telling results apart in the event handler.
        ''' </summary>
        Public Overloads Sub dummyAsync()
            ' Forwards to the two-argument overload, so the lazy delegate setup lives in one
            ' place.
            Me.dummyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is passed to InvokeAsync untouched. It comes back as UserState in
        ''' dummyCompletedEventArgs and is the value CancelAsync takes to pick out this call.
        ''' </summary>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' The delegate is created lazily and kept, so repeated calls reuse the same instance.
            If (Me.dummyOperationCompleted Is Nothing) Then
                ' AddressOf binds to this instance, so the callback raises events on the same
                ' client that started the call.
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' Returns at once; the outcome arrives later through dummyOperationCompleted.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync posts this callback to the synchronization context that was current when the
        ''' call started, so handlers run there.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' dummyCompletedEvent is the backing field VB generates for the event. With no handler
            ' attached, the result, including any error, is dropped.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                ' arg is the InvokeCompletedEventArgs posted by InvokeAsync. Its error,
                ' cancellation flag and user state pass through to the typed args unchanged.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results goes through as the whole array, and the typed args class decides how to
                ' read it. Me is passed as the sender.
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped request ConsultarProvinciasReq carrying only auth. The answer is read from the
        ''' unqualified respuesta element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarProvincias", RequestElementName:="ConsultarProvinciasReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarProvinciasResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarProvincias(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarProvinciasRespuesta
            ' The name string must equal this method's name, because the base class uses it to
            ' find the method and read its SoapDocumentMethod and parameter attributes. Renaming
            ' one without the other breaks the call. Here auth is the only element inside the
            ' wrapper.
            Dim results() As Object = Me.Invoke("consultarProvincias", New Object() {auth})
            ' CType on Nothing yields Nothing instead of throwing, so a missing respuesta reaches
            ' the caller as a Nothing result rather than as an exception.
            Return CType(results(0),ConsultarProvinciasRespuesta)
        End Function
        
        ''' <summary>
        ''' Starts the call with no userState of its own.
        ''' </summary>
        Public Overloads Sub consultarProvinciasAsync(ByVal auth As Auth)
            Me.consultarProvinciasAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument array must hold the same items in the same order as the blocking
        ''' consultarProvincias sends, because both go through the same method description.
        ''' </summary>
        Public Overloads Sub consultarProvinciasAsync(ByVal auth As Auth, ByVal userState As Object)
            If (Me.consultarProvinciasOperationCompleted Is Nothing) Then
                ' Bound to this instance, so the event is raised on the client that made the
                ' request.
                Me.consultarProvinciasOperationCompleted = AddressOf Me.OnconsultarProvinciasOperationCompleted
            End If
            ' The name string follows the same rule as in the blocking call: it must match a
            ' method carrying the SOAP attributes.
            Me.InvokeAsync("consultarProvincias", New Object() {auth}, Me.consultarProvinciasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each completed consultarProvinciasAsync call. arg is set by the base
        ''' class, not by any caller in this class.
        ''' </summary>
        Private Sub OnconsultarProvinciasOperationCompleted(ByVal arg As Object)
            ' Reads the event's backing field when the reply arrives, so handlers added after the
            ' Async call but before completion are still called.
            If (Not (Me.consultarProvinciasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error, the cancellation flag and the user state travel together with Results
                ' into the typed args.
                RaiseEvent consultarProvinciasCompleted(Me, New consultarProvinciasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a solicitud after auth. Both travel inside ConsultarLocalidadesPorProvinciaReq in
        ''' this order, matching the argument array below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarLocalidadesPorProvincia", RequestElementName:="ConsultarLocalidadesPorProvinciaReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarLocalidadesPorProvinciaResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarLocalidadesPorProvincia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As ConsultarLocalidadesPorProvinciaSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarLocalidadesPorProvinciaRespuesta
            ' The argument order must match the method's parameter order, because the serializer
            ' maps array positions to parameters.
            Dim results() As Object = Me.Invoke("consultarLocalidadesPorProvincia", New Object() {auth, solicitud})
            ' The reply type is ConsultarLocalidadesPorProvinciaRespuesta, read from the
            ' unqualified respuesta element named on the function.
            Return CType(results(0),ConsultarLocalidadesPorProvinciaRespuesta)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so this call cannot be matched in the handler or picked out
        ''' for CancelAsync.
        ''' </summary>
        Public Overloads Sub consultarLocalidadesPorProvinciaAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLocalidadesPorProvinciaSolicitud)
            Me.consultarLocalidadesPorProvinciaAsync(auth, solicitud, Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes the same auth and solicitud as the blocking method, plus a token that is not sent
        ''' to the server and only comes back in the event args.
        ''' </summary>
        Public Overloads Sub consultarLocalidadesPorProvinciaAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLocalidadesPorProvinciaSolicitud, ByVal userState As Object)
            If (Me.consultarLocalidadesPorProvinciaOperationCompleted Is Nothing) Then
                ' Created on the first call and kept, so every later call passes the same delegate
                ' to InvokeAsync.
                Me.consultarLocalidadesPorProvinciaOperationCompleted = AddressOf Me.OnconsultarLocalidadesPorProvinciaOperationCompleted
            End If
            ' The array order is auth, then solicitud, the same order as the blocking call.
            Me.InvokeAsync("consultarLocalidadesPorProvincia", New Object() {auth, solicitud}, Me.consultarLocalidadesPorProvinciaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for consultarLocalidadesPorProvincia only; it raises no other event.
        ''' </summary>
        Private Sub OnconsultarLocalidadesPorProvinciaOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarLocalidadesPorProvinciaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the context the base posts to, with the reply still inside Results.
                RaiseEvent consultarLocalidadesPorProvinciaCompleted(Me, New consultarLocalidadesPorProvinciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped request carrying only auth.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarPuntosVenta", RequestElementName:="ConsultarPuntosVentaReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarPuntosVentaResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarPuntosVenta(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarPuntosVentaRespuesta
            ' Sends auth alone inside ConsultarPuntosVentaReq; the method name string ties this
            ' call to the attributes above.
            Dim results() As Object = Me.Invoke("consultarPuntosVenta", New Object() {auth})
            ' The cast target must stay in step with the function's return type; the serializer
            ' builds the object from the respuesta element.
            Return CType(results(0),ConsultarPuntosVentaRespuesta)
        End Function
        
        Public Overloads Sub consultarPuntosVentaAsync(ByVal auth As Auth)
            ' No token, so this call cannot be singled out for cancellation.
            Me.consultarPuntosVentaAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState is kept by the base class until completion and returned in
        ''' consultarPuntosVentaCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub consultarPuntosVentaAsync(ByVal auth As Auth, ByVal userState As Object)
            If (Me.consultarPuntosVentaOperationCompleted Is Nothing) Then
                Me.consultarPuntosVentaOperationCompleted = AddressOf Me.OnconsultarPuntosVentaOperationCompleted
            End If
            ' Queues the request and returns; the reply is handled by
            ' OnconsultarPuntosVentaOperationCompleted.
            Me.InvokeAsync("consultarPuntosVenta", New Object() {auth}, Me.consultarPuntosVentaOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarPuntosVentaOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the finished call is dropped, including any error it
            ' carried.
            If (Not (Me.consultarPuntosVentaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' One args object is built per completed call and shared by all handlers.
                RaiseEvent consultarPuntosVentaCompleted(Me, New consultarPuntosVentaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation name uses consultarUltimoNroComprobantePorPtoVta, while the request and
        ''' response types use the shorter ConsultarUltNro... names. Both spellings are needed as
        ''' written.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarUltimoNroComprobantePorPtoVta", RequestElementName:="ConsultarUltimoNroComprobantePorPtoVtaReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarUltimoNroComprobantePorPtoVtaResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarUltimoNroComprobantePorPtoVta(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As ConsultarUltNroComprobantePorPtoVtaSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarUltNroComprobantePorPtoVtaRespuesta
            ' Invoke takes the long operation name, while the attributes name the wrapper
            ' ConsultarUltimoNroComprobantePorPtoVtaReq; both must stay in step with the method
            ' name.
            Dim results() As Object = Me.Invoke("consultarUltimoNroComprobantePorPtoVta", New Object() {auth, solicitud})
            ' The reply type uses the short ConsultarUltNro spelling, not the operation's
            ' spelling.
            Return CType(results(0),ConsultarUltNroComprobantePorPtoVtaRespuesta)
        End Function
        
        Public Overloads Sub consultarUltimoNroComprobantePorPtoVtaAsync(ByVal auth As Auth, ByVal solicitud As ConsultarUltNroComprobantePorPtoVtaSolicitud)
            ' Forwards with Nothing for userState.
            Me.consultarUltimoNroComprobantePorPtoVtaAsync(auth, solicitud, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same ConsultarUltNroComprobantePorPtoVtaSolicitud type as the blocking method,
        ''' so one request object serves both call styles.
        ''' </summary>
        Public Overloads Sub consultarUltimoNroComprobantePorPtoVtaAsync(ByVal auth As Auth, ByVal solicitud As ConsultarUltNroComprobantePorPtoVtaSolicitud, ByVal userState As Object)
            If (Me.consultarUltimoNroComprobantePorPtoVtaOperationCompleted Is Nothing) Then
                Me.consultarUltimoNroComprobantePorPtoVtaOperationCompleted = AddressOf Me.OnconsultarUltimoNroComprobantePorPtoVtaOperationCompleted
            End If
            ' The name string is the long form; the short ConsultarUltNro form here would not
            ' match any method.
            Me.InvokeAsync("consultarUltimoNroComprobantePorPtoVta", New Object() {auth, solicitud}, Me.consultarUltimoNroComprobantePorPtoVtaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base completion data into the typed args for this operation.
        ''' </summary>
        Private Sub OnconsultarUltimoNroComprobantePorPtoVtaOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarUltimoNroComprobantePorPtoVtaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args class carries the long operation name even though its reply type
                ' uses the short one.
                RaiseEvent consultarUltimoNroComprobantePorPtoVtaCompleted(Me, New consultarUltimoNroComprobantePorPtoVtaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped request carrying only auth.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarOperaciones", RequestElementName:="ConsultarOperacionesReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarOperacionesResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarOperaciones(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarOperacionesRespuesta
            ' Sends only auth; the wrapper element name comes from the attribute, not from this
            ' string.
            Dim results() As Object = Me.Invoke("consultarOperaciones", New Object() {auth})
            ' Returns ConsultarOperacionesRespuesta as built from respuesta.
            Return CType(results(0),ConsultarOperacionesRespuesta)
        End Function
        
        Public Overloads Sub consultarOperacionesAsync(ByVal auth As Auth)
            ' Forwards with Nothing for userState.
            Me.consultarOperacionesAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-callback pattern as the other operations, keyed to
        ''' consultarOperacionesOperationCompleted.
        ''' </summary>
        Public Overloads Sub consultarOperacionesAsync(ByVal auth As Auth, ByVal userState As Object)
            If (Me.consultarOperacionesOperationCompleted Is Nothing) Then
                Me.consultarOperacionesOperationCompleted = AddressOf Me.OnconsultarOperacionesOperationCompleted
            End If
            ' The argument array has one item, matching the single auth parameter of the blocking
            ' method.
            Me.InvokeAsync("consultarOperaciones", New Object() {auth}, Me.consultarOperacionesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Only consultarOperacionesAsync posts to this callback.
        ''' </summary>
        Private Sub OnconsultarOperacionesOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarOperacionesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Sender is this client; the args keep the original userState.
                RaiseEvent consultarOperacionesCompleted(Me, New consultarOperacionesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped request carrying only auth.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarTiposComprobante", RequestElementName:="ConsultarTiposComprobanteReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarTiposComprobanteResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposComprobante(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposComprobanteRespuesta
            ' Sends only auth; a SOAP fault from the server surfaces here as an exception.
            Dim results() As Object = Me.Invoke("consultarTiposComprobante", New Object() {auth})
            ' Cast to the declared reply type ConsultarTiposComprobanteRespuesta.
            Return CType(results(0),ConsultarTiposComprobanteRespuesta)
        End Function
        
        Public Overloads Sub consultarTiposComprobanteAsync(ByVal auth As Auth)
            ' Forwards with Nothing for userState.
            Me.consultarTiposComprobanteAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and records userState with the base class for later return and
        ''' cancellation.
        ''' </summary>
        Public Overloads Sub consultarTiposComprobanteAsync(ByVal auth As Auth, ByVal userState As Object)
            If (Me.consultarTiposComprobanteOperationCompleted Is Nothing) Then
                Me.consultarTiposComprobanteOperationCompleted = AddressOf Me.OnconsultarTiposComprobanteOperationCompleted
            End If
            ' Returns before any reply; errors show up later in the event args, not as exceptions
            ' from this call.
            Me.InvokeAsync("consultarTiposComprobante", New Object() {auth}, Me.consultarTiposComprobanteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarTiposComprobanteAsync.
        ''' </summary>
        Private Sub OnconsultarTiposComprobanteOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposComprobanteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base results in consultarTiposComprobanteCompletedEventArgs before
                ' raising.
                RaiseEvent consultarTiposComprobanteCompleted(Me, New consultarTiposComprobanteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped request carrying only auth.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarTiposLiquidacion", RequestElementName:="ConsultarTiposLiquidacionReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarTiposLiquidacionResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposLiquidacion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposLiquidacionRespuesta
            ' Sends only auth; the string must match the function name below the attribute.
            Dim results() As Object = Me.Invoke("consultarTiposLiquidacion", New Object() {auth})
            ' Returns the reply object built by the serializer.
            Return CType(results(0),ConsultarTiposLiquidacionRespuesta)
        End Function
        
        Public Overloads Sub consultarTiposLiquidacionAsync(ByVal auth As Auth)
            ' Forwards with Nothing for userState.
            Me.consultarTiposLiquidacionAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState parameter is never sent to the server.
        ''' </summary>
        Public Overloads Sub consultarTiposLiquidacionAsync(ByVal auth As Auth, ByVal userState As Object)
            If (Me.consultarTiposLiquidacionOperationCompleted Is Nothing) Then
                Me.consultarTiposLiquidacionOperationCompleted = AddressOf Me.OnconsultarTiposLiquidacionOperationCompleted
            End If
            ' Hands the cached delegate to InvokeAsync together with the single-item argument
            ' array.
            Me.InvokeAsync("consultarTiposLiquidacion", New Object() {auth}, Me.consultarTiposLiquidacionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs after consultarTiposLiquidacionAsync finishes, succeeds or not.
        ''' </summary>
        Private Sub OnconsultarTiposLiquidacionOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposLiquidacionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply, error and cancellation flag reach the handler together.
                RaiseEvent consultarTiposLiquidacionCompleted(Me, New consultarTiposLiquidacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped request carrying only auth.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarCaracteresParticipante", RequestElementName:="ConsultarCaracteresParticipanteReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarCaracteresParticipanteResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCaracteresParticipante(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCaracteresParticipanteRespuesta
            ' Sends only auth in ConsultarCaracteresParticipanteReq.
            Dim results() As Object = Me.Invoke("consultarCaracteresParticipante", New Object() {auth})
            ' Cast to ConsultarCaracteresParticipanteRespuesta.
            Return CType(results(0),ConsultarCaracteresParticipanteRespuesta)
        End Function
        
        Public Overloads Sub consultarCaracteresParticipanteAsync(ByVal auth As Auth)
            ' Forwards with Nothing for userState.
            Me.consultarCaracteresParticipanteAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the callback, then starts the request.
        ''' </summary>
        Public Overloads Sub consultarCaracteresParticipanteAsync(ByVal auth As Auth, ByVal userState As Object)
            If (Me.consultarCaracteresParticipanteOperationCompleted Is Nothing) Then
                Me.consultarCaracteresParticipanteOperationCompleted = AddressOf Me.OnconsultarCaracteresParticipanteOperationCompleted
            End If
            ' The operation name string and the cached delegate both belong to
            ' consultarCaracteresParticipante.
            Me.InvokeAsync("consultarCaracteresParticipante", New Object() {auth}, Me.consultarCaracteresParticipanteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarCaracteresParticipanteAsync.
        ''' </summary>
        Private Sub OnconsultarCaracteresParticipanteOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCaracteresParticipanteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Sender is this client; the args hold the base results unchanged.
                RaiseEvent consultarCaracteresParticipanteCompleted(Me, New consultarCaracteresParticipanteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped request carrying only auth.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarCategorias", RequestElementName:="ConsultarCategoriasReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarCategoriasResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCategorias(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCategoriasRespuesta
            ' Sends only auth inside ConsultarCategoriasReq.
            Dim results() As Object = Me.Invoke("consultarCategorias", New Object() {auth})
            ' ConsultarCategoriasRespuesta is also what consultarCategoriasPorMotivo returns, so
            ' code that reads the reply can serve both.
            Return CType(results(0),ConsultarCategoriasRespuesta)
        End Function
        
        Public Overloads Sub consultarCategoriasAsync(ByVal auth As Auth)
            ' Forwards with Nothing for userState.
            Me.consultarCategoriasAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts consultarCategorias asynchronously with its own callback field.
        ''' </summary>
        Public Overloads Sub consultarCategoriasAsync(ByVal auth As Auth, ByVal userState As Object)
            If (Me.consultarCategoriasOperationCompleted Is Nothing) Then
                Me.consultarCategoriasOperationCompleted = AddressOf Me.OnconsultarCategoriasOperationCompleted
            End If
            ' Uses consultarCategoriasOperationCompleted, not the PorMotivo one, so replies reach
            ' consultarCategoriasCompleted.
            Me.InvokeAsync("consultarCategorias", New Object() {auth}, Me.consultarCategoriasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarCategoriasAsync only.
        ''' </summary>
        Private Sub OnconsultarCategoriasOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCategoriasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds consultarCategoriasCompletedEventArgs from the base results.
                RaiseEvent consultarCategoriasCompleted(Me, New consultarCategoriasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns ConsultarCategoriasRespuesta, the same type as consultarCategorias. Its
        ''' completion event still has its own args type,
        ''' consultarCategoriasPorMotivoCompletedEventArgs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarCategoriasPorMotivo", RequestElementName:="ConsultarCategoriasPorMotivoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarCategoriasPorMotivoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCategoriasPorMotivo(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As ConsultarCategoriasPorMotivoSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCategoriasRespuesta
            ' Sends auth, then solicitud, inside ConsultarCategoriasPorMotivoReq.
            Dim results() As Object = Me.Invoke("consultarCategoriasPorMotivo", New Object() {auth, solicitud})
            ' Casts to ConsultarCategoriasRespuesta, the type shared with consultarCategorias.
            Return CType(results(0),ConsultarCategoriasRespuesta)
        End Function
        
        Public Overloads Sub consultarCategoriasPorMotivoAsync(ByVal auth As Auth, ByVal solicitud As ConsultarCategoriasPorMotivoSolicitud)
            ' Forwards with Nothing for userState.
            Me.consultarCategoriasPorMotivoAsync(auth, solicitud, Nothing)
        End Sub
        
        ''' <summary>
        ''' Carries solicitud in the same position as the blocking call.
        ''' </summary>
        Public Overloads Sub consultarCategoriasPorMotivoAsync(ByVal auth As Auth, ByVal solicitud As ConsultarCategoriasPorMotivoSolicitud, ByVal userState As Object)
            If (Me.consultarCategoriasPorMotivoOperationCompleted Is Nothing) Then
                Me.consultarCategoriasPorMotivoOperationCompleted = AddressOf Me.OnconsultarCategoriasPorMotivoOperationCompleted
            End If
            ' The two-item array must keep auth first and solicitud second.
            Me.InvokeAsync("consultarCategoriasPorMotivo", New Object() {auth, solicitud}, Me.consultarCategoriasPorMotivoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarCategoriasPorMotivoAsync.
        ''' </summary>
        Private Sub OnconsultarCategoriasPorMotivoOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCategoriasPorMotivoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarCategoriasPorMotivoCompleted, never
                ' consultarCategoriasCompleted, even though the reply type is the same.
                RaiseEvent consultarCategoriasPorMotivoCompleted(Me, New consultarCategoriasPorMotivoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped request carrying only auth.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarMotivos", RequestElementName:="ConsultarMotivosReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarMotivosResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarMotivos(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarMotivosRespuesta
            ' Sends only auth inside ConsultarMotivosReq.
            Dim results() As Object = Me.Invoke("consultarMotivos", New Object() {auth})
            ' Cast to ConsultarMotivosRespuesta.
            Return CType(results(0),ConsultarMotivosRespuesta)
        End Function
        
        Public Overloads Sub consultarMotivosAsync(ByVal auth As Auth)
            ' Forwards with Nothing for userState.
            Me.consultarMotivosAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-callback pattern, tied to consultarMotivosOperationCompleted.
        ''' </summary>
        Public Overloads Sub consultarMotivosAsync(ByVal auth As Auth, ByVal userState As Object)
            If (Me.consultarMotivosOperationCompleted Is Nothing) Then
                Me.consultarMotivosOperationCompleted = AddressOf Me.OnconsultarMotivosOperationCompleted
            End If
            ' Returns at once; the reply arrives through OnconsultarMotivosOperationCompleted.
            Me.InvokeAsync("consultarMotivos", New Object() {auth}, Me.consultarMotivosOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarMotivosAsync.
        ''' </summary>
        Private Sub OnconsultarMotivosOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarMotivosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Args are built once and shared by every handler.
                RaiseEvent consultarMotivosCompleted(Me, New consultarMotivosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped request carrying only auth.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarRazas", RequestElementName:="ConsultarRazasReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarRazasResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRazas(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRazasRespuesta
            ' Sends only auth inside ConsultarRazasReq.
            Dim results() As Object = Me.Invoke("consultarRazas", New Object() {auth})
            ' Cast to ConsultarRazasRespuesta.
            Return CType(results(0),ConsultarRazasRespuesta)
        End Function
        
        Public Overloads Sub consultarRazasAsync(ByVal auth As Auth)
            ' Forwards with Nothing for userState.
            Me.consultarRazasAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts consultarRazas asynchronously with the given token.
        ''' </summary>
        Public Overloads Sub consultarRazasAsync(ByVal auth As Auth, ByVal userState As Object)
            If (Me.consultarRazasOperationCompleted Is Nothing) Then
                Me.consultarRazasOperationCompleted = AddressOf Me.OnconsultarRazasOperationCompleted
            End If
            ' Single-item array, matching the one auth parameter.
            Me.InvokeAsync("consultarRazas", New Object() {auth}, Me.consultarRazasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarRazasAsync.
        ''' </summary>
        Private Sub OnconsultarRazasOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarRazasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the base results, error, cancellation flag and token through unchanged.
                RaiseEvent consultarRazasCompleted(Me, New consultarRazasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped request carrying only auth.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarCortes", RequestElementName:="ConsultarCortesReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarCortesResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCortes(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCortesRespuesta
            ' Sends only auth inside ConsultarCortesReq.
            Dim results() As Object = Me.Invoke("consultarCortes", New Object() {auth})
            ' Cast to ConsultarCortesRespuesta.
            Return CType(results(0),ConsultarCortesRespuesta)
        End Function
        
        Public Overloads Sub consultarCortesAsync(ByVal auth As Auth)
            ' Forwards with Nothing for userState.
            Me.consultarCortesAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the callback, then starts the request.
        ''' </summary>
        Public Overloads Sub consultarCortesAsync(ByVal auth As Auth, ByVal userState As Object)
            If (Me.consultarCortesOperationCompleted Is Nothing) Then
                Me.consultarCortesOperationCompleted = AddressOf Me.OnconsultarCortesOperationCompleted
            End If
            ' The name string must match consultarCortes for the base class to find its
            ' attributes.
            Me.InvokeAsync("consultarCortes", New Object() {auth}, Me.consultarCortesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarCortesAsync.
        ''' </summary>
        Private Sub OnconsultarCortesOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCortesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with this client as sender.
                RaiseEvent consultarCortesCompleted(Me, New consultarCortesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped request carrying only auth.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarGastos", RequestElementName:="ConsultarGastosReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarGastosResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarGastos(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarGastosRespuesta
            ' Sends only auth inside ConsultarGastosReq.
            Dim results() As Object = Me.Invoke("consultarGastos", New Object() {auth})
            ' Cast to ConsultarGastosRespuesta.
            Return CType(results(0),ConsultarGastosRespuesta)
        End Function
        
        Public Overloads Sub consultarGastosAsync(ByVal auth As Auth)
            ' Forwards with Nothing for userState.
            Me.consultarGastosAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts consultarGastos asynchronously with the given token.
        ''' </summary>
        Public Overloads Sub consultarGastosAsync(ByVal auth As Auth, ByVal userState As Object)
            If (Me.consultarGastosOperationCompleted Is Nothing) Then
                Me.consultarGastosOperationCompleted = AddressOf Me.OnconsultarGastosOperationCompleted
            End If
            ' Returns before the reply; failures come back in the event args.
            Me.InvokeAsync("consultarGastos", New Object() {auth}, Me.consultarGastosOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarGastosAsync.
        ''' </summary>
        Private Sub OnconsultarGastosOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarGastosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds consultarGastosCompletedEventArgs from the base data.
                RaiseEvent consultarGastosCompleted(Me, New consultarGastosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped request carrying only auth.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarTributos", RequestElementName:="ConsultarTributosReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarTributosResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTributos(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTributosRespuesta
            ' Sends only auth inside ConsultarTributosReq.
            Dim results() As Object = Me.Invoke("consultarTributos", New Object() {auth})
            ' Cast to ConsultarTributosRespuesta.
            Return CType(results(0),ConsultarTributosRespuesta)
        End Function
        
        Public Overloads Sub consultarTributosAsync(ByVal auth As Auth)
            ' Forwards with Nothing for userState.
            Me.consultarTributosAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-callback pattern, tied to consultarTributosOperationCompleted.
        ''' </summary>
        Public Overloads Sub consultarTributosAsync(ByVal auth As Auth, ByVal userState As Object)
            If (Me.consultarTributosOperationCompleted Is Nothing) Then
                Me.consultarTributosOperationCompleted = AddressOf Me.OnconsultarTributosOperationCompleted
            End If
            ' Single-item array, matching the blocking method.
            Me.InvokeAsync("consultarTributos", New Object() {auth}, Me.consultarTributosOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarTributosAsync.
        ''' </summary>
        Private Sub OnconsultarTributosOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTributosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when a handler is attached at completion time.
                RaiseEvent consultarTributosCompleted(Me, New consultarTributosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends auth and a GenerarLiquidacionSolicitud. The reply is a
        ''' LiquidacionDetalleRespuesta, the same type returned by
        ''' consultarLiquidacionPorNroComprobante and generarAjuste.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/generarLiquidacion", RequestElementName:="GenerarLiquidacionReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="GenerarLiquidacionResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarLiquidacion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As GenerarLiquidacionSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LiquidacionDetalleRespuesta
            ' Sends auth, then the GenerarLiquidacionSolicitud, inside GenerarLiquidacionReq.
            Dim results() As Object = Me.Invoke("generarLiquidacion", New Object() {auth, solicitud})
            ' Cast to LiquidacionDetalleRespuesta, the type shared with two other operations.
            Return CType(results(0),LiquidacionDetalleRespuesta)
        End Function
        
        Public Overloads Sub generarLiquidacionAsync(ByVal auth As Auth, ByVal solicitud As GenerarLiquidacionSolicitud)
            ' Forwards with Nothing for userState, so a pending call cannot be singled out for
            ' CancelAsync.
            Me.generarLiquidacionAsync(auth, solicitud, Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes the same solicitud as the blocking method; the token is kept locally and not sent.
        ''' </summary>
        Public Overloads Sub generarLiquidacionAsync(ByVal auth As Auth, ByVal solicitud As GenerarLiquidacionSolicitud, ByVal userState As Object)
            If (Me.generarLiquidacionOperationCompleted Is Nothing) Then
                Me.generarLiquidacionOperationCompleted = AddressOf Me.OngenerarLiquidacionOperationCompleted
            End If
            ' Argument order auth, then solicitud, as in the blocking call.
            Me.InvokeAsync("generarLiquidacion", New Object() {auth, solicitud}, Me.generarLiquidacionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for generarLiquidacionAsync.
        ''' </summary>
        Private Sub OngenerarLiquidacionOperationCompleted(ByVal arg As Object)
            If (Not (Me.generarLiquidacionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises generarLiquidacionCompleted, distinct from the events of the other
                ' operations that return the same type.
                RaiseEvent generarLiquidacionCompleted(Me, New generarLiquidacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends auth and the voucher query. Returns LiquidacionDetalleRespuesta, the same type
        ''' produced by generarLiquidacion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarLiquidacionPorNroComprobante", RequestElementName:="ConsultarLiquidacionPorNroComprobanteReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarLiquidacionPorNroComprobanteResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarLiquidacionPorNroComprobante(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As ConsultarLiquidacionPorNroComprobanteSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LiquidacionDetalleRespuesta
            ' Sends auth, then the ConsultarLiquidacionPorNroComprobanteSolicitud.
            Dim results() As Object = Me.Invoke("consultarLiquidacionPorNroComprobante", New Object() {auth, solicitud})
            ' Cast to LiquidacionDetalleRespuesta.
            Return CType(results(0),LiquidacionDetalleRespuesta)
        End Function
        
        Public Overloads Sub consultarLiquidacionPorNroComprobanteAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLiquidacionPorNroComprobanteSolicitud)
            ' Forwards with Nothing for userState.
            Me.consultarLiquidacionPorNroComprobanteAsync(auth, solicitud, Nothing)
        End Sub
        
        ''' <summary>
        ''' The same request type is also taken by consultarLiquidacionAvicolaPorNroComp, but this
        ''' method sends it under the ConsultarLiquidacionPorNroComprobanteReq wrapper.
        ''' </summary>
        Public Overloads Sub consultarLiquidacionPorNroComprobanteAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLiquidacionPorNroComprobanteSolicitud, ByVal userState As Object)
            If (Me.consultarLiquidacionPorNroComprobanteOperationCompleted Is Nothing) Then
                Me.consultarLiquidacionPorNroComprobanteOperationCompleted = AddressOf Me.OnconsultarLiquidacionPorNroComprobanteOperationCompleted
            End If
            ' The name string selects this operation's attributes and so its wrapper and SOAP
            ' action.
            Me.InvokeAsync("consultarLiquidacionPorNroComprobante", New Object() {auth, solicitud}, Me.consultarLiquidacionPorNroComprobanteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarLiquidacionPorNroComprobanteAsync.
        ''' </summary>
        Private Sub OnconsultarLiquidacionPorNroComprobanteOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarLiquidacionPorNroComprobanteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed args for this operation from the base results.
                RaiseEvent consultarLiquidacionPorNroComprobanteCompleted(Me, New consultarLiquidacionPorNroComprobanteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends auth and a GenerarAjusteSolicitud. Returns the same LiquidacionDetalleRespuesta
        ''' type as generarLiquidacion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/generarAjuste", RequestElementName:="GenerarAjusteReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="GenerarAjusteResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarAjuste(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As GenerarAjusteSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LiquidacionDetalleRespuesta
            ' Sends auth, then the GenerarAjusteSolicitud, inside GenerarAjusteReq.
            Dim results() As Object = Me.Invoke("generarAjuste", New Object() {auth, solicitud})
            ' Cast to LiquidacionDetalleRespuesta.
            Return CType(results(0),LiquidacionDetalleRespuesta)
        End Function
        
        Public Overloads Sub generarAjusteAsync(ByVal auth As Auth, ByVal solicitud As GenerarAjusteSolicitud)
            ' Forwards with Nothing for userState.
            Me.generarAjusteAsync(auth, solicitud, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts generarAjuste asynchronously with the given token.
        ''' </summary>
        Public Overloads Sub generarAjusteAsync(ByVal auth As Auth, ByVal solicitud As GenerarAjusteSolicitud, ByVal userState As Object)
            If (Me.generarAjusteOperationCompleted Is Nothing) Then
                Me.generarAjusteOperationCompleted = AddressOf Me.OngenerarAjusteOperationCompleted
            End If
            ' Two-item array, auth first.
            Me.InvokeAsync("generarAjuste", New Object() {auth, solicitud}, Me.generarAjusteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for generarAjusteAsync.
        ''' </summary>
        Private Sub OngenerarAjusteOperationCompleted(ByVal arg As Object)
            If (Not (Me.generarAjusteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises generarAjusteCompleted with this client as sender.
                RaiseEvent generarAjusteCompleted(Me, New generarAjusteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped request carrying only auth.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarConceptosAvicola", RequestElementName:="ConsultarConceptosAvicolaReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarConceptosAvicolaResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarConceptosAvicola(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarConceptosAvicolaRespuesta
            ' Sends only auth inside ConsultarConceptosAvicolaReq.
            Dim results() As Object = Me.Invoke("consultarConceptosAvicola", New Object() {auth})
            ' Cast to ConsultarConceptosAvicolaRespuesta.
            Return CType(results(0),ConsultarConceptosAvicolaRespuesta)
        End Function
        
        Public Overloads Sub consultarConceptosAvicolaAsync(ByVal auth As Auth)
            ' Forwards with Nothing for userState.
            Me.consultarConceptosAvicolaAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-callback pattern, tied to consultarConceptosAvicolaOperationCompleted.
        ''' </summary>
        Public Overloads Sub consultarConceptosAvicolaAsync(ByVal auth As Auth, ByVal userState As Object)
            If (Me.consultarConceptosAvicolaOperationCompleted Is Nothing) Then
                Me.consultarConceptosAvicolaOperationCompleted = AddressOf Me.OnconsultarConceptosAvicolaOperationCompleted
            End If
            ' Single-item array, matching the one auth parameter.
            Me.InvokeAsync("consultarConceptosAvicola", New Object() {auth}, Me.consultarConceptosAvicolaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarConceptosAvicolaAsync.
        ''' </summary>
        Private Sub OnconsultarConceptosAvicolaOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarConceptosAvicolaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the base results through to the typed args.
                RaiseEvent consultarConceptosAvicolaCompleted(Me, New consultarConceptosAvicolaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends auth and a GenerarLiquidacionAvicolaSolicitud. Returns
        ''' LiquidacionAvicolaDetalleRespuesta, which is shared with the other two avicola
        ''' settlement operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/generarLiquidacionAvicola", RequestElementName:="GenerarLiquidacionAvicolaReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="GenerarLiquidacionAvicolaResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarLiquidacionAvicola(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As GenerarLiquidacionAvicolaSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LiquidacionAvicolaDetalleRespuesta
            ' Sends auth, then the GenerarLiquidacionAvicolaSolicitud, inside
            ' GenerarLiquidacionAvicolaReq.
            Dim results() As Object = Me.Invoke("generarLiquidacionAvicola", New Object() {auth, solicitud})
            ' Cast to LiquidacionAvicolaDetalleRespuesta.
            Return CType(results(0),LiquidacionAvicolaDetalleRespuesta)
        End Function
        
        Public Overloads Sub generarLiquidacionAvicolaAsync(ByVal auth As Auth, ByVal solicitud As GenerarLiquidacionAvicolaSolicitud)
            ' Forwards with Nothing for userState.
            Me.generarLiquidacionAvicolaAsync(auth, solicitud, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts generarLiquidacionAvicola asynchronously with the given token.
        ''' </summary>
        Public Overloads Sub generarLiquidacionAvicolaAsync(ByVal auth As Auth, ByVal solicitud As GenerarLiquidacionAvicolaSolicitud, ByVal userState As Object)
            If (Me.generarLiquidacionAvicolaOperationCompleted Is Nothing) Then
                Me.generarLiquidacionAvicolaOperationCompleted = AddressOf Me.OngenerarLiquidacionAvicolaOperationCompleted
            End If
            ' Argument order auth, then solicitud.
            Me.InvokeAsync("generarLiquidacionAvicola", New Object() {auth, solicitud}, Me.generarLiquidacionAvicolaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for generarLiquidacionAvicolaAsync.
        ''' </summary>
        Private Sub OngenerarLiquidacionAvicolaOperationCompleted(ByVal arg As Object)
            If (Not (Me.generarLiquidacionAvicolaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises generarLiquidacionAvicolaCompleted only.
                RaiseEvent generarLiquidacionAvicolaCompleted(Me, New generarLiquidacionAvicolaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes ConsultarLiquidacionPorNroComprobanteSolicitud, the same request type as the
        ''' livestock lookup, but returns LiquidacionAvicolaDetalleRespuesta. The SOAP names use the
        ''' shorter PorNroComp form.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarLiquidacionAvicolaPorNroComp", RequestElementName:="ConsultarLiquidacionAvicolaPorNroCompReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarLiquidacionAvicolaPorNroCompResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarLiquidacionAvicolaPorNroComp(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As ConsultarLiquidacionPorNroComprobanteSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LiquidacionAvicolaDetalleRespuesta
            ' Invoke uses the short PorNroComp name, which must match this function's name
            ' exactly.
            Dim results() As Object = Me.Invoke("consultarLiquidacionAvicolaPorNroComp", New Object() {auth, solicitud})
            ' Cast to LiquidacionAvicolaDetalleRespuesta, although the request type is the one
            ' consultarLiquidacionPorNroComprobante uses.
            Return CType(results(0),LiquidacionAvicolaDetalleRespuesta)
        End Function
        
        Public Overloads Sub consultarLiquidacionAvicolaPorNroCompAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLiquidacionPorNroComprobanteSolicitud)
            ' Forwards with Nothing for userState.
            Me.consultarLiquidacionAvicolaPorNroCompAsync(auth, solicitud, Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes ConsultarLiquidacionPorNroComprobanteSolicitud, the same type as the blocking
        ''' method.
        ''' </summary>
        Public Overloads Sub consultarLiquidacionAvicolaPorNroCompAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLiquidacionPorNroComprobanteSolicitud, ByVal userState As Object)
            If (Me.consultarLiquidacionAvicolaPorNroCompOperationCompleted Is Nothing) Then
                Me.consultarLiquidacionAvicolaPorNroCompOperationCompleted = AddressOf Me.OnconsultarLiquidacionAvicolaPorNroCompOperationCompleted
            End If
            ' The name string here is the short form; the long PorNroComprobante form would select
            ' the other operation.
            Me.InvokeAsync("consultarLiquidacionAvicolaPorNroComp", New Object() {auth, solicitud}, Me.consultarLiquidacionAvicolaPorNroCompOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarLiquidacionAvicolaPorNroCompAsync.
        ''' </summary>
        Private Sub OnconsultarLiquidacionAvicolaPorNroCompOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarLiquidacionAvicolaPorNroCompCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed args named after the short operation name.
                RaiseEvent consultarLiquidacionAvicolaPorNroCompCompleted(Me, New consultarLiquidacionAvicolaPorNroCompCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends auth and a GenerarAjusteAvicolaSolicitud. Returns
        ''' LiquidacionAvicolaDetalleRespuesta.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/generarAjusteAvicola", RequestElementName:="GenerarAjusteAvicolaReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="GenerarAjusteAvicolaResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarAjusteAvicola(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As GenerarAjusteAvicolaSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LiquidacionAvicolaDetalleRespuesta
            ' Sends auth, then the GenerarAjusteAvicolaSolicitud, inside GenerarAjusteAvicolaReq.
            Dim results() As Object = Me.Invoke("generarAjusteAvicola", New Object() {auth, solicitud})
            ' Cast to LiquidacionAvicolaDetalleRespuesta.
            Return CType(results(0),LiquidacionAvicolaDetalleRespuesta)
        End Function
        
        Public Overloads Sub generarAjusteAvicolaAsync(ByVal auth As Auth, ByVal solicitud As GenerarAjusteAvicolaSolicitud)
            ' Forwards with Nothing for userState.
            Me.generarAjusteAvicolaAsync(auth, solicitud, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts generarAjusteAvicola asynchronously with the given token.
        ''' </summary>
        Public Overloads Sub generarAjusteAvicolaAsync(ByVal auth As Auth, ByVal solicitud As GenerarAjusteAvicolaSolicitud, ByVal userState As Object)
            If (Me.generarAjusteAvicolaOperationCompleted Is Nothing) Then
                Me.generarAjusteAvicolaOperationCompleted = AddressOf Me.OngenerarAjusteAvicolaOperationCompleted
            End If
            ' Two-item array, auth first.
            Me.InvokeAsync("generarAjusteAvicola", New Object() {auth, solicitud}, Me.generarAjusteAvicolaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for generarAjusteAvicolaAsync.
        ''' </summary>
        Private Sub OngenerarAjusteAvicolaOperationCompleted(ByVal arg As Object)
            If (Not (Me.generarAjusteAvicolaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises generarAjusteAvicolaCompleted with this client as sender.
                RaiseEvent generarAjusteAvicolaCompleted(Me, New generarAjusteAvicolaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending ...Async call that was started with this userState. Overloads
        ''' publishes the base method on this class.
        ''' </summary>
        Public Overloads Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base. The value must be the one given as userState to the Async call
            ' being cancelled; calls started through the one-argument overloads carry Nothing and
            ' cannot be picked out.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' True only when the host is localhost (any letter case) and the port is 1024 or above.
        ''' Example: a localhost URL on port 8080 is local, one on port 80 is not, and any other
        ''' host is not.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False before a Uri is built.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Returns before the Uri constructor, so a Nothing Url, such as an unset base Url
                ' read by the setter, does not throw.
                Return false
            End If
            ' Requires an absolute URL; a relative or malformed one throws UriFormatException
            ' here.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' When a URL omits the port, Uri.Port is the scheme default, 80 for http and 443 for
            ' https, so such a localhost URL fails this test. Only the host name is compared:
            ' localhost matches, but an IP address written for it does not.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Reached only when both tests pass. Example: localhost on port 1024 exactly
                ' counts, since the test is 1024 or above.
                Return true
            End If
            ' Reached for any other host, for localhost on a port below 1024, and for localhost
            ' written as an IP address.
            Return false
        End Function
    End Class
    
End Namespace
