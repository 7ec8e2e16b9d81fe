Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace turismoTest
    
    ''' <summary>
    ''' Client proxy for the CTService SOAP binding. Each operation has a blocking form and an Async
    ''' form that reports through a matching Completed event. Every operation except dummy takes an
    ''' AuthRequestType as its first argument, and all messages are document/literal.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CTServiceSOAP", [Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class CTService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One completion callback per operation. It is created on the first async call of that
        ''' operation and reused for every later one, so repeated calls do not build a new delegate.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnautorizarComprobanteOperationCompleted the first time the three-argument
        ''' autorizarComprobanteAsync runs. No other code writes it, so it stays Nothing for callers
        ''' that only use the blocking autorizarComprobante.
        ''' </summary>
        Private autorizarComprobanteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves consultarUltimoComprobanteAutorizadoAsync, whose calls carry authRequest and two
        ''' Short codes. The delegate is the same for every such call; only the userState tells the
        ''' calls apart.
        ''' </summary>
        Private consultarUltimoComprobanteAutorizadoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnconsultarComprobanteTipoPVentaNroOperationCompleted once the five-argument
        ''' consultarComprobanteTipoPVentaNroAsync has run. Before that it reads as Nothing.
        ''' </summary>
        Private consultarComprobanteTipoPVentaNroOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback slot for consultarPuntosVentaAsync. Like the other lookups that send only
        ''' authRequest, it is filled lazily and nothing in the class sets it back to Nothing, so
        ''' one delegate lasts as long as the proxy.
        ''' </summary>
        Private consultarPuntosVentaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Used only by consultarTiposComprobantesAsync. Keeping the bound delegate means later
        ''' calls pass the identical callback object to InvokeAsync.
        ''' </summary>
        Private consultarTiposComprobantesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarMonedasAsync. It is assigned on first use and only read after
        ''' that.
        ''' </summary>
        Private consultarMonedasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarCotizacionAsync, the lookup that also sends codigoMoneda and
        ''' fechaCotizacion next to the auth block.
        ''' </summary>
        Private consultarCotizacionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarTiposDocumentoAsync, written by its userState overload on the
        ''' first call.
        ''' </summary>
        Private consultarTiposDocumentoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarPaisesAsync. It follows the same lazy pattern as the fields above.
        ''' </summary>
        Private consultarPaisesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarCUITsPaisesAsync. Its handler builds
        ''' consultarCUITsPaisesCompletedEventArgs, while the blocking method returns
        ''' ConsultarCuitPaisesReturnType, which is spelled differently.
        ''' </summary>
        Private consultarCUITsPaisesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarTiposIVAAsync. It is set once and then reused.
        ''' </summary>
        Private consultarTiposIVAOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarTiposDatosAdicionalesAsync. It stays Nothing until that method's
        ''' userState overload first runs.
        ''' </summary>
        Private consultarTiposDatosAdicionalesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarTiposTributoAsync, bound to this proxy instance.
        ''' </summary>
        Private consultarTiposTributoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarCondicionesIVAAsync. It is assigned only in that method's
        ''' userState overload.
        ''' </summary>
        Private consultarCondicionesIVAOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarNovedadesAsync. The event it raises uses the lower-case operation
        ''' name, even though the reply element starts with a capital letter.
        ''' </summary>
        Private consultarNovedadesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarFormasPagoAsync. It follows the same lazy pattern.
        ''' </summary>
        Private consultarFormasPagoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarTiposItemAsync. It is reused across all later calls.
        ''' </summary>
        Private consultarTiposItemOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarCodigosItemTurismoAsync. It is written on the first call with a
        ''' userState.
        ''' </summary>
        Private consultarCodigosItemTurismoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarRelacionEmisorReceptorAsync, bound to this proxy instance.
        ''' </summary>
        Private consultarRelacionEmisorReceptorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarTiposCuentaAsync. It is set once and never reset.
        ''' </summary>
        Private consultarTiposCuentaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarTiposTarjetaAsync, the one lookup besides the voucher queries that
        ''' sends a Short value, formaPago, with the auth block.
        ''' </summary>
        Private consultarTiposTarjetaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has assigned UseDefaultCredentials, or when the starting URL was
        ''' not a local one. While it stays False, the Url setter may switch default credentials
        ''' back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor has to finish first, because the Url assignment that follows
            ' reads MyBase.Url. On that first assignment the old-URL test sees the base's initial
            ' value, so the credential branch is taken only if that value is itself a local URL.
            MyBase.New
            ' Assigning through Me.Url runs the shadowing setter below. The flag is still False at
            ' this point, so only the base URL state decides whether credentials are touched.
            Me.Url = Global.WSAFIPFE.My.MySettings.Default.WSAFIPFE_turismoTest_CTService
            ' A localhost URL on port 1024 or above gets the process's default credentials without
            ' the caller asking.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowing property, which sets the flag to True as a side
                ' effect. The next line must come after it to put the flag back to False, so the
                ' grant counts as automatic rather than explicit.
                Me.UseDefaultCredentials = true
                ' With the flag left False, the grant can still be withdrawn. If the caller later
                ' assigns a remote Url, the setter's first test sees the local old URL and turns
                ' the credentials off again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other URL, credentials stay at the base default and are marked as
                ' settled. Later URL changes then never alter them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, like UseDefaultCredentials. An assignment made through a SoapHttpClientProtocol
        ''' or WebClientProtocol reference skips this setter, so credentials granted automatically
        ''' are then not withdrawn when the URL leaves localhost.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' The getter adds nothing. A malformed string can be stored when the setter's
                ' third test was not reached, because only that test parses the new URL.
                Return MyBase.Url
            End Get
            Set
                ' Credentials that were granted automatically for a local URL are withdrawn when
                ' the URL moves to a non-local one, unless the caller has set them. The old URL is
                ' read from MyBase.Url, so this test must run before the assignment below.
                ' Example: moving from localhost:8080 to a remote host while the flag is False
                ' turns default credentials off; moving the other way never turns them on. The
                ' third test runs only when the first two hold; if it does, a relative or
                ' malformed value makes System.Uri throw and the URL stays unchanged.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so the flag stays False. Going through Me would
                    ' record this as an explicit choice and block later automatic changes.
                    MyBase.UseDefaultCredentials = false
                End If
                ' This line runs whenever the condition above did not throw, so the value is
                ' stored whether or not credentials changed. Example: with the flag True, any
                ' string, including Nothing, comes straight here without being parsed.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows, not Overrides. Code that holds this object as SoapHttpClientProtocol or
        ''' WebClientProtocol reaches the base property directly, and the flag is not updated.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reading does not touch the flag, so code can inspect the current setting without
                ' freezing it against the Url setter.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is written before the flag. Assigning the value the property
                ' already holds still counts as explicit and ends automatic handling.
                MyBase.UseDefaultCredentials = value
                ' Any explicit assignment, even False, stops the Url setter from changing
                ' credentials from then on.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        '''<remarks/>
        Public Event autorizarComprobanteCompleted As autorizarComprobanteCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarUltimoComprobanteAutorizadoCompleted As consultarUltimoComprobanteAutorizadoCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarComprobanteTipoPVentaNroCompleted As consultarComprobanteTipoPVentaNroCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarPuntosVentaCompleted As consultarPuntosVentaCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposComprobantesCompleted As consultarTiposComprobantesCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarMonedasCompleted As consultarMonedasCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarCotizacionCompleted As consultarCotizacionCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposDocumentoCompleted As consultarTiposDocumentoCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarPaisesCompleted As consultarPaisesCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarCUITsPaisesCompleted As consultarCUITsPaisesCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposIVACompleted As consultarTiposIVACompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposDatosAdicionalesCompleted As consultarTiposDatosAdicionalesCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposTributoCompleted As consultarTiposTributoCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarCondicionesIVACompleted As consultarCondicionesIVACompletedEventHandler
        
        '''<remarks/>
        Public Event consultarNovedadesCompleted As consultarNovedadesCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarFormasPagoCompleted As consultarFormasPagoCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposItemCompleted As consultarTiposItemCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarCodigosItemTurismoCompleted As consultarCodigosItemTurismoCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarRelacionEmisorReceptorCompleted As consultarRelacionEmisorReceptorCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposCuentaCompleted As consultarTiposCuentaCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposTarjetaCompleted As consultarTiposTarjetaCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsct/CTService/dummy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("dummyResponse", [Namespace]:="http://ar.gob.afip.wsct/CTService/")> DummyResponseType
            ' dummy uses Bare style with no parameters, so the request body is empty and the
            ' dummyResponse element is itself the return value. Invoke blocks until the reply
            ' arrives and throws SoapException when the service answers with a fault.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' results(0) is Nothing when the reply omits the element. CType then yields Nothing
            ' instead of throwing, so callers must test for it.
            Return CType(results(0),DummyResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dummyAsync()
            ' Without a userState, concurrent calls of the same operation cannot be told apart in
            ' the Completed handler or cancelled one by one.
            Me.dummyAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' Lazy creation. The same callback serves every pending call of this operation, and
            ' the userState carries the per-call identity.
            If (Me.dummyOperationCompleted Is Nothing) Then
                ' AddressOf binds the instance method of this proxy, so the completion is reported
                ' by the same object whose dummyCompleted event the caller subscribed to.
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' Returns at once; the reply or error arrives later through the callback. userState is
            ' handed back unchanged in the event args and is also the key CancelAsync uses.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync posts this callback through the SynchronizationContext captured when the
        ''' call started, so in a UI application handlers run on the UI thread.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' dummyCompletedEvent is the backing delegate of the dummyCompleted event. With no
            ' handler attached, the outcome is discarded, including any error.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                ' Carries the raw results array, Error, Cancelled and the caller's userState, all
                ' passed on unchanged to the typed args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender is this proxy, so one handler can serve several proxies by checking
                ' sender. The whole results array is passed, so the typed args get the reply
                ' element at index 0 next to Error and Cancelled. Handlers should test those two
                ' before using the reply.
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsct/CTService/autorizarComprobante", RequestElementName:="autorizarComprobanteRequest", RequestNamespace:="http://ar.gob.afip.wsct/CTService/", ResponseNamespace:="http://ar.gob.afip.wsct/CTService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function autorizarComprobante(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal comprobanteRequest As ComprobanteType) As <System.Xml.Serialization.XmlElementAttribute("autorizarComprobanteReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> AutorizarComprobanteReturnType
            ' The array order must match this method's parameter order, because Invoke maps
            ' entries to request elements by position. Wrapped style puts both inside an
            ' autorizarComprobanteRequest element, and the unqualified parts are written as child
            ' elements with no namespace.
            Dim results() As Object = Me.Invoke("autorizarComprobante", New Object() {authRequest, comprobanteRequest})
            ' Invoke returns the return value first and then any ByRef values. This method has
            ' none, so the array has one entry, and index 0 is the deserialized
            ' autorizarComprobanteReturn element.
            Return CType(results(0),AutorizarComprobanteReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub autorizarComprobanteAsync(ByVal authRequest As AuthRequestType, ByVal comprobanteRequest As ComprobanteType)
            ' Forwards with Nothing as userState. That Nothing is what the completion args report
            ' back as UserState.
            Me.autorizarComprobanteAsync(authRequest, comprobanteRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub autorizarComprobanteAsync(ByVal authRequest As AuthRequestType, ByVal comprobanteRequest As ComprobanteType, ByVal userState As Object)
            ' This test is True only on the first three-argument call. After that the stored
            ' delegate is reused.
            If (Me.autorizarComprobanteOperationCompleted Is Nothing) Then
                ' The delegate points at the private handler below, which turns the raw
                ' InvokeCompletedEventArgs into the autorizarComprobanteCompleted event.
                Me.autorizarComprobanteOperationCompleted = AddressOf Me.OnautorizarComprobanteOperationCompleted
            End If
            ' The name string must equal the blocking method's name. InvokeAsync takes the message
            ' layout from that method's attributes, so the argument array must follow the same
            ' order as there.
            Me.InvokeAsync("autorizarComprobante", New Object() {authRequest, comprobanteRequest}, Me.autorizarComprobanteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished autorizarComprobanteAsync call. That covers a normal reply,
        ''' a fault or transport error (Error is set) and a call stopped by CancelAsync (Cancelled
        ''' is set).
        ''' </summary>
        Private Sub OnautorizarComprobanteOperationCompleted(ByVal arg As Object)
            ' autorizarComprobanteCompletedEvent is the hidden delegate field behind the event.
            ' Testing it first skips the cast and the allocation of the args when no handler is
            ' attached; RaiseEvent alone would simply do nothing in that case.
            If (Not (Me.autorizarComprobanteCompletedEvent) Is Nothing) Then
                ' The object InvokeAsync passes is an InvokeCompletedEventArgs. CType would throw
                ' InvalidCastException for anything else, and only a direct call could supply
                ' that, which is not possible from outside because this Sub is Private.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers run one after another in the order they were attached, inside this
                ' callback. The userState given to autorizarComprobanteAsync comes back unchanged
                ' as the last argument.
                RaiseEvent autorizarComprobanteCompleted(Me, New autorizarComprobanteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsct/CTService/consultarUltimoComprobanteAutorizado", RequestElementName:="consultarUltimoComprobanteAutorizadoRequest", RequestNamespace:="http://ar.gob.afip.wsct/CTService/", ResponseNamespace:="http://ar.gob.afip.wsct/CTService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarUltimoComprobanteAutorizado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codigoTipoComprobante As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal numeroPuntoVenta As Short) As <System.Xml.Serialization.XmlElementAttribute("consultarUltimoComprobanteAutorizadoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarUltimoComprobanteAutorizadoReturnType
            ' Voucher type and point of sale are sent as Short, so codes above 32767 cannot be
            ' passed. Callers holding Integer codes must narrow them first, and an out-of-range
            ' value overflows at the conversion, not here.
            Dim results() As Object = Me.Invoke("consultarUltimoComprobanteAutorizado", New Object() {authRequest, codigoTipoComprobante, numeroPuntoVenta})
            ' If the reply lacks consultarUltimoComprobanteAutorizadoReturn, results(0) is Nothing
            ' and so is the return value. A fault never reaches this line, because Invoke throws
            ' first.
            Return CType(results(0),ConsultarUltimoComprobanteAutorizadoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarUltimoComprobanteAutorizadoAsync(ByVal authRequest As AuthRequestType, ByVal codigoTipoComprobante As Short, ByVal numeroPuntoVenta As Short)
            ' Forwards the Short arguments exactly as received, so any narrowing of larger codes
            ' must already have happened in the caller.
            Me.consultarUltimoComprobanteAutorizadoAsync(authRequest, codigoTipoComprobante, numeroPuntoVenta, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarUltimoComprobanteAutorizadoAsync(ByVal authRequest As AuthRequestType, ByVal codigoTipoComprobante As Short, ByVal numeroPuntoVenta As Short, ByVal userState As Object)
            ' True only until the first call that goes through this overload. The delegate then
            ' lasts as long as the proxy does.
            If (Me.consultarUltimoComprobanteAutorizadoOperationCompleted Is Nothing) Then
                ' Binds OnconsultarUltimoComprobanteAutorizadoOperationCompleted of this instance.
                Me.consultarUltimoComprobanteAutorizadoOperationCompleted = AddressOf Me.OnconsultarUltimoComprobanteAutorizadoOperationCompleted
            End If
            ' The two Short values are boxed into the Object array, but they are still written as
            ' short elements, because the layout comes from consultarUltimoComprobanteAutorizado's
            ' signature. Passing Nothing for a Short in VB gives 0, so a 0 is sent rather than an
            ' omitted element.
            Me.InvokeAsync("consultarUltimoComprobanteAutorizado", New Object() {authRequest, codigoTipoComprobante, numeroPuntoVenta}, Me.consultarUltimoComprobanteAutorizadoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for consultarUltimoComprobanteAutorizadoAsync. It has the same shape as the
        ''' autorizarComprobante handler: guard, cast, raise.
        ''' </summary>
        Private Sub OnconsultarUltimoComprobanteAutorizadoOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the reply, fault or cancellation of this call is dropped and
            ' leaves no trace.
            If (Not (Me.consultarUltimoComprobanteAutorizadoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through unchanged, so a failed request still
                ' raises this event; it does not throw on the callback thread.
                RaiseEvent consultarUltimoComprobanteAutorizadoCompleted(Me, New consultarUltimoComprobanteAutorizadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsct/CTService/consultarComprobanteTipoPVentaNro", RequestElementName:="consultarComprobanteTipoPVentaNroRequest", RequestNamespace:="http://ar.gob.afip.wsct/CTService/", ResponseNamespace:="http://ar.gob.afip.wsct/CTService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarComprobanteTipoPVentaNro(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codigoTipoComprobante As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal numeroPuntoVenta As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal numeroComprobante As Long) As <System.Xml.Serialization.XmlElementAttribute("consultarComprobanteReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarComprobanteReturnType
            ' The voucher number is Long while type and point of sale are Short. All three are
            ' required to pick out a single voucher, and their order in the array must stay type,
            ' point of sale, number.
            Dim results() As Object = Me.Invoke("consultarComprobanteTipoPVentaNro", New Object() {authRequest, codigoTipoComprobante, numeroPuntoVenta, numeroComprobante})
            ' The reply element is named consultarComprobanteReturn, not after this operation's
            ' full name. The attribute on the return type must keep that name, or every reply
            ' deserializes to Nothing.
            Return CType(results(0),ConsultarComprobanteReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarComprobanteTipoPVentaNroAsync(ByVal authRequest As AuthRequestType, ByVal codigoTipoComprobante As Short, ByVal numeroPuntoVenta As Short, ByVal numeroComprobante As Long)
            ' Forwards with Nothing as userState. numeroComprobante stays a Long the whole way, so
            ' values up to 9,223,372,036,854,775,807 reach the request unchanged.
            Me.consultarComprobanteTipoPVentaNroAsync(authRequest, codigoTipoComprobante, numeroPuntoVenta, numeroComprobante, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarComprobanteTipoPVentaNroAsync(ByVal authRequest As AuthRequestType, ByVal codigoTipoComprobante As Short, ByVal numeroPuntoVenta As Short, ByVal numeroComprobante As Long, ByVal userState As Object)
            ' First call through this overload only; after that the same delegate is passed every
            ' time.
            If (Me.consultarComprobanteTipoPVentaNroOperationCompleted Is Nothing) Then
                Me.consultarComprobanteTipoPVentaNroOperationCompleted = AddressOf Me.OnconsultarComprobanteTipoPVentaNroOperationCompleted
            End If
            ' The argument order must match consultarComprobanteTipoPVentaNro's parameters,
            ' because InvokeAsync uses that method's message layout. Swapping the two Short values
            ' would still compile and send the query with the values exchanged.
            Me.InvokeAsync("consultarComprobanteTipoPVentaNro", New Object() {authRequest, codigoTipoComprobante, numeroPuntoVenta, numeroComprobante}, Me.consultarComprobanteTipoPVentaNroOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the raw completion of consultarComprobanteTipoPVentaNroAsync into its typed event.
        ''' </summary>
        Private Sub OnconsultarComprobanteTipoPVentaNroOperationCompleted(ByVal arg As Object)
            ' Testing the hidden event field avoids building args that no one would receive.
            If (Not (Me.consultarComprobanteTipoPVentaNroCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState lets a handler match this event to the call that started it when
                ' several lookups are pending at once.
                RaiseEvent consultarComprobanteTipoPVentaNroCompleted(Me, New consultarComprobanteTipoPVentaNroCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsct/CTService/consultarPuntosVenta", RequestElementName:="consultarPuntosVentaRequest", RequestNamespace:="http://ar.gob.afip.wsct/CTService/", ResponseNamespace:="http://ar.gob.afip.wsct/CTService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarPuntosVenta(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarPuntosVentaReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarPuntosVentaReturnType
            ' This and the following lookups that take only authRequest share one shape. They
            ' differ only in the action URI, the wrapper element names and the return type.
            Dim results() As Object = Me.Invoke("consultarPuntosVenta", New Object() {authRequest})
            ' As with codigoMoneda, passing Nothing for authRequest leaves its element out of the
            ' request instead of raising an error locally. Here it would be the only child of
            ' consultarPuntosVentaRequest, so an empty wrapper element is sent.
            Return CType(results(0),ConsultarPuntosVentaReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarPuntosVentaAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarPuntosVentaAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarPuntosVentaAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Lazy setup of the consultarPuntosVenta callback, shared by every later call.
            If (Me.consultarPuntosVentaOperationCompleted Is Nothing) Then
                Me.consultarPuntosVentaOperationCompleted = AddressOf Me.OnconsultarPuntosVentaOperationCompleted
            End If
            ' The array has one element, in the position of the blocking method's single
            ' parameter.
            Me.InvokeAsync("consultarPuntosVenta", New Object() {authRequest}, Me.consultarPuntosVentaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for consultarPuntosVentaAsync.
        ''' </summary>
        Private Sub OnconsultarPuntosVentaOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarPuntosVentaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The proxy is the sender, and the typed args carry the results array, Error,
                ' Cancelled and UserState exactly as InvokeAsync reported them.
                RaiseEvent consultarPuntosVentaCompleted(Me, New consultarPuntosVentaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsct/CTService/consultarTiposComprobantes", RequestElementName:="consultarTiposComprobantesRequest", RequestNamespace:="http://ar.gob.afip.wsct/CTService/", ResponseNamespace:="http://ar.gob.afip.wsct/CTService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposComprobantes(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposComprobantesReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposComprobantesReturnType
            ' Blocks the calling thread until the reply arrives or the base Timeout runs out.
            ' Timeout is 100,000 milliseconds unless changed; when it runs out, a WebException is
            ' thrown instead of a result being returned.
            Dim results() As Object = Me.Invoke("consultarTiposComprobantes", New Object() {authRequest})
            ' The serializer builds the result from the type named on the return attribute, so
            ' this cast either succeeds or sees Nothing. It cannot meet an object of another type.
            Return CType(results(0),ConsultarTiposComprobantesReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposComprobantesAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarTiposComprobantesAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposComprobantesAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Only the first call through this overload creates the delegate.
            If (Me.consultarTiposComprobantesOperationCompleted Is Nothing) Then
                Me.consultarTiposComprobantesOperationCompleted = AddressOf Me.OnconsultarTiposComprobantesOperationCompleted
            End If
            ' Unlike the blocking call, failures are not thrown to the caller here. They arrive
            ' later as the Error of the completion args.
            Me.InvokeAsync("consultarTiposComprobantes", New Object() {authRequest}, Me.consultarTiposComprobantesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for consultarTiposComprobantesAsync.
        ''' </summary>
        Private Sub OnconsultarTiposComprobantesOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, even an Error in the args is discarded here.
            If (Not (Me.consultarTiposComprobantesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the context captured when the call started, as the dummy handler
                ' describes.
                RaiseEvent consultarTiposComprobantesCompleted(Me, New consultarTiposComprobantesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsct/CTService/consultarMonedas", RequestElementName:="consultarMonedasRequest", RequestNamespace:="http://ar.gob.afip.wsct/CTService/", ResponseNamespace:="http://ar.gob.afip.wsct/CTService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarMonedas(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarMonedasReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarMonedasReturnType
            ' A fault answer becomes a SoapException thrown from Invoke, carrying the service's
            ' fault code and detail. No partial result is returned.
            Dim results() As Object = Me.Invoke("consultarMonedas", New Object() {authRequest})
            ' results(0) is the deserialized consultarMonedasReturn element, or Nothing when the
            ' reply has no such element.
            Return CType(results(0),ConsultarMonedasReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarMonedasAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarMonedasAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarMonedasAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Creates the consultarMonedas callback the first time only.
            If (Me.consultarMonedasOperationCompleted Is Nothing) Then
                Me.consultarMonedasOperationCompleted = AddressOf Me.OnconsultarMonedasOperationCompleted
            End If
            ' Control returns to the caller at once, and consultarMonedasCompleted fires later.
            ' Code that reads shared state set by the handler must wait for that event.
            Me.InvokeAsync("consultarMonedas", New Object() {authRequest}, Me.consultarMonedasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for consultarMonedasAsync.
        ''' </summary>
        Private Sub OnconsultarMonedasOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarMonedasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args are built new for each completion, so handlers of different calls
                ' never share one args object.
                RaiseEvent consultarMonedasCompleted(Me, New consultarMonedasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsct/CTService/consultarCotizacion", RequestElementName:="consultarCotizacionRequest", RequestNamespace:="http://ar.gob.afip.wsct/CTService/", ResponseNamespace:="http://ar.gob.afip.wsct/CTService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCotizacion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codigoMoneda As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaCotizacion As Date) As <System.Xml.Serialization.XmlElementAttribute("consultarCotizacionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCotizacionReturnType
            ' fechaCotizacion is serialized with DataType "date", so only the calendar date is
            ' sent and any time of day is dropped. A codigoMoneda of Nothing leaves its element
            ' out of the request.
            Dim results() As Object = Me.Invoke("consultarCotizacion", New Object() {authRequest, codigoMoneda, fechaCotizacion})
            ' Returns Nothing when the reply has no consultarCotizacionReturn element.
            Return CType(results(0),ConsultarCotizacionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarCotizacionAsync(ByVal authRequest As AuthRequestType, ByVal codigoMoneda As String, ByVal fechaCotizacion As Date)
            ' Date is a value type, so Nothing passed for fechaCotizacion becomes Date's default
            ' value and is still sent. Only codigoMoneda can be left out of the request.
            Me.consultarCotizacionAsync(authRequest, codigoMoneda, fechaCotizacion, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarCotizacionAsync(ByVal authRequest As AuthRequestType, ByVal codigoMoneda As String, ByVal fechaCotizacion As Date, ByVal userState As Object)
            ' Creates the consultarCotizacion callback the first time only.
            If (Me.consultarCotizacionOperationCompleted Is Nothing) Then
                Me.consultarCotizacionOperationCompleted = AddressOf Me.OnconsultarCotizacionOperationCompleted
            End If
            ' fechaCotizacion travels in the array as a boxed Date. The date-only format still
            ' applies, because InvokeAsync takes the layout from consultarCotizacion's parameter
            ' attributes.
            Me.InvokeAsync("consultarCotizacion", New Object() {authRequest, codigoMoneda, fechaCotizacion}, Me.consultarCotizacionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for consultarCotizacionAsync.
        ''' </summary>
        Private Sub OnconsultarCotizacionOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCotizacionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the reply only through the typed args; there is no return value
                ' on the async path.
                RaiseEvent consultarCotizacionCompleted(Me, New consultarCotizacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsct/CTService/consultarTiposDocumento", RequestElementName:="consultarTiposDocumentoRequest", RequestNamespace:="http://ar.gob.afip.wsct/CTService/", ResponseNamespace:="http://ar.gob.afip.wsct/CTService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposDocumento(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposDocumentoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposDocumentoReturnType
            ' Invoke finds the method by this name string and reads its attributes to build the
            ' message. If the .NET method is renamed, this string must change with it, while the
            ' wire names stay as the attributes give them.
            Dim results() As Object = Me.Invoke("consultarTiposDocumento", New Object() {authRequest})
            ' Returns Nothing when the reply has no consultarTiposDocumentoReturn element.
            Return CType(results(0),ConsultarTiposDocumentoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposDocumentoAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarTiposDocumentoAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposDocumentoAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Creates the consultarTiposDocumento callback the first time only.
            If (Me.consultarTiposDocumentoOperationCompleted Is Nothing) Then
                Me.consultarTiposDocumentoOperationCompleted = AddressOf Me.OnconsultarTiposDocumentoOperationCompleted
            End If
            ' The same string as in the blocking method selects the message layout, so both forms
            ' send identical requests.
            Me.InvokeAsync("consultarTiposDocumento", New Object() {authRequest}, Me.consultarTiposDocumentoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for consultarTiposDocumentoAsync.
        ''' </summary>
        Private Sub OnconsultarTiposDocumentoOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposDocumentoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised once for each call, whether the call ended in a reply, an error or a
                ' cancel.
                RaiseEvent consultarTiposDocumentoCompleted(Me, New consultarTiposDocumentoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsct/CTService/consultarPaises", RequestElementName:="consultarPaisesRequest", RequestNamespace:="http://ar.gob.afip.wsct/CTService/", ResponseNamespace:="http://ar.gob.afip.wsct/CTService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarPaises(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarPaisesReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarPaisesReturnType
            ' The SOAPAction sent is the URI in this method's SoapDocumentMethodAttribute, ending
            ' in /consultarPaises, and it comes from the attribute, not from the method name.
            Dim results() As Object = Me.Invoke("consultarPaises", New Object() {authRequest})
            ' Returns Nothing when the reply has no consultarPaisesReturn element.
            Return CType(results(0),ConsultarPaisesReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarPaisesAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarPaisesAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarPaisesAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Creates the consultarPaises callback the first time only.
            If (Me.consultarPaisesOperationCompleted Is Nothing) Then
                Me.consultarPaisesOperationCompleted = AddressOf Me.OnconsultarPaisesOperationCompleted
            End If
            ' The call is queued and this Sub returns before any network traffic has finished.
            Me.InvokeAsync("consultarPaises", New Object() {authRequest}, Me.consultarPaisesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for consultarPaisesAsync.
        ''' </summary>
        Private Sub OnconsultarPaisesOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarPaisesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender is this proxy, so a handler shared by several proxies can tell them
                ' apart.
                RaiseEvent consultarPaisesCompleted(Me, New consultarPaisesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsct/CTService/consultarCUITsPaises", RequestElementName:="consultarCUITsPaisesRequest", RequestNamespace:="http://ar.gob.afip.wsct/CTService/", ResponseNamespace:="http://ar.gob.afip.wsct/CTService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCUITsPaises(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarCUITsPaisesReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCuitPaisesReturnType
            ' The operation name and the reply element use CUITs, and both must match the service
            ' exactly; only the .NET return type is spelled differently.
            Dim results() As Object = Me.Invoke("consultarCUITsPaises", New Object() {authRequest})
            ' The cast targets ConsultarCuitPaisesReturnType. Its .NET spelling does not matter on
            ' the wire, because the element name comes from the attribute on the return value.
            Return CType(results(0),ConsultarCuitPaisesReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarCUITsPaisesAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarCUITsPaisesAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarCUITsPaisesAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Creates the consultarCUITsPaises callback the first time only.
            If (Me.consultarCUITsPaisesOperationCompleted Is Nothing) Then
                Me.consultarCUITsPaisesOperationCompleted = AddressOf Me.OnconsultarCUITsPaisesOperationCompleted
            End If
            ' The name string passed here must match the blocking method's name,
            ' consultarCUITsPaises, including its letter case.
            Me.InvokeAsync("consultarCUITsPaises", New Object() {authRequest}, Me.consultarCUITsPaisesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for consultarCUITsPaisesAsync.
        ''' </summary>
        Private Sub OnconsultarCUITsPaisesOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCUITsPaisesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event and its args keep the CUITs spelling of the operation.
                RaiseEvent consultarCUITsPaisesCompleted(Me, New consultarCUITsPaisesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsct/CTService/consultarTiposIVA", RequestElementName:="consultarTiposIVARequest", RequestNamespace:="http://ar.gob.afip.wsct/CTService/", ResponseNamespace:="http://ar.gob.afip.wsct/CTService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposIVA(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposIVAReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposIVAReturnType
            ' Blocks until the reply arrives or Timeout runs out. For a UI thread,
            ' consultarTiposIVAAsync avoids the freeze.
            Dim results() As Object = Me.Invoke("consultarTiposIVA", New Object() {authRequest})
            ' Returns Nothing when the reply has no consultarTiposIVAReturn element.
            Return CType(results(0),ConsultarTiposIVAReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposIVAAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarTiposIVAAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposIVAAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Creates the consultarTiposIVA callback the first time only.
            If (Me.consultarTiposIVAOperationCompleted Is Nothing) Then
                Me.consultarTiposIVAOperationCompleted = AddressOf Me.OnconsultarTiposIVAOperationCompleted
            End If
            ' Errors from this call show up only in the completion args, never as an exception
            ' here.
            Me.InvokeAsync("consultarTiposIVA", New Object() {authRequest}, Me.consultarTiposIVAOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for consultarTiposIVAAsync.
        ''' </summary>
        Private Sub OnconsultarTiposIVAOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposIVACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised through the hidden event field that was tested above.
                RaiseEvent consultarTiposIVACompleted(Me, New consultarTiposIVACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsct/CTService/consultarTiposDatosAdicionales", RequestElementName:="consultarTiposDatosAdicionalesRequest", RequestNamespace:="http://ar.gob.afip.wsct/CTService/", ResponseNamespace:="http://ar.gob.afip.wsct/CTService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposDatosAdicionales(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposDatosAdicionalesReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposDatosAdicionalesReturnType
            ' A fault is thrown as SoapException before any cast happens.
            Dim results() As Object = Me.Invoke("consultarTiposDatosAdicionales", New Object() {authRequest})
            ' Returns Nothing when the reply has no consultarTiposDatosAdicionalesReturn element.
            Return CType(results(0),ConsultarTiposDatosAdicionalesReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposDatosAdicionalesAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarTiposDatosAdicionalesAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposDatosAdicionalesAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Creates the consultarTiposDatosAdicionales callback the first time only.
            If (Me.consultarTiposDatosAdicionalesOperationCompleted Is Nothing) Then
                Me.consultarTiposDatosAdicionalesOperationCompleted = AddressOf Me.OnconsultarTiposDatosAdicionalesOperationCompleted
            End If
            ' The one-element array matches the single authRequest parameter of
            ' consultarTiposDatosAdicionales.
            Me.InvokeAsync("consultarTiposDatosAdicionales", New Object() {authRequest}, Me.consultarTiposDatosAdicionalesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for consultarTiposDatosAdicionalesAsync.
        ''' </summary>
        Private Sub OnconsultarTiposDatosAdicionalesOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposDatosAdicionalesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is True when CancelAsync stopped this call, and handlers should not
                ' read a reply then.
                RaiseEvent consultarTiposDatosAdicionalesCompleted(Me, New consultarTiposDatosAdicionalesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsct/CTService/consultarTiposTributo", RequestElementName:="consultarTiposTributoRequest", RequestNamespace:="http://ar.gob.afip.wsct/CTService/", ResponseNamespace:="http://ar.gob.afip.wsct/CTService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposTributo(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposTributoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposTributoReturnType
            ' The request wrapper is consultarTiposTributoRequest, and authRequest is written
            ' inside it as an unqualified child.
            Dim results() As Object = Me.Invoke("consultarTiposTributo", New Object() {authRequest})
            ' Returns Nothing when the reply has no consultarTiposTributoReturn element.
            Return CType(results(0),ConsultarTiposTributoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposTributoAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarTiposTributoAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposTributoAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Creates the consultarTiposTributo callback the first time only.
            If (Me.consultarTiposTributoOperationCompleted Is Nothing) Then
                Me.consultarTiposTributoOperationCompleted = AddressOf Me.OnconsultarTiposTributoOperationCompleted
            End If
            ' This returns at once; the result is reported through consultarTiposTributoCompleted.
            Me.InvokeAsync("consultarTiposTributo", New Object() {authRequest}, Me.consultarTiposTributoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for consultarTiposTributoAsync.
        ''' </summary>
        Private Sub OnconsultarTiposTributoOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposTributoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args carry this call's userState back to the handler.
                RaiseEvent consultarTiposTributoCompleted(Me, New consultarTiposTributoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsct/CTService/consultarCondicionesIVA", RequestElementName:="consultarCondicionesIVARequest", RequestNamespace:="http://ar.gob.afip.wsct/CTService/", ResponseNamespace:="http://ar.gob.afip.wsct/CTService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCondicionesIVA(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarCondicionesIVAReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCondicionesIVAReturnType
            ' Blocks the thread until the service answers or Timeout runs out.
            Dim results() As Object = Me.Invoke("consultarCondicionesIVA", New Object() {authRequest})
            ' Returns Nothing when the reply has no consultarCondicionesIVAReturn element.
            Return CType(results(0),ConsultarCondicionesIVAReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarCondicionesIVAAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarCondicionesIVAAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarCondicionesIVAAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Creates the consultarCondicionesIVA callback the first time only.
            If (Me.consultarCondicionesIVAOperationCompleted Is Nothing) Then
                Me.consultarCondicionesIVAOperationCompleted = AddressOf Me.OnconsultarCondicionesIVAOperationCompleted
            End If
            ' The message layout comes from consultarCondicionesIVA's attributes, so a change
            ' there affects both forms.
            Me.InvokeAsync("consultarCondicionesIVA", New Object() {authRequest}, Me.consultarCondicionesIVAOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for consultarCondicionesIVAAsync.
        ''' </summary>
        Private Sub OnconsultarCondicionesIVAOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCondicionesIVACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when the guard above found at least one handler.
                RaiseEvent consultarCondicionesIVACompleted(Me, New consultarCondicionesIVACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsct/CTService/consultarNovedades", RequestElementName:="consultarNovedadesRequest", RequestNamespace:="http://ar.gob.afip.wsct/CTService/", ResponseNamespace:="http://ar.gob.afip.wsct/CTService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarNovedades(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("ConsultarNovedadesReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarNovedadesReturnType
            ' The reply element is ConsultarNovedadesReturn with a capital C, unlike every other
            ' operation here. XML names are case-sensitive, so this spelling must not be aligned
            ' with the others or the result will deserialize as Nothing.
            Dim results() As Object = Me.Invoke("consultarNovedades", New Object() {authRequest})
            ' The cast succeeds only when the element name above matched. Otherwise results(0) is
            ' Nothing, and so is the value returned.
            Return CType(results(0),ConsultarNovedadesReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarNovedadesAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarNovedadesAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarNovedadesAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Creates the consultarNovedades callback the first time only.
            If (Me.consultarNovedadesOperationCompleted Is Nothing) Then
                Me.consultarNovedadesOperationCompleted = AddressOf Me.OnconsultarNovedadesOperationCompleted
            End If
            ' The request side uses the lower-case operation name; only the reply element carries
            ' the capital letter.
            Me.InvokeAsync("consultarNovedades", New Object() {authRequest}, Me.consultarNovedadesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for consultarNovedadesAsync.
        ''' </summary>
        Private Sub OnconsultarNovedadesOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarNovedadesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args get the same results array the blocking call would have read
                ' from.
                RaiseEvent consultarNovedadesCompleted(Me, New consultarNovedadesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsct/CTService/consultarFormasPago", RequestElementName:="consultarFormasPagoRequest", RequestNamespace:="http://ar.gob.afip.wsct/CTService/", ResponseNamespace:="http://ar.gob.afip.wsct/CTService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarFormasPago(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarFormasPagoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarFormasPagoReturnType
            ' The SOAPAction ends in /consultarFormasPago, as set in this method's
            ' SoapDocumentMethodAttribute.
            Dim results() As Object = Me.Invoke("consultarFormasPago", New Object() {authRequest})
            ' Returns Nothing when the reply has no consultarFormasPagoReturn element.
            Return CType(results(0),ConsultarFormasPagoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarFormasPagoAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarFormasPagoAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarFormasPagoAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Creates the consultarFormasPago callback the first time only.
            If (Me.consultarFormasPagoOperationCompleted Is Nothing) Then
                Me.consultarFormasPagoOperationCompleted = AddressOf Me.OnconsultarFormasPagoOperationCompleted
            End If
            ' Errors are reported later in the completion args, not thrown here.
            Me.InvokeAsync("consultarFormasPago", New Object() {authRequest}, Me.consultarFormasPagoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for consultarFormasPagoAsync.
        ''' </summary>
        Private Sub OnconsultarFormasPagoOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarFormasPagoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is the value given to consultarFormasPagoAsync, or Nothing from the
                ' short overload.
                RaiseEvent consultarFormasPagoCompleted(Me, New consultarFormasPagoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsct/CTService/consultarTiposItem", RequestElementName:="consultarTiposItemRequest", RequestNamespace:="http://ar.gob.afip.wsct/CTService/", ResponseNamespace:="http://ar.gob.afip.wsct/CTService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposItem(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposItemReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposItemReturnType
            ' Blocks until the reply arrives or Timeout runs out.
            Dim results() As Object = Me.Invoke("consultarTiposItem", New Object() {authRequest})
            ' Returns Nothing when the reply has no consultarTiposItemReturn element.
            Return CType(results(0),ConsultarTiposItemReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposItemAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarTiposItemAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposItemAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Creates the consultarTiposItem callback the first time only.
            If (Me.consultarTiposItemOperationCompleted Is Nothing) Then
                Me.consultarTiposItemOperationCompleted = AddressOf Me.OnconsultarTiposItemOperationCompleted
            End If
            ' The call is queued and control returns at once.
            Me.InvokeAsync("consultarTiposItem", New Object() {authRequest}, Me.consultarTiposItemOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for consultarTiposItemAsync.
        ''' </summary>
        Private Sub OnconsultarTiposItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised through the hidden event field checked just above.
                RaiseEvent consultarTiposItemCompleted(Me, New consultarTiposItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsct/CTService/consultarCodigosItemTurismo", RequestElementName:="consultarCodigosItemTurismoRequest", RequestNamespace:="http://ar.gob.afip.wsct/CTService/", ResponseNamespace:="http://ar.gob.afip.wsct/CTService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCodigosItemTurismo(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarCodigosItemTurismoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigosItemTurismoReturnType
            ' A fault answer is thrown as SoapException and never reaches the cast.
            Dim results() As Object = Me.Invoke("consultarCodigosItemTurismo", New Object() {authRequest})
            ' Returns Nothing when the reply has no consultarCodigosItemTurismoReturn element.
            Return CType(results(0),ConsultarCodigosItemTurismoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarCodigosItemTurismoAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarCodigosItemTurismoAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarCodigosItemTurismoAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Creates the consultarCodigosItemTurismo callback the first time only.
            If (Me.consultarCodigosItemTurismoOperationCompleted Is Nothing) Then
                Me.consultarCodigosItemTurismoOperationCompleted = AddressOf Me.OnconsultarCodigosItemTurismoOperationCompleted
            End If
            ' The name string must equal the blocking method's name for the layout lookup.
            Me.InvokeAsync("consultarCodigosItemTurismo", New Object() {authRequest}, Me.consultarCodigosItemTurismoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for consultarCodigosItemTurismoAsync.
        ''' </summary>
        Private Sub OnconsultarCodigosItemTurismoOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCodigosItemTurismoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should check Error and Cancelled before using the reply.
                RaiseEvent consultarCodigosItemTurismoCompleted(Me, New consultarCodigosItemTurismoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsct/CTService/consultarRelacionEmisorReceptor", RequestElementName:="consultarRelacionEmisorReceptorRequest", RequestNamespace:="http://ar.gob.afip.wsct/CTService/", ResponseNamespace:="http://ar.gob.afip.wsct/CTService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRelacionEmisorReceptor(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarRelacionEmisorReceptorReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRelacionEmisorReceptorReturnType
            ' The wrapper element is consultarRelacionEmisorReceptorRequest, and its only child is
            ' the auth block.
            Dim results() As Object = Me.Invoke("consultarRelacionEmisorReceptor", New Object() {authRequest})
            ' Returns Nothing when the reply has no consultarRelacionEmisorReceptorReturn element.
            Return CType(results(0),ConsultarRelacionEmisorReceptorReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarRelacionEmisorReceptorAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarRelacionEmisorReceptorAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarRelacionEmisorReceptorAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Creates the consultarRelacionEmisorReceptor callback the first time only.
            If (Me.consultarRelacionEmisorReceptorOperationCompleted Is Nothing) Then
                Me.consultarRelacionEmisorReceptorOperationCompleted = AddressOf Me.OnconsultarRelacionEmisorReceptorOperationCompleted
            End If
            ' This returns before the service answers; the result arrives through
            ' consultarRelacionEmisorReceptorCompleted.
            Me.InvokeAsync("consultarRelacionEmisorReceptor", New Object() {authRequest}, Me.consultarRelacionEmisorReceptorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for consultarRelacionEmisorReceptorAsync.
        ''' </summary>
        Private Sub OnconsultarRelacionEmisorReceptorOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarRelacionEmisorReceptorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args are passed through unchanged from InvokeAsync's report.
                RaiseEvent consultarRelacionEmisorReceptorCompleted(Me, New consultarRelacionEmisorReceptorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsct/CTService/consultarTiposCuenta", RequestElementName:="consultarTiposCuentaRequest", RequestNamespace:="http://ar.gob.afip.wsct/CTService/", ResponseNamespace:="http://ar.gob.afip.wsct/CTService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposCuenta(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposCuentaReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposCuentaReturnType
            ' Blocks the calling thread until the service answers or Timeout runs out.
            Dim results() As Object = Me.Invoke("consultarTiposCuenta", New Object() {authRequest})
            ' Returns Nothing when the reply has no consultarTiposCuentaReturn element.
            Return CType(results(0),ConsultarTiposCuentaReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposCuentaAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarTiposCuentaAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposCuentaAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Creates the consultarTiposCuenta callback the first time only.
            If (Me.consultarTiposCuentaOperationCompleted Is Nothing) Then
                Me.consultarTiposCuentaOperationCompleted = AddressOf Me.OnconsultarTiposCuentaOperationCompleted
            End If
            ' Failures show up only in the Error of the completion args.
            Me.InvokeAsync("consultarTiposCuenta", New Object() {authRequest}, Me.consultarTiposCuentaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for consultarTiposCuentaAsync.
        ''' </summary>
        Private Sub OnconsultarTiposCuentaOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposCuentaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The proxy is the sender, and UserState identifies the call.
                RaiseEvent consultarTiposCuentaCompleted(Me, New consultarTiposCuentaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsct/CTService/consultarTiposTarjeta", RequestElementName:="consultarTiposTarjetaRequest", RequestNamespace:="http://ar.gob.afip.wsct/CTService/", ResponseNamespace:="http://ar.gob.afip.wsct/CTService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposTarjeta(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal formaPago As Short) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposTarjetaReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposTarjetaReturnType
            ' formaPago is sent as a Short next to the auth block, so the same narrowing rule as
            ' for the voucher codes applies.
            Dim results() As Object = Me.Invoke("consultarTiposTarjeta", New Object() {authRequest, formaPago})
            ' Returns Nothing when the reply has no consultarTiposTarjetaReturn element.
            Return CType(results(0),ConsultarTiposTarjetaReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposTarjetaAsync(ByVal authRequest As AuthRequestType, ByVal formaPago As Short)
            ' Forwards formaPago unchanged. Passing Nothing for it gives 0, which is then sent as
            ' the value.
            Me.consultarTiposTarjetaAsync(authRequest, formaPago, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposTarjetaAsync(ByVal authRequest As AuthRequestType, ByVal formaPago As Short, ByVal userState As Object)
            ' Creates the consultarTiposTarjeta callback the first time only.
            If (Me.consultarTiposTarjetaOperationCompleted Is Nothing) Then
                Me.consultarTiposTarjetaOperationCompleted = AddressOf Me.OnconsultarTiposTarjetaOperationCompleted
            End If
            ' The array order is authRequest, then formaPago, the same as in the blocking method's
            ' parameters.
            Me.InvokeAsync("consultarTiposTarjeta", New Object() {authRequest, formaPago}, Me.consultarTiposTarjetaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for consultarTiposTarjetaAsync, the last of the typed completion handlers.
        ''' </summary>
        Private Sub OnconsultarTiposTarjetaOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposTarjetaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As in every handler above, Error and Cancelled are passed through, and the event
                ' is raised even for a failed call.
                RaiseEvent consultarTiposTarjetaCompleted(Me, New consultarTiposTarjetaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending async call that was started with this userState. Give each call
            ' a distinct userState so that one call can be cancelled without touching the others.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for the host name localhost, in any letter case, on port 1024 or
        ''' higher. Example: localhost on port 8080 gives True. localhost with no port gives False,
        ''' because the scheme default (80 for http) is used. A numeric loopback address also gives
        ''' False, since only the host name is compared.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False here, before System.Uri is reached, which would otherwise
            ' throw on it.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' An unset URL counts as not local, so the constructor and the Url setter treat it
                ' the same as a remote address.
                Return false
            End If
            ' A relative or malformed URL makes this constructor throw UriFormatException. That
            ' exception reaches whoever called the class constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The port is tested first, and the host is compared only when the port is 1024 or
            ' above. When no port is written, Uri.Port is the scheme default, 80 for http and 443
            ' for https, so both give False. Example: localhost on port 1023 gives False, and
            ' localhost on port 1024 gives True.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' A True here is what makes the constructor grant default credentials, and what
                ' lets the Url setter withdraw them later.
                Return true
            End If
            ' Every other host, and every port below 1024, ends here.
            Return false
        End Function
    End Class
    
End Namespace
