Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lspAFIP
    
    ''' <summary>
    ''' This is the SOAP client for the wslsp binding. Each operation appears three times: a
    ''' blocking method, Async overloads that return at once, and a private callback that raises the
    ''' matching Completed event. The binding name and namespace must match the service description,
    ''' or the request elements will not be recognised.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wslspSOAP", [Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class LspService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' There is one cached callback per operation. It stays Nothing until that operation's
        ''' first asynchronous call, after which every call of the operation shares it and each call
        ''' is told apart by its userState.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This works like the other cached callbacks: it is created on first use and shared
        ''' afterwards.
        ''' </summary>
        Private consultarProvinciasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for OnconsultarLocalidadesPorProvinciaOperationCompleted. It is
        ''' assigned only by the consultarLocalidadesPorProvinciaAsync overload that takes
        ''' userState, and the base class calls it when that operation's request finishes.
        ''' </summary>
        Private consultarLocalidadesPorProvinciaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for OnconsultarPuntosVentaOperationCompleted. Nothing here means no
        ''' asynchronous consultarPuntosVenta call has been started on this instance yet.
        ''' </summary>
        Private consultarPuntosVentaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs consultarUltimoNroComprobantePorPtoVtaAsync. Each field in this group pairs with
        ''' one operation. If two fields were swapped, one operation's reply would be delivered to
        ''' another operation's event.
        ''' </summary>
        Private consultarUltimoNroComprobantePorPtoVtaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for OnconsultarOperacionesOperationCompleted. Only
        ''' consultarOperacionesAsync(auth, userState) reads or writes it.
        ''' </summary>
        Private consultarOperacionesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for OnconsultarTiposComprobanteOperationCompleted. It is created the
        ''' first time consultarTiposComprobanteAsync runs and reused after that.
        ''' </summary>
        Private consultarTiposComprobanteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for OnconsultarTiposLiquidacionOperationCompleted. It is used only by
        ''' the asynchronous path; the blocking consultarTiposLiquidacion never touches it.
        ''' </summary>
        Private consultarTiposLiquidacionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for OnconsultarCaracteresParticipanteOperationCompleted. It is filled
        ''' in by the userState overload of consultarCaracteresParticipanteAsync.
        ''' </summary>
        Private consultarCaracteresParticipanteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for OnconsultarCategoriasOperationCompleted. This is separate from
        ''' the consultarCategoriasPorMotivo field even though both operations share a reply type,
        ''' so each operation raises its own event.
        ''' </summary>
        Private consultarCategoriasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for OnconsultarCategoriasPorMotivoOperationCompleted. It is assigned
        ''' on the first consultarCategoriasPorMotivoAsync call that carries a solicitud.
        ''' </summary>
        Private consultarCategoriasPorMotivoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for OnconsultarMotivosOperationCompleted. It is created lazily in
        ''' consultarMotivosAsync.
        ''' </summary>
        Private consultarMotivosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for OnconsultarRazasOperationCompleted. It is created lazily in
        ''' consultarRazasAsync.
        ''' </summary>
        Private consultarRazasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for OnconsultarCortesOperationCompleted. It is created lazily in
        ''' consultarCortesAsync.
        ''' </summary>
        Private consultarCortesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for OnconsultarGastosOperationCompleted. It is created lazily in
        ''' consultarGastosAsync.
        ''' </summary>
        Private consultarGastosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for OnconsultarTributosOperationCompleted. It is created lazily in
        ''' consultarTributosAsync.
        ''' </summary>
        Private consultarTributosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for OngenerarLiquidacionOperationCompleted. generarLiquidacion,
        ''' consultarLiquidacionPorNroComprobante and generarAjuste share a reply type, yet each
        ''' keeps its own field and event.
        ''' </summary>
        Private generarLiquidacionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for OnconsultarLiquidacionPorNroComprobanteOperationCompleted. It is
        ''' set by consultarLiquidacionPorNroComprobanteAsync when that method first runs.
        ''' </summary>
        Private consultarLiquidacionPorNroComprobanteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for OngenerarAjusteOperationCompleted. It is set by
        ''' generarAjusteAsync when that method first runs.
        ''' </summary>
        Private generarAjusteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for OnconsultarConceptosAvicolaOperationCompleted. It is set by
        ''' consultarConceptosAvicolaAsync when that method first runs.
        ''' </summary>
        Private consultarConceptosAvicolaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for OngenerarLiquidacionAvicolaOperationCompleted. It is kept apart
        ''' from the generarLiquidacion field, so poultry and non-poultry settlements report through
        ''' different events.
        ''' </summary>
        Private generarLiquidacionAvicolaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for OnconsultarLiquidacionAvicolaPorNroCompOperationCompleted. Its
        ''' request type is shared with consultarLiquidacionPorNroComprobante, but its callback and
        ''' event are not.
        ''' </summary>
        Private consultarLiquidacionAvicolaPorNroCompOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for OngenerarAjusteAvicolaOperationCompleted. This is the last of the
        ''' per-operation callback caches.
        ''' </summary>
        Private generarAjusteAvicolaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is True once a caller has chosen UseDefaultCredentials, or when the constructor
        ''' started on a non-local URL. While it is False, the Url setter may switch default
        ''' credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets up the endpoint and default-credential state in one fixed sequence: base
        ''' construction, URL assignment, a locality test, then the credential choice. Every later
        ''' Url or UseDefaultCredentials assignment builds on the flag value left at the end.
        ''' </summary>
        Public Sub New()
            ' The base constructor has to run first, because the shadowed Url setter and the
            ' locality check both read and write base-class properties.
            MyBase.New
            ' The assignment goes through the shadowed Url setter while
            ' useDefaultCredentialsSetExplicitly is still False. The setting is passed to New Uri,
            ' so a relative or malformed URL makes construction throw UriFormatException.
            Me.Url = My.MySettings.Default.WSAFIPFE_lspAFIP_LspService
            ' The test runs on the URL just stored, so it sees the configured value. For example,
            ' a setting with host localhost and port 8080 takes the first branch, while the same
            ' host on port 80, or any other host, takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowing property, which sets the flag to True. The
                ' following assignment puts the flag back to False, so these two statements must
                ' stay in this order or the automatic choice would be frozen.
                Me.UseDefaultCredentials = true
                ' For localhost on port 1024 or above, the process's Windows credentials are sent.
                ' The choice still counts as automatic, so the Url setter can withdraw it later.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local start counts as an explicit choice. From here on the Url setter
                ' never changes UseDefaultCredentials for this instance, even after a move to
                ' localhost and back.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides. Code that holds this object as SoapHttpClientProtocol or another
        ''' base type sets the base Url directly and skips the credential check below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' The shadow keeps no URL of its own. Reading through either the derived or the
                ' base type returns the same stored value.
                Return MyBase.Url
            End Get
            Set
                ' AndAlso stops at the first False, so value is parsed only when the old URL is
                ' local and the flag is still False. Trace: start on localhost port 8080, so
                ' credentials are on and the flag is False; set a remote URL, the three tests are
                ' True, True, True, and credentials go off. Moving back to localhost afterwards
                ' fails the first test, so credentials stay off.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes to MyBase directly so useDefaultCredentialsSetExplicitly stays
                    ' False. Going through the shadowing property would record this automatic
                    ' change as a caller's choice and freeze it.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored after the check on purpose. The check compares the old base
                ' URL with the new value; if this line ran first, both tests would see the new
                ' URL, and the local-then-remote condition could never be True.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, True or False, marks the choice as the caller's, and after that Url
        ''' changes never touch it. Setting it through a base-class reference leaves the flag
        ''' unchanged.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reading the property never changes the flag; only assignment through this shadow
                ' does.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value changes first, then the flag. Assigning the value the property
                ' already holds still marks the choice as explicit.
                MyBase.UseDefaultCredentials = value
                ' Once True, nothing in this class sets the flag back to False. From then on,
                ' every later Url change skips the credential adjustment.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers run on the synchronization context that was current when the Async method was
        ''' called: the UI thread in a Windows Forms app, or a pool thread where there is none. With
        ''' no handler attached, the result and any error are discarded.
        ''' </summary>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnconsultarProvinciasOperationCompleted for each finished
        ''' consultarProvinciasAsync call, including failed and cancelled ones. A handler added
        ''' after the completion has been processed misses that call.
        ''' </summary>
        Public Event consultarProvinciasCompleted As consultarProvinciasCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a consultarLocalidadesPorProvinciaAsync call finishes. The event args are
        ''' built from the raw Results array, Error, Cancelled and UserState of that call.
        ''' </summary>
        Public Event consultarLocalidadesPorProvinciaCompleted As consultarLocalidadesPorProvinciaCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a consultarPuntosVentaAsync call finishes. Several calls in flight at once
        ''' each raise it separately, and UserState tells them apart.
        ''' </summary>
        Public Event consultarPuntosVentaCompleted As consultarPuntosVentaCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a consultarUltimoNroComprobantePorPtoVtaAsync call finishes. The event args
        ''' wrap the base-class results without looking at them.
        ''' </summary>
        Public Event consultarUltimoNroComprobantePorPtoVtaCompleted As consultarUltimoNroComprobantePorPtoVtaCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a consultarOperacionesAsync call finishes, on the context captured when that
        ''' call was started.
        ''' </summary>
        Public Event consultarOperacionesCompleted As consultarOperacionesCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a consultarTiposComprobanteAsync call finishes.
        ''' </summary>
        Public Event consultarTiposComprobanteCompleted As consultarTiposComprobanteCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a consultarTiposLiquidacionAsync call finishes.
        ''' </summary>
        Public Event consultarTiposLiquidacionCompleted As consultarTiposLiquidacionCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a consultarCaracteresParticipanteAsync call finishes.
        ''' </summary>
        Public Event consultarCaracteresParticipanteCompleted As consultarCaracteresParticipanteCompletedEventHandler
        
        ''' <summary>
        ''' Raised only for consultarCategoriasAsync. consultarCategoriasPorMotivo has its own event
        ''' even though the reply type is the same.
        ''' </summary>
        Public Event consultarCategoriasCompleted As consultarCategoriasCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a consultarCategoriasPorMotivoAsync call finishes.
        ''' </summary>
        Public Event consultarCategoriasPorMotivoCompleted As consultarCategoriasPorMotivoCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a consultarMotivosAsync call finishes.
        ''' </summary>
        Public Event consultarMotivosCompleted As consultarMotivosCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a consultarRazasAsync call finishes.
        ''' </summary>
        Public Event consultarRazasCompleted As consultarRazasCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a consultarCortesAsync call finishes.
        ''' </summary>
        Public Event consultarCortesCompleted As consultarCortesCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a consultarGastosAsync call finishes.
        ''' </summary>
        Public Event consultarGastosCompleted As consultarGastosCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a consultarTributosAsync call finishes.
        ''' </summary>
        Public Event consultarTributosCompleted As consultarTributosCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a generarLiquidacionAsync call finishes. This is where a caller learns
        ''' whether the settlement request succeeded, failed or was cancelled.
        ''' </summary>
        Public Event generarLiquidacionCompleted As generarLiquidacionCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a consultarLiquidacionPorNroComprobanteAsync call finishes.
        ''' </summary>
        Public Event consultarLiquidacionPorNroComprobanteCompleted As consultarLiquidacionPorNroComprobanteCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a generarAjusteAsync call finishes.
        ''' </summary>
        Public Event generarAjusteCompleted As generarAjusteCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a consultarConceptosAvicolaAsync call finishes.
        ''' </summary>
        Public Event consultarConceptosAvicolaCompleted As consultarConceptosAvicolaCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a generarLiquidacionAvicolaAsync call finishes.
        ''' </summary>
        Public Event generarLiquidacionAvicolaCompleted As generarLiquidacionAvicolaCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a consultarLiquidacionAvicolaPorNroCompAsync call finishes.
        ''' </summary>
        Public Event consultarLiquidacionAvicolaPorNroCompCompleted As consultarLiquidacionAvicolaPorNroCompCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a generarAjusteAvicolaAsync call finishes. The matching callback checks for
        ''' handlers before building the event args.
        ''' </summary>
        Public Event generarAjusteAvicolaCompleted As generarAjusteAvicolaCompletedEventHandler
        
        ''' <summary>
        ''' Bare style with no parameters sends an empty request body and no Auth, so this is the
        ''' one operation that can be called without a ticket. The reply is read from the DummyResp
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/dummy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("DummyResp", [Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")> DummyResponse
            ' New Object(-1) {} is a zero-length array (upper bound -1), matching the absence of
            ' parameters.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' A fault raises SoapException inside Invoke, so only a parsed DummyResp reaches this
            ' cast.
            Return CType(results(0),DummyResponse)
        End Function
        
        ''' <summary>
        ''' A convenience overload without a userState; it forwards to the overload below.
        ''' </summary>
        Public Overloads Sub dummyAsync()
            ' Passing Nothing means the call cannot be singled out later by a distinct object for
            ' CancelAsync or in the Completed handler.
            Me.dummyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies this pending call. CancelAsync with the same object cancels it, and
        ''' the completion then arrives with Cancelled set to True.
        ''' </summary>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' The delegate is built once and then reused for every later dummy call on this
            ' instance.
            If (Me.dummyOperationCompleted Is Nothing) Then
                ' AddressOf binds the delegate to this instance. The Is Nothing test takes no
                ' lock, so two threads starting their first call together may each build one; both
                ' point to the same method, so either delegate delivers the result.
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' InvokeAsync returns immediately. The outcome, including any network or SOAP error,
            ' is reported only through dummyCompleted.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The parameter is typed Object because SendOrPostCallback takes a single Object.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' dummyCompletedEvent is the hidden backing field VB declares for the event. Nothing
            ' means no handler is attached, and then the completion, even a failed one, is dropped
            ' without a trace.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                ' The base class always posts an InvokeCompletedEventArgs here. Its Results,
                ' Error, Cancelled and UserState are passed through unchanged.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender is Me, so one handler attached to several clients can tell which
                ' client finished. The new args object is created only when a handler exists.
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped style sends auth as an unqualified &lt;auth&gt; element inside
        ''' ConsultarProvinciasReq in the wslsp namespace, and reads &lt;respuesta&gt; from
        ''' ConsultarProvinciasResp. The parameter name is the element name, so renaming auth
        ''' changes what goes on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarProvincias", RequestElementName:="ConsultarProvinciasReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarProvinciasResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarProvincias(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarProvinciasRespuesta
            ' Invoke looks up the SOAP attributes by this string, so it must equal the VB method
            ' name exactly. Renaming the method without changing the string makes the call fail at
            ' run time.
            Dim results() As Object = Me.Invoke("consultarProvincias", New Object() {auth})
            ' Invoke throws SoapException when the service returns a fault, so this cast is
            ' reached only on a normal reply. Index 0 holds the return value.
            Return CType(results(0),ConsultarProvinciasRespuesta)
        End Function
        
        ''' <summary>
        ''' This overload passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub consultarProvinciasAsync(ByVal auth As Auth)
            ' Forwards to the two-argument overload, so both entry points share the same delegate
            ' cache and the same InvokeAsync call.
            Me.consultarProvinciasAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts consultarProvincias without blocking the calling thread. The reply arrives later
        ''' through consultarProvinciasCompleted.
        ''' </summary>
        Public Overloads Sub consultarProvinciasAsync(ByVal auth As Auth, ByVal userState As Object)
            ' On first use the field is still Nothing, so the delegate is built here. Every later
            ' call skips this branch.
            If (Me.consultarProvinciasOperationCompleted Is Nothing) Then
                ' This binds the cached callback to the private completion method below.
                Me.consultarProvinciasOperationCompleted = AddressOf Me.OnconsultarProvinciasOperationCompleted
            End If
            ' The auth object is passed as is. Changes made to it before the request is serialized
            ' may end up in the request.
            Me.InvokeAsync("consultarProvincias", New Object() {auth}, Me.consultarProvinciasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the base class posts the finished consultarProvincias call back to the
        ''' captured context.
        ''' </summary>
        Private Sub OnconsultarProvinciasOperationCompleted(ByVal arg As Object)
            ' The event fires only if a handler is attached. Otherwise a failed
            ' consultarProvincias call goes unnoticed.
            If (Not (Me.consultarProvinciasCompletedEvent) Is Nothing) Then
                ' Casting to InvokeCompletedEventArgs gives access to the Results array and status
                ' that the base class collected.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, the Results array passed on holds the reply object first. On
                ' failure, Error carries the exception instead.
                RaiseEvent consultarProvinciasCompleted(Me, New consultarProvinciasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' auth and solicitud are serialized as the unqualified elements &lt;auth&gt; and
        ''' &lt;solicitud&gt;, in this order. The object array passed to Invoke must follow the
        ''' parameter order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarLocalidadesPorProvincia", RequestElementName:="ConsultarLocalidadesPorProvinciaReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarLocalidadesPorProvinciaResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarLocalidadesPorProvincia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As ConsultarLocalidadesPorProvinciaSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarLocalidadesPorProvinciaRespuesta
            ' The array is matched to the parameters by position, not by name, so auth must stay
            ' first and solicitud second.
            Dim results() As Object = Me.Invoke("consultarLocalidadesPorProvincia", New Object() {auth, solicitud})
            ' If results(0) holds Nothing, CType returns Nothing rather than throwing. Callers
            ' should check the reply before reading it.
            Return CType(results(0),ConsultarLocalidadesPorProvinciaRespuesta)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing, keeping auth first and solicitud second as the
        ''' three-argument overload expects.
        ''' </summary>
        Public Overloads Sub consultarLocalidadesPorProvinciaAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLocalidadesPorProvinciaSolicitud)
            ' This reuses the full overload, so the delegate cache is managed in one place.
            Me.consultarLocalidadesPorProvinciaAsync(auth, solicitud, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts consultarLocalidadesPorProvincia in the background and reports through
        ''' consultarLocalidadesPorProvinciaCompleted.
        ''' </summary>
        Public Overloads Sub consultarLocalidadesPorProvinciaAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLocalidadesPorProvinciaSolicitud, ByVal userState As Object)
            ' The delegate is built only the first time, for the same reason as in the other Async
            ' methods.
            If (Me.consultarLocalidadesPorProvinciaOperationCompleted Is Nothing) Then
                ' This binds the cached callback to
                ' OnconsultarLocalidadesPorProvinciaOperationCompleted.
                Me.consultarLocalidadesPorProvinciaOperationCompleted = AddressOf Me.OnconsultarLocalidadesPorProvinciaOperationCompleted
            End If
            ' solicitud is serialized when the request is sent, not when this method is called.
            Me.InvokeAsync("consultarLocalidadesPorProvincia", New Object() {auth, solicitud}, Me.consultarLocalidadesPorProvinciaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the captured context once the consultarLocalidadesPorProvincia request has
        ''' finished or been cancelled.
        ''' </summary>
        Private Sub OnconsultarLocalidadesPorProvinciaOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing field. With no subscriber, nothing below runs and the
            ' outcome is lost.
            If (Not (Me.consultarLocalidadesPorProvinciaCompletedEvent) Is Nothing) Then
                ' The base class supplies InvokeCompletedEventArgs, which holds the results and
                ' the completion status together.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged, so the
                ' handler sees exactly what the base class recorded.
                RaiseEvent consultarLocalidadesPorProvinciaCompleted(Me, New consultarLocalidadesPorProvinciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes only auth and no solicitud. The points of sale listed in the reply
        ''' are the ones whose numbers consultarUltimoNroComprobantePorPtoVta expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarPuntosVenta", RequestElementName:="ConsultarPuntosVentaReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarPuntosVentaResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarPuntosVenta(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarPuntosVentaRespuesta
            ' SOAPAction comes from the first argument of the attribute above. Auth is wrapped
            ' inside a ConsultarPuntosVentaReq element.
            Dim results() As Object = Me.Invoke("consultarPuntosVenta", New Object() {auth})
            ' The reply type is ConsultarPuntosVentaRespuesta, taken from the respuesta element of
            ' ConsultarPuntosVentaResp.
            Return CType(results(0),ConsultarPuntosVentaRespuesta)
        End Function
        
        ''' <summary>
        ''' Forwards to the userState overload with Nothing.
        ''' </summary>
        Public Overloads Sub consultarPuntosVentaAsync(ByVal auth As Auth)
            ' This keeps a single code path into InvokeAsync for consultarPuntosVenta.
            Me.consultarPuntosVentaAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once. The reply or error is delivered through consultarPuntosVentaCompleted.
        ''' </summary>
        Public Overloads Sub consultarPuntosVentaAsync(ByVal auth As Auth, ByVal userState As Object)
            ' The field is Nothing only before the first asynchronous consultarPuntosVenta call on
            ' this instance.
            If (Me.consultarPuntosVentaOperationCompleted Is Nothing) Then
                ' This binds the cached callback to OnconsultarPuntosVentaOperationCompleted.
                Me.consultarPuntosVentaOperationCompleted = AddressOf Me.OnconsultarPuntosVentaOperationCompleted
            End If
            ' The single-element array matches the single auth parameter of the blocking method.
            Me.InvokeAsync("consultarPuntosVenta", New Object() {auth}, Me.consultarPuntosVentaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarPuntosVenta.
        ''' </summary>
        Private Sub OnconsultarPuntosVentaOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the completion is dropped here.
            If (Not (Me.consultarPuntosVentaCompletedEvent) Is Nothing) Then
                ' The cast holds because the base class hands InvokeAsync callbacks an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This raises consultarPuntosVentaCompleted with the call's original UserState.
                RaiseEvent consultarPuntosVentaCompleted(Me, New consultarPuntosVentaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation name spells out UltimoNroComprobante, while the request and reply types
        ''' abbreviate it to UltNro. The string given to Invoke must follow the method name, not the
        ''' type names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarUltimoNroComprobantePorPtoVta", RequestElementName:="ConsultarUltimoNroComprobantePorPtoVtaReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarUltimoNroComprobantePorPtoVtaResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarUltimoNroComprobantePorPtoVta(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As ConsultarUltNroComprobantePorPtoVtaSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarUltNroComprobantePorPtoVtaRespuesta
            ' auth goes first and solicitud second, as declared.
            Dim results() As Object = Me.Invoke("consultarUltimoNroComprobantePorPtoVta", New Object() {auth, solicitud})
            ' The reply type is ConsultarUltNroComprobantePorPtoVtaRespuesta. A Nothing result
            ' passes through CType as Nothing.
            Return CType(results(0),ConsultarUltNroComprobantePorPtoVtaRespuesta)
        End Function
        
        ''' <summary>
        ''' This overload passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub consultarUltimoNroComprobantePorPtoVtaAsync(ByVal auth As Auth, ByVal solicitud As ConsultarUltNroComprobantePorPtoVtaSolicitud)
            ' Forwards with userState Nothing, leaving auth and solicitud in their declared order.
            Me.consultarUltimoNroComprobantePorPtoVtaAsync(auth, solicitud, Nothing)
        End Sub
        
        ''' <summary>
        ''' The full asynchronous overload for consultarUltimoNroComprobantePorPtoVta.
        ''' </summary>
        Public Overloads Sub consultarUltimoNroComprobantePorPtoVtaAsync(ByVal auth As Auth, ByVal solicitud As ConsultarUltNroComprobantePorPtoVtaSolicitud, ByVal userState As Object)
            ' The delegate is created the first time and reused on later calls.
            If (Me.consultarUltimoNroComprobantePorPtoVtaOperationCompleted Is Nothing) Then
                ' This binds the cached callback to
                ' OnconsultarUltimoNroComprobantePorPtoVtaOperationCompleted.
                Me.consultarUltimoNroComprobantePorPtoVtaOperationCompleted = AddressOf Me.OnconsultarUltimoNroComprobantePorPtoVtaOperationCompleted
            End If
            ' The call returns at once. The number arrives through
            ' consultarUltimoNroComprobantePorPtoVtaCompleted, or not at all if no handler is
            ' attached.
            Me.InvokeAsync("consultarUltimoNroComprobantePorPtoVta", New Object() {auth, solicitud}, Me.consultarUltimoNroComprobantePorPtoVtaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the background consultarUltimoNroComprobantePorPtoVta request completes.
        ''' </summary>
        Private Sub OnconsultarUltimoNroComprobantePorPtoVtaOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the completion ends here.
            If (Not (Me.consultarUltimoNroComprobantePorPtoVtaCompletedEvent) Is Nothing) Then
                ' This unpacks the base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This raises the event with the original UserState, so the caller can match the
                ' result to the request that asked for it.
                RaiseEvent consultarUltimoNroComprobantePorPtoVtaCompleted(Me, New consultarUltimoNroComprobantePorPtoVtaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' consultarOperaciones takes only auth. Its request is ConsultarOperacionesReq and its
        ''' reply is ConsultarOperacionesResp, both in the wslsp namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarOperaciones", RequestElementName:="ConsultarOperacionesReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarOperacionesResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarOperaciones(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarOperacionesRespuesta
            ' The single-element array carries auth.
            Dim results() As Object = Me.Invoke("consultarOperaciones", New Object() {auth})
            ' This returns the ConsultarOperacionesRespuesta deserialized from the respuesta
            ' element.
            Return CType(results(0),ConsultarOperacionesRespuesta)
        End Function
        
        ''' <summary>
        ''' Forwards to the userState overload with Nothing.
        ''' </summary>
        Public Overloads Sub consultarOperacionesAsync(ByVal auth As Auth)
            ' This keeps the delegate cache logic in one place.
            Me.consultarOperacionesAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts consultarOperaciones without blocking.
        ''' </summary>
        Public Overloads Sub consultarOperacionesAsync(ByVal auth As Auth, ByVal userState As Object)
            ' Lazy creation of the callback delegate.
            If (Me.consultarOperacionesOperationCompleted Is Nothing) Then
                ' This binds the cached callback to OnconsultarOperacionesOperationCompleted.
                Me.consultarOperacionesOperationCompleted = AddressOf Me.OnconsultarOperacionesOperationCompleted
            End If
            ' Reports through consultarOperacionesCompleted when done.
            Me.InvokeAsync("consultarOperaciones", New Object() {auth}, Me.consultarOperacionesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarOperaciones.
        ''' </summary>
        Private Sub OnconsultarOperacionesOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the result is discarded.
            If (Not (Me.consultarOperacionesCompletedEvent) Is Nothing) Then
                ' Base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This raises consultarOperacionesCompleted with the data passed through
                ' unchanged.
                RaiseEvent consultarOperacionesCompleted(Me, New consultarOperacionesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' consultarTiposComprobante takes only auth and returns ConsultarTiposComprobanteRespuesta
        ''' from the respuesta element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarTiposComprobante", RequestElementName:="ConsultarTiposComprobanteReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarTiposComprobanteResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposComprobante(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposComprobanteRespuesta
            ' The SOAPAction sent is the first attribute argument; the request body is a
            ' ConsultarTiposComprobanteReq wrapping auth.
            Dim results() As Object = Me.Invoke("consultarTiposComprobante", New Object() {auth})
            ' A Nothing result comes back as Nothing, with no exception.
            Return CType(results(0),ConsultarTiposComprobanteRespuesta)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub consultarTiposComprobanteAsync(ByVal auth As Auth)
            ' This reuses the full overload.
            Me.consultarTiposComprobanteAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts consultarTiposComprobante in the background.
        ''' </summary>
        Public Overloads Sub consultarTiposComprobanteAsync(ByVal auth As Auth, ByVal userState As Object)
            ' The delegate is built once per instance.
            If (Me.consultarTiposComprobanteOperationCompleted Is Nothing) Then
                ' This binds the cached callback to OnconsultarTiposComprobanteOperationCompleted.
                Me.consultarTiposComprobanteOperationCompleted = AddressOf Me.OnconsultarTiposComprobanteOperationCompleted
            End If
            ' The outcome is delivered only through consultarTiposComprobanteCompleted.
            Me.InvokeAsync("consultarTiposComprobante", New Object() {auth}, Me.consultarTiposComprobanteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarTiposComprobante.
        ''' </summary>
        Private Sub OnconsultarTiposComprobanteOperationCompleted(ByVal arg As Object)
            ' Checks for subscribers before doing any work.
            If (Not (Me.consultarTiposComprobanteCompletedEvent) Is Nothing) Then
                ' Base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This raises consultarTiposComprobanteCompleted.
                RaiseEvent consultarTiposComprobanteCompleted(Me, New consultarTiposComprobanteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' consultarTiposLiquidacion takes only auth and returns
        ''' ConsultarTiposLiquidacionRespuesta.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarTiposLiquidacion", RequestElementName:="ConsultarTiposLiquidacionReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarTiposLiquidacionResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposLiquidacion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposLiquidacionRespuesta
            ' Auth is wrapped in ConsultarTiposLiquidacionReq.
            Dim results() As Object = Me.Invoke("consultarTiposLiquidacion", New Object() {auth})
            ' This casts the first result item to the declared reply type.
            Return CType(results(0),ConsultarTiposLiquidacionRespuesta)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub consultarTiposLiquidacionAsync(ByVal auth As Auth)
            ' This reuses the full overload.
            Me.consultarTiposLiquidacionAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts consultarTiposLiquidacion in the background.
        ''' </summary>
        Public Overloads Sub consultarTiposLiquidacionAsync(ByVal auth As Auth, ByVal userState As Object)
            ' Lazy creation of the callback delegate.
            If (Me.consultarTiposLiquidacionOperationCompleted Is Nothing) Then
                ' This binds the cached callback to OnconsultarTiposLiquidacionOperationCompleted.
                Me.consultarTiposLiquidacionOperationCompleted = AddressOf Me.OnconsultarTiposLiquidacionOperationCompleted
            End If
            ' Reports through consultarTiposLiquidacionCompleted.
            Me.InvokeAsync("consultarTiposLiquidacion", New Object() {auth}, Me.consultarTiposLiquidacionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarTiposLiquidacion.
        ''' </summary>
        Private Sub OnconsultarTiposLiquidacionOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the result is dropped.
            If (Not (Me.consultarTiposLiquidacionCompletedEvent) Is Nothing) Then
                ' Base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This raises consultarTiposLiquidacionCompleted.
                RaiseEvent consultarTiposLiquidacionCompleted(Me, New consultarTiposLiquidacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' consultarCaracteresParticipante takes only auth and returns
        ''' ConsultarCaracteresParticipanteRespuesta.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarCaracteresParticipante", RequestElementName:="ConsultarCaracteresParticipanteReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarCaracteresParticipanteResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCaracteresParticipante(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCaracteresParticipanteRespuesta
            ' Auth is wrapped in ConsultarCaracteresParticipanteReq.
            Dim results() As Object = Me.Invoke("consultarCaracteresParticipante", New Object() {auth})
            ' A service fault never reaches this cast, because Invoke throws first.
            Return CType(results(0),ConsultarCaracteresParticipanteRespuesta)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub consultarCaracteresParticipanteAsync(ByVal auth As Auth)
            ' This reuses the full overload.
            Me.consultarCaracteresParticipanteAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts consultarCaracteresParticipante in the background.
        ''' </summary>
        Public Overloads Sub consultarCaracteresParticipanteAsync(ByVal auth As Auth, ByVal userState As Object)
            ' The delegate is built on first use.
            If (Me.consultarCaracteresParticipanteOperationCompleted Is Nothing) Then
                ' This binds the cached callback to
                ' OnconsultarCaracteresParticipanteOperationCompleted.
                Me.consultarCaracteresParticipanteOperationCompleted = AddressOf Me.OnconsultarCaracteresParticipanteOperationCompleted
            End If
            ' Reports through consultarCaracteresParticipanteCompleted.
            Me.InvokeAsync("consultarCaracteresParticipante", New Object() {auth}, Me.consultarCaracteresParticipanteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarCaracteresParticipante.
        ''' </summary>
        Private Sub OnconsultarCaracteresParticipanteOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the result is dropped.
            If (Not (Me.consultarCaracteresParticipanteCompletedEvent) Is Nothing) Then
                ' Base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This raises consultarCaracteresParticipanteCompleted.
                RaiseEvent consultarCaracteresParticipanteCompleted(Me, New consultarCaracteresParticipanteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' consultarCategorias takes only auth. Its reply type, ConsultarCategoriasRespuesta, is
        ''' also the reply type of consultarCategoriasPorMotivo.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarCategorias", RequestElementName:="ConsultarCategoriasReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarCategoriasResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCategorias(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCategoriasRespuesta
            ' Auth is wrapped in ConsultarCategoriasReq.
            Dim results() As Object = Me.Invoke("consultarCategorias", New Object() {auth})
            ' This casts to the shared ConsultarCategoriasRespuesta type.
            Return CType(results(0),ConsultarCategoriasRespuesta)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub consultarCategoriasAsync(ByVal auth As Auth)
            ' This reuses the full overload.
            Me.consultarCategoriasAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts consultarCategorias in the background.
        ''' </summary>
        Public Overloads Sub consultarCategoriasAsync(ByVal auth As Auth, ByVal userState As Object)
            ' The delegate is built on first use.
            If (Me.consultarCategoriasOperationCompleted Is Nothing) Then
                ' This binds the cached callback to OnconsultarCategoriasOperationCompleted.
                Me.consultarCategoriasOperationCompleted = AddressOf Me.OnconsultarCategoriasOperationCompleted
            End If
            ' Reports through consultarCategoriasCompleted only, not through the PorMotivo event.
            Me.InvokeAsync("consultarCategorias", New Object() {auth}, Me.consultarCategoriasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarCategorias.
        ''' </summary>
        Private Sub OnconsultarCategoriasOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the result is dropped.
            If (Not (Me.consultarCategoriasCompletedEvent) Is Nothing) Then
                ' Base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This raises consultarCategoriasCompleted.
                RaiseEvent consultarCategoriasCompleted(Me, New consultarCategoriasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This shares its reply type with consultarCategorias; only the request element and the
        ''' added solicitud differ. Code reading either reply can handle both alike.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarCategoriasPorMotivo", RequestElementName:="ConsultarCategoriasPorMotivoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarCategoriasPorMotivoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCategoriasPorMotivo(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As ConsultarCategoriasPorMotivoSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCategoriasRespuesta
            ' The same positional rule applies: auth first, then solicitud.
            Dim results() As Object = Me.Invoke("consultarCategoriasPorMotivo", New Object() {auth, solicitud})
            ' The same reply type as consultarCategorias, read here from inside
            ' ConsultarCategoriasPorMotivoResp.
            Return CType(results(0),ConsultarCategoriasRespuesta)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing, keeping auth and solicitud in order.
        ''' </summary>
        Public Overloads Sub consultarCategoriasPorMotivoAsync(ByVal auth As Auth, ByVal solicitud As ConsultarCategoriasPorMotivoSolicitud)
            ' This reuses the full overload.
            Me.consultarCategoriasPorMotivoAsync(auth, solicitud, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts consultarCategoriasPorMotivo in the background.
        ''' </summary>
        Public Overloads Sub consultarCategoriasPorMotivoAsync(ByVal auth As Auth, ByVal solicitud As ConsultarCategoriasPorMotivoSolicitud, ByVal userState As Object)
            ' The delegate is built on first use.
            If (Me.consultarCategoriasPorMotivoOperationCompleted Is Nothing) Then
                ' This binds the cached callback to
                ' OnconsultarCategoriasPorMotivoOperationCompleted.
                Me.consultarCategoriasPorMotivoOperationCompleted = AddressOf Me.OnconsultarCategoriasPorMotivoOperationCompleted
            End If
            ' Two parameters travel in declared order; the reply arrives through
            ' consultarCategoriasPorMotivoCompleted.
            Me.InvokeAsync("consultarCategoriasPorMotivo", New Object() {auth, solicitud}, Me.consultarCategoriasPorMotivoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarCategoriasPorMotivo.
        ''' </summary>
        Private Sub OnconsultarCategoriasPorMotivoOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the result is dropped.
            If (Not (Me.consultarCategoriasPorMotivoCompletedEvent) Is Nothing) Then
                ' Base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This raises consultarCategoriasPorMotivoCompleted.
                RaiseEvent consultarCategoriasPorMotivoCompleted(Me, New consultarCategoriasPorMotivoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' consultarMotivos takes only auth and returns ConsultarMotivosRespuesta.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarMotivos", RequestElementName:="ConsultarMotivosReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarMotivosResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarMotivos(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarMotivosRespuesta
            ' Auth is wrapped in ConsultarMotivosReq.
            Dim results() As Object = Me.Invoke("consultarMotivos", New Object() {auth})
            ' This casts the first result item to ConsultarMotivosRespuesta.
            Return CType(results(0),ConsultarMotivosRespuesta)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub consultarMotivosAsync(ByVal auth As Auth)
            ' This reuses the full overload.
            Me.consultarMotivosAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts consultarMotivos in the background.
        ''' </summary>
        Public Overloads Sub consultarMotivosAsync(ByVal auth As Auth, ByVal userState As Object)
            ' The delegate is built on first use.
            If (Me.consultarMotivosOperationCompleted Is Nothing) Then
                ' This binds the cached callback to OnconsultarMotivosOperationCompleted.
                Me.consultarMotivosOperationCompleted = AddressOf Me.OnconsultarMotivosOperationCompleted
            End If
            ' Reports through consultarMotivosCompleted.
            Me.InvokeAsync("consultarMotivos", New Object() {auth}, Me.consultarMotivosOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarMotivos.
        ''' </summary>
        Private Sub OnconsultarMotivosOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the result is dropped.
            If (Not (Me.consultarMotivosCompletedEvent) Is Nothing) Then
                ' Base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This raises consultarMotivosCompleted.
                RaiseEvent consultarMotivosCompleted(Me, New consultarMotivosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' consultarRazas takes only auth and returns ConsultarRazasRespuesta.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarRazas", RequestElementName:="ConsultarRazasReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarRazasResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRazas(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRazasRespuesta
            ' Auth is wrapped in ConsultarRazasReq.
            Dim results() As Object = Me.Invoke("consultarRazas", New Object() {auth})
            ' This casts the first result item to ConsultarRazasRespuesta.
            Return CType(results(0),ConsultarRazasRespuesta)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub consultarRazasAsync(ByVal auth As Auth)
            ' This reuses the full overload.
            Me.consultarRazasAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts consultarRazas in the background.
        ''' </summary>
        Public Overloads Sub consultarRazasAsync(ByVal auth As Auth, ByVal userState As Object)
            ' The delegate is built on first use.
            If (Me.consultarRazasOperationCompleted Is Nothing) Then
                ' This binds the cached callback to OnconsultarRazasOperationCompleted.
                Me.consultarRazasOperationCompleted = AddressOf Me.OnconsultarRazasOperationCompleted
            End If
            ' Reports through consultarRazasCompleted.
            Me.InvokeAsync("consultarRazas", New Object() {auth}, Me.consultarRazasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarRazas.
        ''' </summary>
        Private Sub OnconsultarRazasOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the result is dropped.
            If (Not (Me.consultarRazasCompletedEvent) Is Nothing) Then
                ' Base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This raises consultarRazasCompleted.
                RaiseEvent consultarRazasCompleted(Me, New consultarRazasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' consultarCortes takes only auth and returns ConsultarCortesRespuesta.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarCortes", RequestElementName:="ConsultarCortesReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarCortesResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCortes(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCortesRespuesta
            ' Auth is wrapped in ConsultarCortesReq.
            Dim results() As Object = Me.Invoke("consultarCortes", New Object() {auth})
            ' This casts the first result item to ConsultarCortesRespuesta.
            Return CType(results(0),ConsultarCortesRespuesta)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub consultarCortesAsync(ByVal auth As Auth)
            ' This reuses the full overload.
            Me.consultarCortesAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts consultarCortes in the background.
        ''' </summary>
        Public Overloads Sub consultarCortesAsync(ByVal auth As Auth, ByVal userState As Object)
            ' The delegate is built on first use.
            If (Me.consultarCortesOperationCompleted Is Nothing) Then
                ' This binds the cached callback to OnconsultarCortesOperationCompleted.
                Me.consultarCortesOperationCompleted = AddressOf Me.OnconsultarCortesOperationCompleted
            End If
            ' Reports through consultarCortesCompleted.
            Me.InvokeAsync("consultarCortes", New Object() {auth}, Me.consultarCortesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarCortes.
        ''' </summary>
        Private Sub OnconsultarCortesOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the result is dropped.
            If (Not (Me.consultarCortesCompletedEvent) Is Nothing) Then
                ' Base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This raises consultarCortesCompleted.
                RaiseEvent consultarCortesCompleted(Me, New consultarCortesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' consultarGastos takes only auth and returns ConsultarGastosRespuesta.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarGastos", RequestElementName:="ConsultarGastosReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarGastosResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarGastos(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarGastosRespuesta
            ' Auth is wrapped in ConsultarGastosReq.
            Dim results() As Object = Me.Invoke("consultarGastos", New Object() {auth})
            ' This casts the first result item to ConsultarGastosRespuesta.
            Return CType(results(0),ConsultarGastosRespuesta)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub consultarGastosAsync(ByVal auth As Auth)
            ' This reuses the full overload.
            Me.consultarGastosAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts consultarGastos in the background.
        ''' </summary>
        Public Overloads Sub consultarGastosAsync(ByVal auth As Auth, ByVal userState As Object)
            ' The delegate is built on first use.
            If (Me.consultarGastosOperationCompleted Is Nothing) Then
                ' This binds the cached callback to OnconsultarGastosOperationCompleted.
                Me.consultarGastosOperationCompleted = AddressOf Me.OnconsultarGastosOperationCompleted
            End If
            ' Reports through consultarGastosCompleted.
            Me.InvokeAsync("consultarGastos", New Object() {auth}, Me.consultarGastosOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarGastos.
        ''' </summary>
        Private Sub OnconsultarGastosOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the result is dropped.
            If (Not (Me.consultarGastosCompletedEvent) Is Nothing) Then
                ' Base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This raises consultarGastosCompleted.
                RaiseEvent consultarGastosCompleted(Me, New consultarGastosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' consultarTributos takes only auth and returns ConsultarTributosRespuesta.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarTributos", RequestElementName:="ConsultarTributosReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarTributosResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTributos(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTributosRespuesta
            ' Auth is wrapped in ConsultarTributosReq.
            Dim results() As Object = Me.Invoke("consultarTributos", New Object() {auth})
            ' This casts the first result item to ConsultarTributosRespuesta.
            Return CType(results(0),ConsultarTributosRespuesta)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub consultarTributosAsync(ByVal auth As Auth)
            ' This reuses the full overload.
            Me.consultarTributosAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts consultarTributos in the background.
        ''' </summary>
        Public Overloads Sub consultarTributosAsync(ByVal auth As Auth, ByVal userState As Object)
            ' The delegate is built on first use.
            If (Me.consultarTributosOperationCompleted Is Nothing) Then
                ' This binds the cached callback to OnconsultarTributosOperationCompleted.
                Me.consultarTributosOperationCompleted = AddressOf Me.OnconsultarTributosOperationCompleted
            End If
            ' Reports through consultarTributosCompleted.
            Me.InvokeAsync("consultarTributos", New Object() {auth}, Me.consultarTributosOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarTributos.
        ''' </summary>
        Private Sub OnconsultarTributosOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the result is dropped.
            If (Not (Me.consultarTributosCompletedEvent) Is Nothing) Then
                ' Base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This raises consultarTributosCompleted.
                RaiseEvent consultarTributosCompleted(Me, New consultarTributosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' generarLiquidacion, consultarLiquidacionPorNroComprobante and generarAjuste all return
        ''' LiquidacionDetalleRespuesta. Their replies can therefore be processed by one routine.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/generarLiquidacion", RequestElementName:="GenerarLiquidacionReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="GenerarLiquidacionResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarLiquidacion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As GenerarLiquidacionSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LiquidacionDetalleRespuesta
            ' A fault from the service surfaces as SoapException thrown here. No reply object is
            ' returned in that case.
            Dim results() As Object = Me.Invoke("generarLiquidacion", New Object() {auth, solicitud})
            ' Casts to LiquidacionDetalleRespuesta, the reply type shared with
            ' consultarLiquidacionPorNroComprobante and generarAjuste.
            Return CType(results(0),LiquidacionDetalleRespuesta)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing. A caller that needs to cancel or tell this settlement
        ''' apart should use the overload with userState instead.
        ''' </summary>
        Public Overloads Sub generarLiquidacionAsync(ByVal auth As Auth, ByVal solicitud As GenerarLiquidacionSolicitud)
            ' This reuses the full overload.
            Me.generarLiquidacionAsync(auth, solicitud, Nothing)
        End Sub
        
        ''' <summary>
        ''' The outcome of an asynchronous settlement is known only from the Completed event's Error
        ''' and Cancelled values. Without a handler, a failure cannot be observed.
        ''' </summary>
        Public Overloads Sub generarLiquidacionAsync(ByVal auth As Auth, ByVal solicitud As GenerarLiquidacionSolicitud, ByVal userState As Object)
            ' The delegate is built on first use.
            If (Me.generarLiquidacionOperationCompleted Is Nothing) Then
                ' This binds the cached callback to OngenerarLiquidacionOperationCompleted.
                Me.generarLiquidacionOperationCompleted = AddressOf Me.OngenerarLiquidacionOperationCompleted
            End If
            ' auth and solicitud are passed in the same order as in the blocking call.
            Me.InvokeAsync("generarLiquidacion", New Object() {auth, solicitud}, Me.generarLiquidacionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for generarLiquidacion.
        ''' </summary>
        Private Sub OngenerarLiquidacionOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the settlement result is dropped here.
            If (Not (Me.generarLiquidacionCompletedEvent) Is Nothing) Then
                ' Base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, the reply object is the first item of the Results array passed on;
                ' on failure, Error is set instead.
                RaiseEvent generarLiquidacionCompleted(Me, New generarLiquidacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request type is also used by consultarLiquidacionAvicolaPorNroComp. The reply type
        ''' tells the two apart.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarLiquidacionPorNroComprobante", RequestElementName:="ConsultarLiquidacionPorNroComprobanteReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarLiquidacionPorNroComprobanteResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarLiquidacionPorNroComprobante(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As ConsultarLiquidacionPorNroComprobanteSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LiquidacionDetalleRespuesta
            ' The request is ConsultarLiquidacionPorNroComprobanteReq, holding auth and then
            ' solicitud.
            Dim results() As Object = Me.Invoke("consultarLiquidacionPorNroComprobante", New Object() {auth, solicitud})
            ' This casts to LiquidacionDetalleRespuesta, the same type generarLiquidacion returns.
            Return CType(results(0),LiquidacionDetalleRespuesta)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub consultarLiquidacionPorNroComprobanteAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLiquidacionPorNroComprobanteSolicitud)
            ' This reuses the full overload.
            Me.consultarLiquidacionPorNroComprobanteAsync(auth, solicitud, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts consultarLiquidacionPorNroComprobante in the background.
        ''' </summary>
        Public Overloads Sub consultarLiquidacionPorNroComprobanteAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLiquidacionPorNroComprobanteSolicitud, ByVal userState As Object)
            ' The delegate is built on first use.
            If (Me.consultarLiquidacionPorNroComprobanteOperationCompleted Is Nothing) Then
                ' This binds the cached callback to
                ' OnconsultarLiquidacionPorNroComprobanteOperationCompleted.
                Me.consultarLiquidacionPorNroComprobanteOperationCompleted = AddressOf Me.OnconsultarLiquidacionPorNroComprobanteOperationCompleted
            End If
            ' Reports through consultarLiquidacionPorNroComprobanteCompleted.
            Me.InvokeAsync("consultarLiquidacionPorNroComprobante", New Object() {auth, solicitud}, Me.consultarLiquidacionPorNroComprobanteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarLiquidacionPorNroComprobante.
        ''' </summary>
        Private Sub OnconsultarLiquidacionPorNroComprobanteOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the result is dropped.
            If (Not (Me.consultarLiquidacionPorNroComprobanteCompletedEvent) Is Nothing) Then
                ' Base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This raises consultarLiquidacionPorNroComprobanteCompleted.
                RaiseEvent consultarLiquidacionPorNroComprobanteCompleted(Me, New consultarLiquidacionPorNroComprobanteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The reply has the same type as the one generarLiquidacion returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/generarAjuste", RequestElementName:="GenerarAjusteReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="GenerarAjusteResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarAjuste(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As GenerarAjusteSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LiquidacionDetalleRespuesta
            ' Sends GenerarAjusteReq with auth first and solicitud second. A fault surfaces as an
            ' exception thrown from Invoke.
            Dim results() As Object = Me.Invoke("generarAjuste", New Object() {auth, solicitud})
            ' This casts to LiquidacionDetalleRespuesta.
            Return CType(results(0),LiquidacionDetalleRespuesta)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub generarAjusteAsync(ByVal auth As Auth, ByVal solicitud As GenerarAjusteSolicitud)
            ' This reuses the full overload.
            Me.generarAjusteAsync(auth, solicitud, Nothing)
        End Sub
        
        ''' <summary>
        ''' This behaves like generarLiquidacionAsync: the outcome is reported only through the
        ''' Completed event.
        ''' </summary>
        Public Overloads Sub generarAjusteAsync(ByVal auth As Auth, ByVal solicitud As GenerarAjusteSolicitud, ByVal userState As Object)
            ' The delegate is built on first use.
            If (Me.generarAjusteOperationCompleted Is Nothing) Then
                ' This binds the cached callback to OngenerarAjusteOperationCompleted.
                Me.generarAjusteOperationCompleted = AddressOf Me.OngenerarAjusteOperationCompleted
            End If
            ' The two parameters travel in declared order.
            Me.InvokeAsync("generarAjuste", New Object() {auth, solicitud}, Me.generarAjusteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for generarAjuste.
        ''' </summary>
        Private Sub OngenerarAjusteOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the result is dropped.
            If (Not (Me.generarAjusteCompletedEvent) Is Nothing) Then
                ' Base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This raises generarAjusteCompleted.
                RaiseEvent generarAjusteCompleted(Me, New generarAjusteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This takes only auth, and lists the concepts used by the poultry settlement operations
        ''' below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarConceptosAvicola", RequestElementName:="ConsultarConceptosAvicolaReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarConceptosAvicolaResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarConceptosAvicola(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarConceptosAvicolaRespuesta
            ' Auth is wrapped in ConsultarConceptosAvicolaReq.
            Dim results() As Object = Me.Invoke("consultarConceptosAvicola", New Object() {auth})
            ' This casts to ConsultarConceptosAvicolaRespuesta.
            Return CType(results(0),ConsultarConceptosAvicolaRespuesta)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub consultarConceptosAvicolaAsync(ByVal auth As Auth)
            ' This reuses the full overload.
            Me.consultarConceptosAvicolaAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts consultarConceptosAvicola in the background.
        ''' </summary>
        Public Overloads Sub consultarConceptosAvicolaAsync(ByVal auth As Auth, ByVal userState As Object)
            ' The delegate is built on first use.
            If (Me.consultarConceptosAvicolaOperationCompleted Is Nothing) Then
                ' This binds the cached callback to OnconsultarConceptosAvicolaOperationCompleted.
                Me.consultarConceptosAvicolaOperationCompleted = AddressOf Me.OnconsultarConceptosAvicolaOperationCompleted
            End If
            ' Reports through consultarConceptosAvicolaCompleted.
            Me.InvokeAsync("consultarConceptosAvicola", New Object() {auth}, Me.consultarConceptosAvicolaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarConceptosAvicola.
        ''' </summary>
        Private Sub OnconsultarConceptosAvicolaOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the result is dropped.
            If (Not (Me.consultarConceptosAvicolaCompletedEvent) Is Nothing) Then
                ' Base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This raises consultarConceptosAvicolaCompleted.
                RaiseEvent consultarConceptosAvicolaCompleted(Me, New consultarConceptosAvicolaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Poultry operations return LiquidacionAvicolaDetalleRespuesta, not
        ''' LiquidacionDetalleRespuesta. The two families cannot share a reply handler.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/generarLiquidacionAvicola", RequestElementName:="GenerarLiquidacionAvicolaReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="GenerarLiquidacionAvicolaResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarLiquidacionAvicola(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As GenerarLiquidacionAvicolaSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LiquidacionAvicolaDetalleRespuesta
            ' Sends GenerarLiquidacionAvicolaReq with auth and then solicitud.
            Dim results() As Object = Me.Invoke("generarLiquidacionAvicola", New Object() {auth, solicitud})
            ' This casts to LiquidacionAvicolaDetalleRespuesta. A Nothing result passes through as
            ' Nothing.
            Return CType(results(0),LiquidacionAvicolaDetalleRespuesta)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub generarLiquidacionAvicolaAsync(ByVal auth As Auth, ByVal solicitud As GenerarLiquidacionAvicolaSolicitud)
            ' This reuses the full overload.
            Me.generarLiquidacionAvicolaAsync(auth, solicitud, Nothing)
        End Sub
        
        ''' <summary>
        ''' This behaves like generarLiquidacionAsync: the outcome is reported only through the
        ''' Completed event.
        ''' </summary>
        Public Overloads Sub generarLiquidacionAvicolaAsync(ByVal auth As Auth, ByVal solicitud As GenerarLiquidacionAvicolaSolicitud, ByVal userState As Object)
            ' The delegate is built on first use.
            If (Me.generarLiquidacionAvicolaOperationCompleted Is Nothing) Then
                ' This binds the cached callback to OngenerarLiquidacionAvicolaOperationCompleted.
                Me.generarLiquidacionAvicolaOperationCompleted = AddressOf Me.OngenerarLiquidacionAvicolaOperationCompleted
            End If
            ' The two parameters travel in declared order.
            Me.InvokeAsync("generarLiquidacionAvicola", New Object() {auth, solicitud}, Me.generarLiquidacionAvicolaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for generarLiquidacionAvicola.
        ''' </summary>
        Private Sub OngenerarLiquidacionAvicolaOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the result is dropped.
            If (Not (Me.generarLiquidacionAvicolaCompletedEvent) Is Nothing) Then
                ' Base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This raises generarLiquidacionAvicolaCompleted.
                RaiseEvent generarLiquidacionAvicolaCompleted(Me, New generarLiquidacionAvicolaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request is the same ConsultarLiquidacionPorNroComprobanteSolicitud used by
        ''' consultarLiquidacionPorNroComprobante. Only the operation name decides which reply type
        ''' comes back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/consultarLiquidacionAvicolaPorNroComp", RequestElementName:="ConsultarLiquidacionAvicolaPorNroCompReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="ConsultarLiquidacionAvicolaPorNroCompResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarLiquidacionAvicolaPorNroComp(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As ConsultarLiquidacionPorNroComprobanteSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LiquidacionAvicolaDetalleRespuesta
            ' The wrapper element is ConsultarLiquidacionAvicolaPorNroCompReq. The shared
            ' solicitud sits inside it, after auth.
            Dim results() As Object = Me.Invoke("consultarLiquidacionAvicolaPorNroComp", New Object() {auth, solicitud})
            ' This casts to LiquidacionAvicolaDetalleRespuesta.
            Return CType(results(0),LiquidacionAvicolaDetalleRespuesta)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub consultarLiquidacionAvicolaPorNroCompAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLiquidacionPorNroComprobanteSolicitud)
            ' This reuses the full overload.
            Me.consultarLiquidacionAvicolaPorNroCompAsync(auth, solicitud, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts consultarLiquidacionAvicolaPorNroComp in the background.
        ''' </summary>
        Public Overloads Sub consultarLiquidacionAvicolaPorNroCompAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLiquidacionPorNroComprobanteSolicitud, ByVal userState As Object)
            ' The delegate is built on first use.
            If (Me.consultarLiquidacionAvicolaPorNroCompOperationCompleted Is Nothing) Then
                ' This binds the cached callback to
                ' OnconsultarLiquidacionAvicolaPorNroCompOperationCompleted.
                Me.consultarLiquidacionAvicolaPorNroCompOperationCompleted = AddressOf Me.OnconsultarLiquidacionAvicolaPorNroCompOperationCompleted
            End If
            ' Reports through consultarLiquidacionAvicolaPorNroCompCompleted.
            Me.InvokeAsync("consultarLiquidacionAvicolaPorNroComp", New Object() {auth, solicitud}, Me.consultarLiquidacionAvicolaPorNroCompOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarLiquidacionAvicolaPorNroComp.
        ''' </summary>
        Private Sub OnconsultarLiquidacionAvicolaPorNroCompOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the result is dropped.
            If (Not (Me.consultarLiquidacionAvicolaPorNroCompCompletedEvent) Is Nothing) Then
                ' Base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This raises consultarLiquidacionAvicolaPorNroCompCompleted.
                RaiseEvent consultarLiquidacionAvicolaPorNroCompCompleted(Me, New consultarLiquidacionAvicolaPorNroCompCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This reply has the same type as the one generarLiquidacionAvicola returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslsp/generarAjusteAvicola", RequestElementName:="GenerarAjusteAvicolaReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", ResponseElementName:="GenerarAjusteAvicolaResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslsp/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarAjusteAvicola(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As GenerarAjusteAvicolaSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LiquidacionAvicolaDetalleRespuesta
            ' Sends GenerarAjusteAvicolaReq with auth and then solicitud.
            Dim results() As Object = Me.Invoke("generarAjusteAvicola", New Object() {auth, solicitud})
            ' This casts to LiquidacionAvicolaDetalleRespuesta.
            Return CType(results(0),LiquidacionAvicolaDetalleRespuesta)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub generarAjusteAvicolaAsync(ByVal auth As Auth, ByVal solicitud As GenerarAjusteAvicolaSolicitud)
            ' This reuses the full overload.
            Me.generarAjusteAvicolaAsync(auth, solicitud, Nothing)
        End Sub
        
        ''' <summary>
        ''' This behaves like generarLiquidacionAsync: the outcome is reported only through the
        ''' Completed event.
        ''' </summary>
        Public Overloads Sub generarAjusteAvicolaAsync(ByVal auth As Auth, ByVal solicitud As GenerarAjusteAvicolaSolicitud, ByVal userState As Object)
            ' The delegate is built on first use.
            If (Me.generarAjusteAvicolaOperationCompleted Is Nothing) Then
                ' This binds the cached callback to OngenerarAjusteAvicolaOperationCompleted.
                Me.generarAjusteAvicolaOperationCompleted = AddressOf Me.OngenerarAjusteAvicolaOperationCompleted
            End If
            ' The two parameters travel in declared order.
            Me.InvokeAsync("generarAjusteAvicola", New Object() {auth, solicitud}, Me.generarAjusteAvicolaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for generarAjusteAvicola.
        ''' </summary>
        Private Sub OngenerarAjusteAvicolaOperationCompleted(ByVal arg As Object)
            ' The event fires only when a handler is attached. Without one, the reply or the error
            ' of the adjustment is discarded.
            If (Not (Me.generarAjusteAvicolaCompletedEvent) Is Nothing) Then
                ' Base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This raises generarAjusteAvicolaCompleted with the original UserState.
                RaiseEvent generarAjusteAvicolaCompleted(Me, New generarAjusteAvicolaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base CancelAsync is Protected, and Shadows makes it callable from outside. userState
        ''' must be the same object that was passed to the Async call.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' A cancelled call still raises its Completed event, with Cancelled set to True.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL counts as local for the default-credential rule. Both the
        ''' constructor and the Url setter depend on it.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False before New Uri is reached, so an unset URL is treated as
            ' remote instead of throwing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Nothing gives False here, so neither the constructor nor the setter will switch
                ' credentials on for an unset URL.
                Return false
            End If
            ' New Uri throws UriFormatException for relative or malformed text. The exception
            ' reaches the caller of the constructor or the Url setter, and the URL is not stored.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both conditions must hold. A high port on another host, or localhost on a well-known
            ' port, is treated as remote.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every other parsed URL lands here: for example, host localhost with port 80, or any
            ' other host on any port.
            Return false
        End Function
    End Class
    
End Namespace
