Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace rhAFIPTest
    
    ''' <summary>
    ''' Blocking and event-based asynchronous SOAP client for the RemHarinaService binding. Each
    ''' operation has three parts: a blocking function, a pair of ...Async subs that return at once,
    ''' and a private callback that raises the matching ...Completed event. Every call sends the
    ''' SOAPAction URI named in its attribute, and its request and response element names must match
    ''' what the service expects. DebuggerStepThrough makes the debugger step over these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="RemHarinaServiceSOAP", [Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class RemHarinaService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegates, one per operation. Each is created on the first async call of its
        ''' operation and reused for every later call.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound once to OngenerarRemitoOperationCompleted and passed to InvokeAsync on every
        ''' generarRemitoAsync call, so all async generarRemito completions go through that one
        ''' handler.
        ''' </summary>
        Private generarRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Stays Nothing until the first autorizarRemitoAsync call on this instance, which points
        ''' it at OnautorizarRemitoOperationCompleted.
        ''' </summary>
        Private autorizarRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes finished anularRemitoAsync calls to OnanularRemitoOperationCompleted, the only
        ''' code that raises anularRemitoCompleted.
        ''' </summary>
        Private anularRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private emitirRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private registrarRecepcionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Used only by modificarViajeAsync. The blocking modificarViaje never reads it.
        ''' </summary>
        Private modificarViajeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private informarContingenciaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarUltimoRemitoEmitidoAsync. Its result type,
        ''' ConsultarRemitoReturnType, is shared with consultarRemito, but its completion field and
        ''' event are its own.
        ''' </summary>
        Private consultarUltimoRemitoEmitidoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for consultarRemitoAsync. It is a separate field from the one for
        ''' consultarEstadosRemito, although both operations take identical arguments.
        ''' </summary>
        Private consultarRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarTiposComprobanteAsync. Each catalog operation keeps its own field,
        ''' so their events stay separate even where they share a response type.
        ''' </summary>
        Private consultarTiposComprobanteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarTiposEstadoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarTiposContingenciaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarCodigosDomicilioOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarPuntosEmisionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarTiposMercaderiaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarUnidadesVentaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarTiposEmbalajeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarRemitosEmisorAsync. The issuer, authorizer and receiver queries
        ''' each have their own field and event, though all three return ConsultarRemitosReturnType.
        ''' </summary>
        Private consultarRemitosEmisorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarRemitosAutorizadorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarRemitosReceptorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarEstadosRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private registrarReingresoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private registrarRedestinoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarPaisesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarAduanasAsync, the only async operation whose arguments carry token
        ''' and sign directly instead of an AuthRequestType.
        ''' </summary>
        Private consultarAduanasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarProvinciasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private registrarExportacionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarReceptoresValidosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has assigned UseDefaultCredentials, or when the starting URL was
        ''' not local. While it is False, the Url setter may turn default credentials off when the
        ''' endpoint moves away from a local address.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Points the client at the endpoint held in application settings. A localhost URL on port
        ''' 1024 or above turns on the process's default credentials. Any other URL leaves
        ''' credentials as the caller sets them.
        ''' </summary>
        Public Sub New()
            ' In VB an explicit MyBase.New has to be the first statement, so the base
            ' SoapHttpClientProtocol is fully built before the settings URL and the credential
            ' choice are applied below.
            MyBase.New
            ' This assignment goes through the shadowed Url setter. The base URL holds no address
            ' yet, so the setter's check on the old URL is False and credentials are left alone.
            Me.Url = Global.WSAFIPFE.My.MySettings.Default.WSAFIPFE_rhAFIPTest_RemHarinaService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Setting UseDefaultCredentials through the shadowed property marks the choice as
                ' explicit. The next line must come after it to clear that mark, so the setting
                ' counts as automatic and a later move to a non-local Url can switch it back off.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting URL marks credentials as explicit. Later Url changes then
                ' never alter UseDefaultCredentials on their own, and its base default stays until
                ' the caller sets it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can also switch off default
        ''' credentials that the constructor turned on automatically.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reading needs no extra logic. The property is shadowed so that the setter can
                ' compare the old URL with the new one.
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are cleared only when three things hold: the current URL is
                ' local, the setting was made automatically by the constructor, and the new URL is
                ' not local. For example, a localhost URL on port 8080 replaced by a remote host
                ' clears it, but replacing it with localhost on port 9090 keeps it. The test reads
                ' MyBase.Url before the assignment below, so these two statements must stay in
                ' this order.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly so that
                    ' useDefaultCredentialsSetExplicitly stays False. Going through the shadowed
                    ' property would mark the value as the caller's.
                    MyBase.UseDefaultCredentials = false
                End If
                ' This line runs only if the test above did not throw. AndAlso stops early, so the
                ' new value is parsed there only when the old URL is local and the flag is False.
                ' In that case a relative value throws UriFormatException and the endpoint stays
                ' as it was. In every other case the value goes straight to the base property
                ' unparsed.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment here, even of the value already held, makes the choice the caller's.
        ''' After that, Url changes never alter it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reading leaves useDefaultCredentialsSetExplicitly untouched. Only an assignment
                ' through the setter below marks the choice.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Callers' assignments land here. The Url setter writes
                ' MyBase.UseDefaultCredentials itself, so an automatic change made there never
                ' counts as the caller's choice.
                MyBase.UseDefaultCredentials = value
                ' After this, the flag returns to False only through the constructor line that
                ' follows the constructor's own automatic assignment. A caller's choice therefore
                ' survives every later Url change.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each ...Completed event is raised only for calls started through the matching ...Async
        ''' method, never for the blocking function. A failure of an async call arrives as Error in
        ''' the event arguments instead of being thrown to the caller.
        ''' </summary>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        ''' <summary>
        ''' Its arguments wrap the call's Results array. The first item is the RemitoReturnType read
        ''' from generarRemitoReturn, the same object the blocking generarRemito returns.
        ''' </summary>
        Public Event generarRemitoCompleted As generarRemitoCompletedEventHandler
        
        ''' <summary>
        ''' The first Results item handlers receive is the OperacionReturnType read from
        ''' operacionReturn.
        ''' </summary>
        Public Event autorizarRemitoCompleted As autorizarRemitoCompletedEventHandler
        
        ''' <summary>
        ''' Raised once for each anularRemitoAsync call that finishes. The payload type is
        ''' OperacionReturnType.
        ''' </summary>
        Public Event anularRemitoCompleted As anularRemitoCompletedEventHandler
        
        ''' <summary>
        ''' emitirRemito answers with RemitoReturnType rather than the operacionReturn type, so a
        ''' handler shared with modificarViajeCompleted would need two different casts.
        ''' </summary>
        Public Event emitirRemitoCompleted As emitirRemitoCompletedEventHandler
        
        ''' <summary>
        ''' Results(0) here is an OperacionReturnType, as for the other registering operations.
        ''' </summary>
        Public Event registrarRecepcionCompleted As registrarRecepcionCompletedEventHandler
        
        ''' <summary>
        ''' Carries the same OperacionReturnType payload as autorizarRemitoCompleted, but is raised
        ''' only for modificarViajeAsync calls.
        ''' </summary>
        Public Event modificarViajeCompleted As modificarViajeCompletedEventHandler
        
        ''' <summary>
        ''' Results(0) is an OperacionReturnType for the contingency report.
        ''' </summary>
        Public Event informarContingenciaCompleted As informarContingenciaCompletedEventHandler
        
        ''' <summary>
        ''' Results(0) is a ConsultarRemitoReturnType, so the same handler body can read this event
        ''' and consultarRemitoCompleted.
        ''' </summary>
        Public Event consultarUltimoRemitoEmitidoCompleted As consultarUltimoRemitoEmitidoCompletedEventHandler
        
        ''' <summary>
        ''' Carries ConsultarRemitoReturnType in the first Results item.
        ''' </summary>
        Public Event consultarRemitoCompleted As consultarRemitoCompletedEventHandler
        
        ''' <summary>
        ''' Results(0) is ConsultarCodigoDescripcionReturnType, the payload five other catalog
        ''' events also carry.
        ''' </summary>
        Public Event consultarTiposComprobanteCompleted As consultarTiposComprobanteCompletedEventHandler
        
        ''' <summary>
        ''' Results(0) is ConsultarCodigoDescripcionStringReturnType, not the type that the other
        ''' catalog events carry.
        ''' </summary>
        Public Event consultarTiposEstadoCompleted As consultarTiposEstadoCompletedEventHandler
        
        ''' <summary>
        ''' Carries ConsultarCodigoDescripcionReturnType, as consultarTiposComprobanteCompleted
        ''' does.
        ''' </summary>
        Public Event consultarTiposContingenciaCompleted As consultarTiposContingenciaCompletedEventHandler
        
        ''' <summary>
        ''' Results(0) is a ConsultarCodigosDomicilioReturnType for the taxpayer number that was
        ''' passed in.
        ''' </summary>
        Public Event consultarCodigosDomicilioCompleted As consultarCodigosDomicilioCompletedEventHandler
        
        ''' <summary>
        ''' Results(0) is a ConsultarPuntosEmisionReturnType.
        ''' </summary>
        Public Event consultarPuntosEmisionCompleted As consultarPuntosEmisionCompletedEventHandler
        
        ''' <summary>
        ''' Same payload type as the other code catalogs, ConsultarCodigoDescripcionReturnType.
        ''' </summary>
        Public Event consultarTiposMercaderiaCompleted As consultarTiposMercaderiaCompletedEventHandler
        
        ''' <summary>
        ''' Also carries ConsultarCodigoDescripcionReturnType.
        ''' </summary>
        Public Event consultarUnidadesVentaCompleted As consultarUnidadesVentaCompletedEventHandler
        
        ''' <summary>
        ''' Carries the shared catalog type, ConsultarCodigoDescripcionReturnType.
        ''' </summary>
        Public Event consultarTiposEmbalajeCompleted As consultarTiposEmbalajeCompletedEventHandler
        
        ''' <summary>
        ''' Results(0) is ConsultarRemitosReturnType. The authorizer and receiver events carry the
        ''' same type but are raised separately.
        ''' </summary>
        Public Event consultarRemitosEmisorCompleted As consultarRemitosEmisorCompletedEventHandler
        
        ''' <summary>
        ''' Carries ConsultarRemitosReturnType and is raised only for
        ''' consultarRemitosAutorizadorAsync.
        ''' </summary>
        Public Event consultarRemitosAutorizadorCompleted As consultarRemitosAutorizadorCompletedEventHandler
        
        ''' <summary>
        ''' Carries ConsultarRemitosReturnType and is raised only for consultarRemitosReceptorAsync.
        ''' </summary>
        Public Event consultarRemitosReceptorCompleted As consultarRemitosReceptorCompletedEventHandler
        
        ''' <summary>
        ''' Results(0) is ConsultarEstadosRemitoReturnType, not the type consultarRemitoCompleted
        ''' carries, even though the two requests take the same arguments.
        ''' </summary>
        Public Event consultarEstadosRemitoCompleted As consultarEstadosRemitoCompletedEventHandler
        
        ''' <summary>
        ''' Carries an OperacionReturnType for the re-entry.
        ''' </summary>
        Public Event registrarReingresoCompleted As registrarReingresoCompletedEventHandler
        
        ''' <summary>
        ''' Results(0) is a RemitoReturnType, the type generarRemito and emitirRemito also return.
        ''' </summary>
        Public Event registrarRedestinoCompleted As registrarRedestinoCompletedEventHandler
        
        ''' <summary>
        ''' Results(0) is ConsultarPaisesReturnType, read from the consultarCodigosPaisReturn
        ''' element.
        ''' </summary>
        Public Event consultarPaisesCompleted As consultarPaisesCompletedEventHandler
        
        ''' <summary>
        ''' Carries ConsultarCodigoDescripcionReturnType, although the request behind it had no
        ''' AuthRequestType.
        ''' </summary>
        Public Event consultarAduanasCompleted As consultarAduanasCompletedEventHandler
        
        ''' <summary>
        ''' Results(0) is ConsultarProvinciasReturnType.
        ''' </summary>
        Public Event consultarProvinciasCompleted As consultarProvinciasCompletedEventHandler
        
        ''' <summary>
        ''' Carries an OperacionReturnType, as registrarRecepcionCompleted does.
        ''' </summary>
        Public Event registrarExportacionCompleted As registrarExportacionCompletedEventHandler
        
        ''' <summary>
        ''' Results(0) is a consultarReceptoresValidosReturnType.
        ''' </summary>
        Public Event consultarReceptoresValidosCompleted As consultarReceptoresValidosCompletedEventHandler
        
        ''' <summary>
        ''' A no-argument check call. Unlike every other operation it uses the Bare parameter style,
        ''' so there is no request wrapper element. The response root is dummyResponse in the
        ''' service namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/dummy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("dummyResponse", [Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")> DummyResponseType
            ' New Object(-1) {} is a zero-length array, matching the empty parameter list.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' results(0) is the single response body. A SOAP fault is thrown from Invoke as a
            ' SoapException, so this line is not reached in that case.
            Return CType(results(0),DummyResponseType)
        End Function
        
        ''' <summary>
        ''' Passes no user state, so the dummyCompleted arguments carry Nothing as UserState, and a
        ''' handler cannot tell two such calls apart.
        ''' </summary>
        Public Overloads Sub dummyAsync()
            ' Forwards to the userState overload, which does the delegate setup. Every operation's
            ' short async overload below has this same shape.
            Me.dummyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back unchanged in the event arguments, so a handler can tell concurrent
        ''' calls apart. It must differ from the state of any call still pending on this instance,
        ''' because the base class tracks pending calls by it.
        ''' </summary>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' Creating the delegate only once keeps a single instance per operation for the life
            ' of the client. InvokeAsync posts the completion through it.
            If (Me.dummyOperationCompleted Is Nothing) Then
                ' AddressOf Me ties the delegate to this instance, so completions always raise
                ' this client's own dummyCompleted event.
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' Returns at once. The outcome arrives later in OndummyOperationCompleted.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an async dummy call ends, whether it succeeded, failed or was cancelled. It is
        ''' posted to the synchronization context that was current when the call started, so in a UI
        ''' program handlers run on that thread.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' dummyCompletedEvent is the hidden backing field of the dummyCompleted event. When no
            ' handler is attached, the outcome is dropped without building event arguments.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                ' The base class always passes an InvokeCompletedEventArgs here. Its Results,
                ' Error, Cancelled and UserState are copied into the event arguments.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' dummyCompletedEventArgs gets the same Results array the blocking path reads, so
                ' its first element is the DummyResponseType that dummy would have returned.
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Creates a delivery note from remito. idReqCliente is the caller's own request number;
        ''' consultarRemito and consultarEstadosRemito also accept it as a lookup key, so it is
        ''' worth keeping for later queries. The answer is a RemitoReturnType under
        ''' generarRemitoReturn.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/generarRemito", RequestElementName:="generarRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReqCliente As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal remito As RemitoBaseType) As <System.Xml.Serialization.XmlElementAttribute("generarRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RemitoReturnType
            ' Argument order in this array must match the declared parameters, because Invoke maps
            ' values by position onto the request elements.
            Dim results() As Object = Me.Invoke("generarRemito", New Object() {authRequest, idReqCliente, remito})
            ' A Wrapped operation with no ByRef parameters returns only its result, so results
            ' holds one element and index 0 is the generarRemitoReturn value.
            Return CType(results(0),RemitoReturnType)
        End Function
        
        ''' <summary>
        ''' Async form with no user state. The outcome arrives through generarRemitoCompleted, and
        ''' the same positional order as the blocking call applies.
        ''' </summary>
        Public Overloads Sub generarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal idReqCliente As Long, ByVal remito As RemitoBaseType)
            ' With Nothing as userState the handler has nothing to match on. The overload below
            ' takes a state object for calls that must be told apart or cancelled.
            Me.generarRemitoAsync(authRequest, idReqCliente, remito, Nothing)
        End Sub
        
        Public Overloads Sub generarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal idReqCliente As Long, ByVal remito As RemitoBaseType, ByVal userState As Object)
            If (Me.generarRemitoOperationCompleted Is Nothing) Then
                Me.generarRemitoOperationCompleted = AddressOf Me.OngenerarRemitoOperationCompleted
            End If
            ' Sends the same three values in the same order as the blocking generarRemito, so both
            ' paths produce an identical generarRemitoRequest body. Only the delivery of the
            ' answer differs.
            Me.InvokeAsync("generarRemito", New Object() {authRequest, idReqCliente, remito}, Me.generarRemitoOperationCompleted, userState)
        End Sub
        
        Private Sub OngenerarRemitoOperationCompleted(ByVal arg As Object)
            ' Reads the hidden generarRemitoCompletedEvent field. With no subscriber, the outcome
            ' of the finished call, including any error, is dropped without notice.
            If (Not (Me.generarRemitoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState passes back unchanged, so a handler can match this completion to the
                ' object that was given to generarRemitoAsync.
                RaiseEvent generarRemitoCompleted(Me, New generarRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the authorization decision in estado for the note codRemito. The answer is the
        ''' operacionReturn element, which is also used by anularRemito, registrarRecepcion,
        ''' modificarViaje, informarContingencia, registrarReingreso and registrarExportacion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/autorizarRemito", RequestElementName:="autorizarRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function autorizarRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estado As AutorizacionSimpleType) As <System.Xml.Serialization.XmlElementAttribute("operacionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> OperacionReturnType
            ' Values bind to the signature by index, so authRequest, codRemito and estado fill the
            ' first, second and third child elements of autorizarRemitoRequest.
            Dim results() As Object = Me.Invoke("autorizarRemito", New Object() {authRequest, codRemito, estado})
            ' operacionReturn is deserialized as OperacionReturnType. Six other operations cast
            ' their first result to this same type.
            Return CType(results(0),OperacionReturnType)
        End Function
        
        Public Overloads Sub autorizarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal estado As AutorizacionSimpleType)
            ' Forwards with Nothing as userState, so no state reaches autorizarRemitoCompleted.
            Me.autorizarRemitoAsync(authRequest, codRemito, estado, Nothing)
        End Sub
        
        Public Overloads Sub autorizarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal estado As AutorizacionSimpleType, ByVal userState As Object)
            If (Me.autorizarRemitoOperationCompleted Is Nothing) Then
                Me.autorizarRemitoOperationCompleted = AddressOf Me.OnautorizarRemitoOperationCompleted
            End If
            ' Returns as soon as the request is started. The authorization result arrives later
            ' through OnautorizarRemitoOperationCompleted.
            Me.InvokeAsync("autorizarRemito", New Object() {authRequest, codRemito, estado}, Me.autorizarRemitoOperationCompleted, userState)
        End Sub
        
        Private Sub OnautorizarRemitoOperationCompleted(ByVal arg As Object)
            If (Not (Me.autorizarRemitoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled travel with Results, so a handler learns of a fault or a
                ' cancellation from the same arguments that would carry the OperacionReturnType.
                RaiseEvent autorizarRemitoCompleted(Me, New autorizarRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the note codRemito and sends observacion as free text with it. The answer is
        ''' operacionReturn.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/anularRemito", RequestElementName:="anularRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function anularRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal observacion As String) As <System.Xml.Serialization.XmlElementAttribute("operacionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> OperacionReturnType
            ' observacion is a String. A Nothing value is left out of the request by the
            ' serializer instead of being sent as an empty element.
            Dim results() As Object = Me.Invoke("anularRemito", New Object() {authRequest, codRemito, observacion})
            ' Returns the operacionReturn element as an OperacionReturnType, the same shape
            ' autorizarRemito answers with.
            Return CType(results(0),OperacionReturnType)
        End Function
        
        Public Overloads Sub anularRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal observacion As String)
            ' Supplies Nothing as the user state for anularRemitoAsync.
            Me.anularRemitoAsync(authRequest, codRemito, observacion, Nothing)
        End Sub
        
        Public Overloads Sub anularRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal observacion As String, ByVal userState As Object)
            If (Me.anularRemitoOperationCompleted Is Nothing) Then
                Me.anularRemitoOperationCompleted = AddressOf Me.OnanularRemitoOperationCompleted
            End If
            ' Starts the anularRemitoRequest and returns before the service has acted on it, so
            ' the caller must not treat the note as cancelled until anularRemitoCompleted reports
            ' success.
            Me.InvokeAsync("anularRemito", New Object() {authRequest, codRemito, observacion}, Me.anularRemitoOperationCompleted, userState)
        End Sub
        
        Private Sub OnanularRemitoOperationCompleted(ByVal arg As Object)
            If (Not (Me.anularRemitoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds anularRemitoCompletedEventArgs from the four parts of invokeArgs, in the
                ' order its constructor takes them: Results, Error, Cancelled, UserState.
                RaiseEvent anularRemitoCompleted(Me, New anularRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Issues codRemito with the trip data in viaje. modificarViaje takes the same arguments,
        ''' but this call answers with a RemitoReturnType under emitirRemitoReturn rather than
        ''' operacionReturn.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/emitirRemito", RequestElementName:="emitirRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function emitirRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal viaje As ViajeType) As <System.Xml.Serialization.XmlElementAttribute("emitirRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RemitoReturnType
            ' codRemito and viaje fill the second and third request elements. modificarViaje sends
            ' the same pair under a different SOAPAction and request element name.
            Dim results() As Object = Me.Invoke("emitirRemito", New Object() {authRequest, codRemito, viaje})
            ' Cast to RemitoReturnType, read from emitirRemitoReturn, where modificarViaje's
            ' answer is cast to OperacionReturnType.
            Return CType(results(0),RemitoReturnType)
        End Function
        
        Public Overloads Sub emitirRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal viaje As ViajeType)
            ' Forwards to the userState overload with Nothing.
            Me.emitirRemitoAsync(authRequest, codRemito, viaje, Nothing)
        End Sub
        
        Public Overloads Sub emitirRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal viaje As ViajeType, ByVal userState As Object)
            If (Me.emitirRemitoOperationCompleted Is Nothing) Then
                ' Set only once. A second emitirRemitoAsync call finds the field already set and
                ' reuses this delegate.
                Me.emitirRemitoOperationCompleted = AddressOf Me.OnemitirRemitoOperationCompleted
            End If
            ' The array order matches emitirRemito's signature, which InvokeAsync needs for the
            ' same positional mapping as Invoke.
            Me.InvokeAsync("emitirRemito", New Object() {authRequest, codRemito, viaje}, Me.emitirRemitoOperationCompleted, userState)
        End Sub
        
        Private Sub OnemitirRemitoOperationCompleted(ByVal arg As Object)
            If (Not (Me.emitirRemitoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the outcome to emitirRemitoCompleted subscribers on the synchronization
                ' context that was current when emitirRemitoAsync was called.
                RaiseEvent emitirRemitoCompleted(Me, New emitirRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Records receipt of codRemito. fecha is sent with XML type date, so only its calendar day
        ''' is written; a value holding 15:30 loses the time. Each MercaderiaKgType goes out as a
        ''' recepcionMercaderia element inside the arrayRecepcionMercaderia wrapper. The answer is
        ''' the shared operacionReturn element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/registrarRecepcion", RequestElementName:="registrarRecepcionRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function registrarRecepcion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fecha As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal aceptado As SiNoSimpleType, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlArrayItemAttribute("recepcionMercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal arrayRecepcionMercaderia() As MercaderiaKgType) As <System.Xml.Serialization.XmlElementAttribute("operacionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> OperacionReturnType
            ' fecha goes into the array as a Date. The parameter's date attribute, not this array,
            ' decides that only the day is written.
            Dim results() As Object = Me.Invoke("registrarRecepcion", New Object() {authRequest, codRemito, fecha, aceptado, arrayRecepcionMercaderia})
            ' Returns the single operacionReturn element as an OperacionReturnType.
            Return CType(results(0),OperacionReturnType)
        End Function
        
        Public Overloads Sub registrarRecepcionAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal fecha As Date, ByVal aceptado As SiNoSimpleType, ByVal arrayRecepcionMercaderia() As MercaderiaKgType)
            ' Five arguments plus Nothing as userState. fecha still loses its time of day on this
            ' path, because serialization follows the blocking method's parameter attributes.
            Me.registrarRecepcionAsync(authRequest, codRemito, fecha, aceptado, arrayRecepcionMercaderia, Nothing)
        End Sub
        
        Public Overloads Sub registrarRecepcionAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal fecha As Date, ByVal aceptado As SiNoSimpleType, ByVal arrayRecepcionMercaderia() As MercaderiaKgType, ByVal userState As Object)
            If (Me.registrarRecepcionOperationCompleted Is Nothing) Then
                Me.registrarRecepcionOperationCompleted = AddressOf Me.OnregistrarRecepcionOperationCompleted
            End If
            ' fecha, aceptado and arrayRecepcionMercaderia keep the blocking call's positions, so
            ' the date-only rule and the recepcionMercaderia item name apply here as well.
            Me.InvokeAsync("registrarRecepcion", New Object() {authRequest, codRemito, fecha, aceptado, arrayRecepcionMercaderia}, Me.registrarRecepcionOperationCompleted, userState)
        End Sub
        
        Private Sub OnregistrarRecepcionOperationCompleted(ByVal arg As Object)
            ' Without a registrarRecepcionCompleted subscriber, the receipt result is dropped and
            ' invokeArgs is never built.
            If (Not (Me.registrarRecepcionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState go to
                ' registrarRecepcionCompletedEventArgs unchanged.
                RaiseEvent registrarRecepcionCompleted(Me, New registrarRecepcionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Changes the trip data of codRemito. The arguments match emitirRemito, but the answer is
        ''' the shared operacionReturn element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/modificarViaje", RequestElementName:="modificarViajeRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function modificarViaje(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal viaje As ViajeType) As <System.Xml.Serialization.XmlElementAttribute("operacionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> OperacionReturnType
            ' Sends codRemito and viaje exactly as emitirRemito does. Only the operation name, and
            ' with it the SOAPAction, differs.
            Dim results() As Object = Me.Invoke("modificarViaje", New Object() {authRequest, codRemito, viaje})
            ' The answer comes from operacionReturn, so the cast is to OperacionReturnType, not
            ' the RemitoReturnType that emitirRemito returns.
            Return CType(results(0),OperacionReturnType)
        End Function
        
        Public Overloads Sub modificarViajeAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal viaje As ViajeType)
            ' Supplies Nothing as the user state for modificarViajeAsync.
            Me.modificarViajeAsync(authRequest, codRemito, viaje, Nothing)
        End Sub
        
        Public Overloads Sub modificarViajeAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal viaje As ViajeType, ByVal userState As Object)
            If (Me.modificarViajeOperationCompleted Is Nothing) Then
                Me.modificarViajeOperationCompleted = AddressOf Me.OnmodificarViajeOperationCompleted
            End If
            ' Returns at once. The trip change is confirmed only when modificarViajeCompleted
            ' arrives without Error or Cancelled.
            Me.InvokeAsync("modificarViaje", New Object() {authRequest, codRemito, viaje}, Me.modificarViajeOperationCompleted, userState)
        End Sub
        
        Private Sub OnmodificarViajeOperationCompleted(ByVal arg As Object)
            If (Not (Me.modificarViajeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the posting context, so a UI handler may touch controls directly.
                RaiseEvent modificarViajeCompleted(Me, New modificarViajeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Reports contingencia against the note codRemito. The answer is operacionReturn.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/informarContingencia", RequestElementName:="informarContingenciaRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function informarContingencia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal contingencia As ContingenciaType) As <System.Xml.Serialization.XmlElementAttribute("operacionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> OperacionReturnType
            ' contingencia is the third element, after codRemito, matching the declared parameter
            ' order.
            Dim results() As Object = Me.Invoke("informarContingencia", New Object() {authRequest, codRemito, contingencia})
            ' The answer is the shared operacionReturn element, cast to OperacionReturnType.
            Return CType(results(0),OperacionReturnType)
        End Function
        
        Public Overloads Sub informarContingenciaAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal contingencia As ContingenciaType)
            ' Forwards with Nothing, so an informarContingenciaCompleted handler sees Nothing as
            ' UserState.
            Me.informarContingenciaAsync(authRequest, codRemito, contingencia, Nothing)
        End Sub
        
        Public Overloads Sub informarContingenciaAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal contingencia As ContingenciaType, ByVal userState As Object)
            If (Me.informarContingenciaOperationCompleted Is Nothing) Then
                Me.informarContingenciaOperationCompleted = AddressOf Me.OninformarContingenciaOperationCompleted
            End If
            ' The same three values in the same order as the blocking call.
            Me.InvokeAsync("informarContingencia", New Object() {authRequest, codRemito, contingencia}, Me.informarContingenciaOperationCompleted, userState)
        End Sub
        
        Private Sub OninformarContingenciaOperationCompleted(ByVal arg As Object)
            If (Not (Me.informarContingenciaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the base arguments through unchanged into
                ' informarContingenciaCompletedEventArgs.
                RaiseEvent informarContingenciaCompleted(Me, New informarContingenciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up the last note issued for a document type and emission point. Here both are
        ''' required, while in consultarRemito they are optional. The answer element is named
        ''' consultarUltimoRemitoReturn but maps to ConsultarRemitoReturnType, the type
        ''' consultarRemito returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarUltimoRemitoEmitido", RequestElementName:="consultarUltimoRemitoEmitidoRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarUltimoRemitoEmitido(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal puntoEmision As Integer) As <System.Xml.Serialization.XmlElementAttribute("consultarUltimoRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitoReturnType
            ' tipoComprobante goes in as a Short and puntoEmision as an Integer. Neither has a
            ' ...Specified flag, so both are always written, 0 included.
            Dim results() As Object = Me.Invoke("consultarUltimoRemitoEmitido", New Object() {authRequest, tipoComprobante, puntoEmision})
            ' Casts the consultarUltimoRemitoReturn element to ConsultarRemitoReturnType, the type
            ' consultarRemito also returns.
            Return CType(results(0),ConsultarRemitoReturnType)
        End Function
        
        Public Overloads Sub consultarUltimoRemitoEmitidoAsync(ByVal authRequest As AuthRequestType, ByVal tipoComprobante As Short, ByVal puntoEmision As Integer)
            ' Adds Nothing as userState. tipoComprobante, a Short, holds only -32768 to 32767.
            Me.consultarUltimoRemitoEmitidoAsync(authRequest, tipoComprobante, puntoEmision, Nothing)
        End Sub
        
        Public Overloads Sub consultarUltimoRemitoEmitidoAsync(ByVal authRequest As AuthRequestType, ByVal tipoComprobante As Short, ByVal puntoEmision As Integer, ByVal userState As Object)
            If (Me.consultarUltimoRemitoEmitidoOperationCompleted Is Nothing) Then
                Me.consultarUltimoRemitoEmitidoOperationCompleted = AddressOf Me.OnconsultarUltimoRemitoEmitidoOperationCompleted
            End If
            ' Keeps the blocking call's order: authRequest, then tipoComprobante, then
            ' puntoEmision.
            Me.InvokeAsync("consultarUltimoRemitoEmitido", New Object() {authRequest, tipoComprobante, puntoEmision}, Me.consultarUltimoRemitoEmitidoOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarUltimoRemitoEmitidoOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarUltimoRemitoEmitidoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments carry the ConsultarRemitoReturnType in Results, along with
                ' Error, Cancelled and UserState.
                RaiseEvent consultarUltimoRemitoEmitidoCompleted(Me, New consultarUltimoRemitoEmitidoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Every lookup key is optional and paired with a ...Specified flag. The flags carry
        ''' XmlIgnore, so they are never written themselves; each only decides whether its value is
        ''' written. A key whose flag is False is left out of the request, so its Long, Short or
        ''' Integer value, 0 included, never reaches the service. For example, to look up by
        ''' codRemito alone, pass codRemitoSpecified True and every other flag False; the other
        ''' values may then be anything.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarRemito", RequestElementName:="consultarRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal codRemitoSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReqCliente As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal idReqClienteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal tipoComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal puntoEmision As Integer, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal puntoEmisionSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroComprobante As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal nroComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitEmisorSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitoReturnType
            ' Invoke matches this array by position to the declared parameters, flags included.
            ' Dropping or moving one entry shifts every later value onto the wrong parameter.
            Dim results() As Object = Me.Invoke("consultarRemito", New Object() {authRequest, codRemito, codRemitoSpecified, idReqCliente, idReqClienteSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, cuitEmisor, cuitEmisorSpecified})
            ' Returns the consultarRemitoReturn element. consultarUltimoRemitoEmitido yields the
            ' same ConsultarRemitoReturnType, so the same code can handle both results.
            Return CType(results(0),ConsultarRemitoReturnType)
        End Function
        
        ''' <summary>
        ''' Thirteen arguments: authRequest, then six value-and-flag pairs. For example, codRemito
        ''' 12345 with codRemitoSpecified True and every other flag False sends only authRequest and
        ''' codRemito.
        ''' </summary>
        Public Overloads Sub consultarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReqCliente As Long, ByVal idReqClienteSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean)
            ' Passes all thirteen through in order and adds Nothing as userState.
            Me.consultarRemitoAsync(authRequest, codRemito, codRemitoSpecified, idReqCliente, idReqClienteSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, cuitEmisor, cuitEmisorSpecified, Nothing)
        End Sub
        
        Public Overloads Sub consultarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReqCliente As Long, ByVal idReqClienteSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal userState As Object)
            If (Me.consultarRemitoOperationCompleted Is Nothing) Then
                Me.consultarRemitoOperationCompleted = AddressOf Me.OnconsultarRemitoOperationCompleted
            End If
            ' The flags sit in the array beside their values, so an async lookup leaves out the
            ' same keys the blocking consultarRemito would. With all six flags False, only
            ' authRequest is sent.
            Me.InvokeAsync("consultarRemito", New Object() {authRequest, codRemito, codRemitoSpecified, idReqCliente, idReqClienteSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, cuitEmisor, cuitEmisorSpecified}, Me.consultarRemitoOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarRemitoOperationCompleted(ByVal arg As Object)
            ' Reads the hidden consultarRemitoCompletedEvent field. With no subscriber the lookup
            ' result is dropped.
            If (Not (Me.consultarRemitoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The query result reaches the handler through Results, paired with the userState
                ' given to consultarRemitoAsync.
                RaiseEvent consultarRemitoCompleted(Me, New consultarRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The document-type catalog. This call, consultarTiposContingencia,
        ''' consultarTiposMercaderia, consultarUnidadesVenta, consultarTiposEmbalaje and
        ''' consultarAduanas all answer with ConsultarCodigoDescripcionReturnType under
        ''' codigoDescripcionReturn, so one reader can handle any of them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarTiposComprobante", RequestElementName:="consultarTiposComprobanteRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposComprobante(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' The only argument is authRequest, sent inside consultarTiposComprobanteRequest.
            Dim results() As Object = Me.Invoke("consultarTiposComprobante", New Object() {authRequest})
            ' Casts to ConsultarCodigoDescripcionReturnType, the catalog type shared with five
            ' other operations.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        Public Overloads Sub consultarTiposComprobanteAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarTiposComprobanteAsync(authRequest, Nothing)
        End Sub
        
        Public Overloads Sub consultarTiposComprobanteAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarTiposComprobanteOperationCompleted Is Nothing) Then
                Me.consultarTiposComprobanteOperationCompleted = AddressOf Me.OnconsultarTiposComprobanteOperationCompleted
            End If
            ' Returns at once. The catalog arrives later in consultarTiposComprobanteCompleted.
            Me.InvokeAsync("consultarTiposComprobante", New Object() {authRequest}, Me.consultarTiposComprobanteOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarTiposComprobanteOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposComprobanteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposComprobanteCompleted with the four parts of the base
                ' arguments.
                RaiseEvent consultarTiposComprobanteCompleted(Me, New consultarTiposComprobanteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same response element name as the other catalogs but a different type,
        ''' ConsultarCodigoDescripcionStringReturnType. Code written for
        ''' ConsultarCodigoDescripcionReturnType cannot take its result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarTiposEstado", RequestElementName:="consultarTiposEstadoRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposEstado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionStringReturnType
            ' Sends authRequest alone, as the other catalogs do.
            Dim results() As Object = Me.Invoke("consultarTiposEstado", New Object() {authRequest})
            ' The cast is to ConsultarCodigoDescripcionStringReturnType. The response element name
            ' matches the other catalogs, so only this cast tells them apart.
            Return CType(results(0),ConsultarCodigoDescripcionStringReturnType)
        End Function
        
        Public Overloads Sub consultarTiposEstadoAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarTiposEstadoAsync(authRequest, Nothing)
        End Sub
        
        Public Overloads Sub consultarTiposEstadoAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarTiposEstadoOperationCompleted Is Nothing) Then
                Me.consultarTiposEstadoOperationCompleted = AddressOf Me.OnconsultarTiposEstadoOperationCompleted
            End If
            ' Returns at once. The string-coded state catalog arrives through
            ' consultarTiposEstadoCompleted.
            Me.InvokeAsync("consultarTiposEstado", New Object() {authRequest}, Me.consultarTiposEstadoOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarTiposEstadoOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposEstadoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results passes through unchanged, so a handler must cast its first item to the
                ' String-coded type, not to ConsultarCodigoDescripcionReturnType.
                RaiseEvent consultarTiposEstadoCompleted(Me, New consultarTiposEstadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The contingency-type catalog. It shares the codigoDescripcionReturn element and type
        ''' with the other code catalogs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarTiposContingencia", RequestElementName:="consultarTiposContingenciaRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposContingencia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' Sends authRequest alone inside consultarTiposContingenciaRequest.
            Dim results() As Object = Me.Invoke("consultarTiposContingencia", New Object() {authRequest})
            ' Casts to the shared ConsultarCodigoDescripcionReturnType.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        Public Overloads Sub consultarTiposContingenciaAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarTiposContingenciaAsync(authRequest, Nothing)
        End Sub
        
        Public Overloads Sub consultarTiposContingenciaAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarTiposContingenciaOperationCompleted Is Nothing) Then
                Me.consultarTiposContingenciaOperationCompleted = AddressOf Me.OnconsultarTiposContingenciaOperationCompleted
            End If
            ' Returns at once. The contingency catalog arrives through
            ' consultarTiposContingenciaCompleted.
            Me.InvokeAsync("consultarTiposContingencia", New Object() {authRequest}, Me.consultarTiposContingenciaOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarTiposContingenciaOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposContingenciaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposContingenciaCompleted with Results, Error, Cancelled and
                ' UserState copied from the base arguments.
                RaiseEvent consultarTiposContingenciaCompleted(Me, New consultarTiposContingenciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Lists address codes for the taxpayer number passed in cuitTitularDomicilio. The answer
        ''' is a ConsultarCodigosDomicilioReturnType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarCodigosDomicilio", RequestElementName:="consultarCodigosDomicilioRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCodigosDomicilio(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitTitularDomicilio As Long) As <System.Xml.Serialization.XmlElementAttribute("consultarCodigosDomicilioReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigosDomicilioReturnType
            ' cuitTitularDomicilio is the second element. It is a Long and always written, since
            ' it has no ...Specified flag.
            Dim results() As Object = Me.Invoke("consultarCodigosDomicilio", New Object() {authRequest, cuitTitularDomicilio})
            ' Casts the consultarCodigosDomicilioReturn element to
            ' ConsultarCodigosDomicilioReturnType.
            Return CType(results(0),ConsultarCodigosDomicilioReturnType)
        End Function
        
        Public Overloads Sub consultarCodigosDomicilioAsync(ByVal authRequest As AuthRequestType, ByVal cuitTitularDomicilio As Long)
            ' Forwards with Nothing as userState.
            Me.consultarCodigosDomicilioAsync(authRequest, cuitTitularDomicilio, Nothing)
        End Sub
        
        Public Overloads Sub consultarCodigosDomicilioAsync(ByVal authRequest As AuthRequestType, ByVal cuitTitularDomicilio As Long, ByVal userState As Object)
            If (Me.consultarCodigosDomicilioOperationCompleted Is Nothing) Then
                Me.consultarCodigosDomicilioOperationCompleted = AddressOf Me.OnconsultarCodigosDomicilioOperationCompleted
            End If
            ' The taxpayer number goes in after authRequest, as in the blocking call.
            Me.InvokeAsync("consultarCodigosDomicilio", New Object() {authRequest, cuitTitularDomicilio}, Me.consultarCodigosDomicilioOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarCodigosDomicilioOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCodigosDomicilioCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the address-code result to consultarCodigosDomicilioCompleted subscribers.
                RaiseEvent consultarCodigosDomicilioCompleted(Me, New consultarCodigosDomicilioCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only input is authRequest. The answer is a ConsultarPuntosEmisionReturnType under
        ''' consultarPuntosEmisionReturn.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarPuntosEmision", RequestElementName:="consultarPuntosEmisionRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarPuntosEmision(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarPuntosEmisionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarPuntosEmisionReturnType
            ' Sends authRequest alone inside consultarPuntosEmisionRequest.
            Dim results() As Object = Me.Invoke("consultarPuntosEmision", New Object() {authRequest})
            ' Casts the consultarPuntosEmisionReturn element to ConsultarPuntosEmisionReturnType.
            Return CType(results(0),ConsultarPuntosEmisionReturnType)
        End Function
        
        Public Overloads Sub consultarPuntosEmisionAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarPuntosEmisionAsync(authRequest, Nothing)
        End Sub
        
        Public Overloads Sub consultarPuntosEmisionAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarPuntosEmisionOperationCompleted Is Nothing) Then
                Me.consultarPuntosEmisionOperationCompleted = AddressOf Me.OnconsultarPuntosEmisionOperationCompleted
            End If
            ' Returns at once. The emission points arrive through consultarPuntosEmisionCompleted.
            Me.InvokeAsync("consultarPuntosEmision", New Object() {authRequest}, Me.consultarPuntosEmisionOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarPuntosEmisionOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarPuntosEmisionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarPuntosEmisionCompleted with the base arguments copied across.
                RaiseEvent consultarPuntosEmisionCompleted(Me, New consultarPuntosEmisionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The goods-type catalog. It shares the codigoDescripcionReturn element and type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarTiposMercaderia", RequestElementName:="consultarTiposMercaderiaRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposMercaderia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' Sends authRequest alone inside consultarTiposMercaderiaRequest.
            Dim results() As Object = Me.Invoke("consultarTiposMercaderia", New Object() {authRequest})
            ' Casts to the shared catalog type, ConsultarCodigoDescripcionReturnType.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        Public Overloads Sub consultarTiposMercaderiaAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarTiposMercaderiaAsync(authRequest, Nothing)
        End Sub
        
        Public Overloads Sub consultarTiposMercaderiaAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarTiposMercaderiaOperationCompleted Is Nothing) Then
                Me.consultarTiposMercaderiaOperationCompleted = AddressOf Me.OnconsultarTiposMercaderiaOperationCompleted
            End If
            ' Returns at once. The goods catalog arrives through
            ' consultarTiposMercaderiaCompleted.
            Me.InvokeAsync("consultarTiposMercaderia", New Object() {authRequest}, Me.consultarTiposMercaderiaOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarTiposMercaderiaOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposMercaderiaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposMercaderiaCompleted with the base arguments copied across.
                RaiseEvent consultarTiposMercaderiaCompleted(Me, New consultarTiposMercaderiaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The sales-unit catalog. It shares the codigoDescripcionReturn element and type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarUnidadesVenta", RequestElementName:="consultarUnidadesVentaRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarUnidadesVenta(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' Sends authRequest alone inside consultarUnidadesVentaRequest.
            Dim results() As Object = Me.Invoke("consultarUnidadesVenta", New Object() {authRequest})
            ' Casts to the shared catalog type.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        Public Overloads Sub consultarUnidadesVentaAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarUnidadesVentaAsync(authRequest, Nothing)
        End Sub
        
        Public Overloads Sub consultarUnidadesVentaAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarUnidadesVentaOperationCompleted Is Nothing) Then
                Me.consultarUnidadesVentaOperationCompleted = AddressOf Me.OnconsultarUnidadesVentaOperationCompleted
            End If
            ' Returns at once. The sales-unit catalog arrives through
            ' consultarUnidadesVentaCompleted.
            Me.InvokeAsync("consultarUnidadesVenta", New Object() {authRequest}, Me.consultarUnidadesVentaOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarUnidadesVentaOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarUnidadesVentaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarUnidadesVentaCompleted with the base arguments copied across.
                RaiseEvent consultarUnidadesVentaCompleted(Me, New consultarUnidadesVentaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The packaging-type catalog. It shares the codigoDescripcionReturn element and type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarTiposEmbalaje", RequestElementName:="consultarTiposEmbalajeRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposEmbalaje(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' Sends authRequest alone inside consultarTiposEmbalajeRequest.
            Dim results() As Object = Me.Invoke("consultarTiposEmbalaje", New Object() {authRequest})
            ' Casts to the shared catalog type.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        Public Overloads Sub consultarTiposEmbalajeAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarTiposEmbalajeAsync(authRequest, Nothing)
        End Sub
        
        Public Overloads Sub consultarTiposEmbalajeAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarTiposEmbalajeOperationCompleted Is Nothing) Then
                Me.consultarTiposEmbalajeOperationCompleted = AddressOf Me.OnconsultarTiposEmbalajeOperationCompleted
            End If
            ' Returns at once. The packaging catalog arrives through
            ' consultarTiposEmbalajeCompleted.
            Me.InvokeAsync("consultarTiposEmbalaje", New Object() {authRequest}, Me.consultarTiposEmbalajeOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarTiposEmbalajeOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposEmbalajeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposEmbalajeCompleted with the base arguments copied across.
                RaiseEvent consultarTiposEmbalajeCompleted(Me, New consultarTiposEmbalajeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ptoEmision, rangoFecha and estado are always part of the request. tipoComprobante and
        ''' nroPagina are written only when their ...Specified flags are True; with a flag False,
        ''' its Short value is ignored. The answer is a ConsultarRemitosReturnType under
        ''' consultarRemitosReturn.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarRemitosEmisor", RequestElementName:="consultarRemitosEmisorRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemitosEmisor(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rangoFecha As RangoFechasType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ptoEmision As Integer, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal tipoComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estado As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroPagina As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal nroPaginaSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitosReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitosReturnType
            ' For example, nroPagina 3 with nroPaginaSpecified False sends no nroPagina element,
            ' while nroPagina 0 with the flag True sends 0. Each flag must stay directly after its
            ' value in this array.
            Dim results() As Object = Me.Invoke("consultarRemitosEmisor", New Object() {authRequest, rangoFecha, ptoEmision, tipoComprobante, tipoComprobanteSpecified, estado, nroPagina, nroPaginaSpecified})
            ' Casts the consultarRemitosReturn element to ConsultarRemitosReturnType, the type the
            ' authorizer and receiver queries also return.
            Return CType(results(0),ConsultarRemitosReturnType)
        End Function
        
        Public Overloads Sub consultarRemitosEmisorAsync(ByVal authRequest As AuthRequestType, ByVal rangoFecha As RangoFechasType, ByVal ptoEmision As Integer, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal estado As String, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean)
            ' Adds Nothing as userState. Both Short values, tipoComprobante and nroPagina, are
            ' limited to -32768 to 32767.
            Me.consultarRemitosEmisorAsync(authRequest, rangoFecha, ptoEmision, tipoComprobante, tipoComprobanteSpecified, estado, nroPagina, nroPaginaSpecified, Nothing)
        End Sub
        
        Public Overloads Sub consultarRemitosEmisorAsync(ByVal authRequest As AuthRequestType, ByVal rangoFecha As RangoFechasType, ByVal ptoEmision As Integer, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal estado As String, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean, ByVal userState As Object)
            If (Me.consultarRemitosEmisorOperationCompleted Is Nothing) Then
                Me.consultarRemitosEmisorOperationCompleted = AddressOf Me.OnconsultarRemitosEmisorOperationCompleted
            End If
            ' Eight values in the blocking call's order. Only the two flag-guarded Shorts can be
            ' left out of the request.
            Me.InvokeAsync("consultarRemitosEmisor", New Object() {authRequest, rangoFecha, ptoEmision, tipoComprobante, tipoComprobanteSpecified, estado, nroPagina, nroPaginaSpecified}, Me.consultarRemitosEmisorOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarRemitosEmisorOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarRemitosEmisorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the issuer-side list to consultarRemitosEmisorCompleted subscribers.
                RaiseEvent consultarRemitosEmisorCompleted(Me, New consultarRemitosEmisorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' rolAutorizador, estadoAutorizacion and rangoFecha are always sent. cuitEmisor and
        ''' nroPagina are sent only when their ...Specified flags are True. The answer is a
        ''' ConsultarRemitosReturnType under consultarRemitosReturn, shared with the issuer and
        ''' receiver queries.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarRemitosAutorizador", RequestElementName:="consultarRemitosAutorizadorRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemitosAutorizador(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rolAutorizador As RolAutorizadorSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estadoAutorizacion As EstadoAutorizacionSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rangoFecha As RangoFechasType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitEmisorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroPagina As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal nroPaginaSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitosReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitosReturnType
            ' Eight values in signature order: the two simple-type filters and rangoFecha first,
            ' then the cuitEmisor and nroPagina pairs. With cuitEmisorSpecified False, cuitEmisor
            ' is left out whatever its Long value.
            Dim results() As Object = Me.Invoke("consultarRemitosAutorizador", New Object() {authRequest, rolAutorizador, estadoAutorizacion, rangoFecha, cuitEmisor, cuitEmisorSpecified, nroPagina, nroPaginaSpecified})
            ' Casts to ConsultarRemitosReturnType, the type shared with the issuer and receiver
            ' queries.
            Return CType(results(0),ConsultarRemitosReturnType)
        End Function
        
        Public Overloads Sub consultarRemitosAutorizadorAsync(ByVal authRequest As AuthRequestType, ByVal rolAutorizador As RolAutorizadorSimpleType, ByVal estadoAutorizacion As EstadoAutorizacionSimpleType, ByVal rangoFecha As RangoFechasType, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean)
            ' Forwards all eight arguments and adds Nothing as userState.
            Me.consultarRemitosAutorizadorAsync(authRequest, rolAutorizador, estadoAutorizacion, rangoFecha, cuitEmisor, cuitEmisorSpecified, nroPagina, nroPaginaSpecified, Nothing)
        End Sub
        
        Public Overloads Sub consultarRemitosAutorizadorAsync(ByVal authRequest As AuthRequestType, ByVal rolAutorizador As RolAutorizadorSimpleType, ByVal estadoAutorizacion As EstadoAutorizacionSimpleType, ByVal rangoFecha As RangoFechasType, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean, ByVal userState As Object)
            If (Me.consultarRemitosAutorizadorOperationCompleted Is Nothing) Then
                Me.consultarRemitosAutorizadorOperationCompleted = AddressOf Me.OnconsultarRemitosAutorizadorOperationCompleted
            End If
            ' Keeps the authorizer order, with rangoFecha before cuitEmisor, which differs from
            ' the receiver query's async call.
            Me.InvokeAsync("consultarRemitosAutorizador", New Object() {authRequest, rolAutorizador, estadoAutorizacion, rangoFecha, cuitEmisor, cuitEmisorSpecified, nroPagina, nroPaginaSpecified}, Me.consultarRemitosAutorizadorOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarRemitosAutorizadorOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarRemitosAutorizadorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the authorizer-side list to consultarRemitosAutorizadorCompleted
                ' subscribers.
                RaiseEvent consultarRemitosAutorizadorCompleted(Me, New consultarRemitosAutorizadorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameter order differs from consultarRemitosAutorizador: cuitEmisor comes before
        ''' rangoFecha here and after it there, so positional calls must follow each signature.
        ''' estadoRecepcion and rangoFecha are always sent. cuitEmisor and nroPagina are sent only
        ''' when their flags are True.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarRemitosReceptor", RequestElementName:="consultarRemitosReceptorRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemitosReceptor(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estadoRecepcion As EstadoRecepcionSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitEmisorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rangoFecha As RangoFechasType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroPagina As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal nroPaginaSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitosReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitosReturnType
            ' Here cuitEmisor and its flag sit before rangoFecha, as this signature declares.
            ' Reusing the authorizer's order would put rangoFecha into the cuitEmisor slot.
            Dim results() As Object = Me.Invoke("consultarRemitosReceptor", New Object() {authRequest, estadoRecepcion, cuitEmisor, cuitEmisorSpecified, rangoFecha, nroPagina, nroPaginaSpecified})
            ' Casts to the same ConsultarRemitosReturnType as the issuer and authorizer queries.
            Return CType(results(0),ConsultarRemitosReturnType)
        End Function
        
        Public Overloads Sub consultarRemitosReceptorAsync(ByVal authRequest As AuthRequestType, ByVal estadoRecepcion As EstadoRecepcionSimpleType, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal rangoFecha As RangoFechasType, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean)
            ' Forwards the seven arguments and adds Nothing as userState.
            Me.consultarRemitosReceptorAsync(authRequest, estadoRecepcion, cuitEmisor, cuitEmisorSpecified, rangoFecha, nroPagina, nroPaginaSpecified, Nothing)
        End Sub
        
        Public Overloads Sub consultarRemitosReceptorAsync(ByVal authRequest As AuthRequestType, ByVal estadoRecepcion As EstadoRecepcionSimpleType, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal rangoFecha As RangoFechasType, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean, ByVal userState As Object)
            If (Me.consultarRemitosReceptorOperationCompleted Is Nothing) Then
                Me.consultarRemitosReceptorOperationCompleted = AddressOf Me.OnconsultarRemitosReceptorOperationCompleted
            End If
            ' Follows this operation's own order, with cuitEmisor third and rangoFecha fifth.
            Me.InvokeAsync("consultarRemitosReceptor", New Object() {authRequest, estadoRecepcion, cuitEmisor, cuitEmisorSpecified, rangoFecha, nroPagina, nroPaginaSpecified}, Me.consultarRemitosReceptorOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarRemitosReceptorOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarRemitosReceptorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the receiver-side list to consultarRemitosReceptorCompleted subscribers.
                RaiseEvent consultarRemitosReceptorCompleted(Me, New consultarRemitosReceptorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same optional keys and ...Specified flags as consultarRemito, in the same
        ''' order, and follows the same omission rule. The answer is a
        ''' ConsultarEstadosRemitoReturnType under estadosRemitoReturn.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarEstadosRemito", RequestElementName:="consultarEstadosRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarEstadosRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal codRemitoSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReqCliente As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal idReqClienteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal tipoComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal puntoEmision As Integer, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal puntoEmisionSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroComprobante As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal nroComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitEmisorSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("estadosRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarEstadosRemitoReturnType
            ' For example, idReqCliente 77 with only idReqClienteSpecified True sends authRequest
            ' and idReqCliente alone, using the same number the caller passed to generarRemito.
            Dim results() As Object = Me.Invoke("consultarEstadosRemito", New Object() {authRequest, codRemito, codRemitoSpecified, idReqCliente, idReqClienteSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, cuitEmisor, cuitEmisorSpecified})
            ' Casts the estadosRemitoReturn element to ConsultarEstadosRemitoReturnType, not the
            ' ConsultarRemitoReturnType that the otherwise matching consultarRemito returns.
            Return CType(results(0),ConsultarEstadosRemitoReturnType)
        End Function
        
        Public Overloads Sub consultarEstadosRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReqCliente As Long, ByVal idReqClienteSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean)
            ' Passes the thirteen arguments through and adds Nothing as userState.
            Me.consultarEstadosRemitoAsync(authRequest, codRemito, codRemitoSpecified, idReqCliente, idReqClienteSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, cuitEmisor, cuitEmisorSpecified, Nothing)
        End Sub
        
        Public Overloads Sub consultarEstadosRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReqCliente As Long, ByVal idReqClienteSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal userState As Object)
            If (Me.consultarEstadosRemitoOperationCompleted Is Nothing) Then
                Me.consultarEstadosRemitoOperationCompleted = AddressOf Me.OnconsultarEstadosRemitoOperationCompleted
            End If
            ' The same thirteen-entry order as consultarRemitoAsync. Only the operation name
            ' differs.
            Me.InvokeAsync("consultarEstadosRemito", New Object() {authRequest, codRemito, codRemitoSpecified, idReqCliente, idReqClienteSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, cuitEmisor, cuitEmisorSpecified}, Me.consultarEstadosRemitoOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarEstadosRemitoOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarEstadosRemitoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the state history to consultarEstadosRemitoCompleted subscribers.
                RaiseEvent consultarEstadosRemitoCompleted(Me, New consultarEstadosRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes idReqCliente before codRemito, the reverse of most operations here. Both are Long,
        ''' so swapped arguments compile without warning.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/registrarReingreso", RequestElementName:="registrarReingresoRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function registrarReingreso(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReqCliente As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long) As <System.Xml.Serialization.XmlElementAttribute("operacionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> OperacionReturnType
            ' idReqCliente is second and codRemito third here, the reverse of operations such as
            ' consultarRemito, where codRemito comes second.
            Dim results() As Object = Me.Invoke("registrarReingreso", New Object() {authRequest, idReqCliente, codRemito})
            ' The answer is the shared operacionReturn element, cast to OperacionReturnType.
            Return CType(results(0),OperacionReturnType)
        End Function
        
        Public Overloads Sub registrarReingresoAsync(ByVal authRequest As AuthRequestType, ByVal idReqCliente As Long, ByVal codRemito As Long)
            ' Forwards with Nothing and keeps idReqCliente before codRemito.
            Me.registrarReingresoAsync(authRequest, idReqCliente, codRemito, Nothing)
        End Sub
        
        Public Overloads Sub registrarReingresoAsync(ByVal authRequest As AuthRequestType, ByVal idReqCliente As Long, ByVal codRemito As Long, ByVal userState As Object)
            If (Me.registrarReingresoOperationCompleted Is Nothing) Then
                Me.registrarReingresoOperationCompleted = AddressOf Me.OnregistrarReingresoOperationCompleted
            End If
            ' The same order as the blocking call, so the two Long values stay in their own
            ' elements.
            Me.InvokeAsync("registrarReingreso", New Object() {authRequest, idReqCliente, codRemito}, Me.registrarReingresoOperationCompleted, userState)
        End Sub
        
        Private Sub OnregistrarReingresoOperationCompleted(ByVal arg As Object)
            If (Not (Me.registrarReingresoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises registrarReingresoCompleted with the base arguments copied across.
                RaiseEvent registrarReingresoCompleted(Me, New registrarReingresoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends codRemito to the receiver cuitReceptor at the address given by tipoDomReceptor and
        ''' codDomReceptor. idReqCliente and codRemito are both Long, as are cuitReceptor and
        ''' tipoDomReceptor, so swapped arguments still compile. Each goods item is written as a
        ''' recepcionMercaderia element, the same name registrarRecepcion uses, whatever the
        ''' parameter is called. The answer is a RemitoReturnType under registrarRedestinoReturn.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/registrarRedestino", RequestElementName:="registrarRedestinoRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function registrarRedestino(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReqCliente As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitReceptor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoDomReceptor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codDomReceptor As Integer, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlArrayItemAttribute("recepcionMercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal arrayRedestinoMercaderia() As MercaderiaKgType) As <System.Xml.Serialization.XmlElementAttribute("registrarRedestinoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RemitoReturnType
            ' Positional order here must follow the signature exactly, because several
            ' neighbouring arguments share the Long type.
            Dim results() As Object = Me.Invoke("registrarRedestino", New Object() {authRequest, idReqCliente, codRemito, cuitReceptor, tipoDomReceptor, codDomReceptor, arrayRedestinoMercaderia})
            ' Casts the registrarRedestinoReturn element to RemitoReturnType, the type
            ' generarRemito and emitirRemito also return.
            Return CType(results(0),RemitoReturnType)
        End Function
        
        Public Overloads Sub registrarRedestinoAsync(ByVal authRequest As AuthRequestType, ByVal idReqCliente As Long, ByVal codRemito As Long, ByVal cuitReceptor As Long, ByVal tipoDomReceptor As Long, ByVal codDomReceptor As Integer, ByVal arrayRedestinoMercaderia() As MercaderiaKgType)
            ' Forwards the seven arguments and adds Nothing as userState.
            Me.registrarRedestinoAsync(authRequest, idReqCliente, codRemito, cuitReceptor, tipoDomReceptor, codDomReceptor, arrayRedestinoMercaderia, Nothing)
        End Sub
        
        Public Overloads Sub registrarRedestinoAsync(ByVal authRequest As AuthRequestType, ByVal idReqCliente As Long, ByVal codRemito As Long, ByVal cuitReceptor As Long, ByVal tipoDomReceptor As Long, ByVal codDomReceptor As Integer, ByVal arrayRedestinoMercaderia() As MercaderiaKgType, ByVal userState As Object)
            If (Me.registrarRedestinoOperationCompleted Is Nothing) Then
                Me.registrarRedestinoOperationCompleted = AddressOf Me.OnregistrarRedestinoOperationCompleted
            End If
            ' The same seven-entry order as the blocking call. The goods array is last, after
            ' codDomReceptor.
            Me.InvokeAsync("registrarRedestino", New Object() {authRequest, idReqCliente, codRemito, cuitReceptor, tipoDomReceptor, codDomReceptor, arrayRedestinoMercaderia}, Me.registrarRedestinoOperationCompleted, userState)
        End Sub
        
        Private Sub OnregistrarRedestinoOperationCompleted(ByVal arg As Object)
            If (Not (Me.registrarRedestinoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the redirection result to registrarRedestinoCompleted subscribers.
                RaiseEvent registrarRedestinoCompleted(Me, New registrarRedestinoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The response element is consultarCodigosPaisReturn, a name that does not follow the
        ''' method name. It maps to ConsultarPaisesReturnType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarPaises", RequestElementName:="consultarPaisesRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarPaises(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarCodigosPaisReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarPaisesReturnType
            ' Sends authRequest alone inside consultarPaisesRequest.
            Dim results() As Object = Me.Invoke("consultarPaises", New Object() {authRequest})
            ' Casts the consultarCodigosPaisReturn element to ConsultarPaisesReturnType.
            Return CType(results(0),ConsultarPaisesReturnType)
        End Function
        
        Public Overloads Sub consultarPaisesAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarPaisesAsync(authRequest, Nothing)
        End Sub
        
        Public Overloads Sub consultarPaisesAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarPaisesOperationCompleted Is Nothing) Then
                Me.consultarPaisesOperationCompleted = AddressOf Me.OnconsultarPaisesOperationCompleted
            End If
            ' Returns at once. The country list arrives through consultarPaisesCompleted.
            Me.InvokeAsync("consultarPaises", New Object() {authRequest}, Me.consultarPaisesOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarPaisesOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarPaisesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarPaisesCompleted with the base arguments copied across.
                RaiseEvent consultarPaisesCompleted(Me, New consultarPaisesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation here that does not take an AuthRequestType. token, sign and
        ''' cuitRepresentada are sent as three separate elements, so the caller supplies them
        ''' directly. The answer uses the shared codigoDescripcionReturn element and type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarAduanas", RequestElementName:="consultarAduanasRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarAduanas(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal token As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal sign As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitRepresentada As Long) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' token and sign are Strings written as direct children of consultarAduanasRequest. A
            ' Nothing token or sign is left out rather than sent empty.
            Dim results() As Object = Me.Invoke("consultarAduanas", New Object() {token, sign, cuitRepresentada})
            ' Casts to the shared catalog type, ConsultarCodigoDescripcionReturnType.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        Public Overloads Sub consultarAduanasAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long)
            ' Forwards token, sign and cuitRepresentada with Nothing as userState.
            Me.consultarAduanasAsync(token, sign, cuitRepresentada, Nothing)
        End Sub
        
        Public Overloads Sub consultarAduanasAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal userState As Object)
            If (Me.consultarAduanasOperationCompleted Is Nothing) Then
                Me.consultarAduanasOperationCompleted = AddressOf Me.OnconsultarAduanasOperationCompleted
            End If
            ' The order token, sign, cuitRepresentada matches the blocking call. No
            ' AuthRequestType is involved.
            Me.InvokeAsync("consultarAduanas", New Object() {token, sign, cuitRepresentada}, Me.consultarAduanasOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarAduanasOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarAduanasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarAduanasCompleted with the base arguments copied across.
                RaiseEvent consultarAduanasCompleted(Me, New consultarAduanasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Only authRequest is sent. The answer is a ConsultarProvinciasReturnType under
        ''' consultarProvinciasReturn.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarProvincias", RequestElementName:="consultarProvinciasRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarProvincias(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarProvinciasReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarProvinciasReturnType
            ' Sends authRequest alone inside consultarProvinciasRequest.
            Dim results() As Object = Me.Invoke("consultarProvincias", New Object() {authRequest})
            ' Casts the consultarProvinciasReturn element to ConsultarProvinciasReturnType.
            Return CType(results(0),ConsultarProvinciasReturnType)
        End Function
        
        Public Overloads Sub consultarProvinciasAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarProvinciasAsync(authRequest, Nothing)
        End Sub
        
        Public Overloads Sub consultarProvinciasAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarProvinciasOperationCompleted Is Nothing) Then
                Me.consultarProvinciasOperationCompleted = AddressOf Me.OnconsultarProvinciasOperationCompleted
            End If
            ' Returns at once. The province list arrives through consultarProvinciasCompleted.
            Me.InvokeAsync("consultarProvincias", New Object() {authRequest}, Me.consultarProvinciasOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarProvinciasOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarProvinciasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarProvinciasCompleted with the base arguments copied across.
                RaiseEvent consultarProvinciasCompleted(Me, New consultarProvinciasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same arguments, serialization attributes and item element name as
        ''' registrarRecepcion, including the date-only fecha. Only the operation called differs,
        ''' and the answer is operacionReturn.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/registrarExportacion", RequestElementName:="registrarExportacionRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function registrarExportacion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fecha As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal aceptado As SiNoSimpleType, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlArrayItemAttribute("recepcionMercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal arrayRecepcionMercaderia() As MercaderiaKgType) As <System.Xml.Serialization.XmlElementAttribute("operacionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> OperacionReturnType
            ' The same five values, in the same order, as registrarRecepcion. Only the operation
            ' name sent differs.
            Dim results() As Object = Me.Invoke("registrarExportacion", New Object() {authRequest, codRemito, fecha, aceptado, arrayRecepcionMercaderia})
            ' The answer is the shared operacionReturn element, cast to OperacionReturnType.
            Return CType(results(0),OperacionReturnType)
        End Function
        
        Public Overloads Sub registrarExportacionAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal fecha As Date, ByVal aceptado As SiNoSimpleType, ByVal arrayRecepcionMercaderia() As MercaderiaKgType)
            ' Forwards the five arguments with Nothing as userState. fecha still goes out as a day
            ' only.
            Me.registrarExportacionAsync(authRequest, codRemito, fecha, aceptado, arrayRecepcionMercaderia, Nothing)
        End Sub
        
        Public Overloads Sub registrarExportacionAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal fecha As Date, ByVal aceptado As SiNoSimpleType, ByVal arrayRecepcionMercaderia() As MercaderiaKgType, ByVal userState As Object)
            If (Me.registrarExportacionOperationCompleted Is Nothing) Then
                Me.registrarExportacionOperationCompleted = AddressOf Me.OnregistrarExportacionOperationCompleted
            End If
            ' Keeps the registrarRecepcion layout, so the goods items go out as
            ' recepcionMercaderia elements here too.
            Me.InvokeAsync("registrarExportacion", New Object() {authRequest, codRemito, fecha, aceptado, arrayRecepcionMercaderia}, Me.registrarExportacionOperationCompleted, userState)
        End Sub
        
        Private Sub OnregistrarExportacionOperationCompleted(ByVal arg As Object)
            If (Not (Me.registrarExportacionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises registrarExportacionCompleted with the base arguments copied across.
                RaiseEvent registrarExportacionCompleted(Me, New registrarExportacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Each entry of arrayReceptores is written as a receptores element. The return type name,
        ''' consultarReceptoresValidosReturnType, starts in lower case, unlike the other return
        ''' types here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarReceptoresValidos", RequestElementName:="consultarReceptoresValidosRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarReceptoresValidos(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlArrayItemAttribute("receptores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal arrayReceptores() As ReceptoresType) As <System.Xml.Serialization.XmlElementAttribute("consultarReceptoresValidosReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarReceptoresValidosReturnType
            ' An empty arrayReceptores is written as an empty arrayReceptores wrapper with no
            ' receptores children.
            Dim results() As Object = Me.Invoke("consultarReceptoresValidos", New Object() {authRequest, arrayReceptores})
            ' Casts the consultarReceptoresValidosReturn element to
            ' consultarReceptoresValidosReturnType.
            Return CType(results(0),consultarReceptoresValidosReturnType)
        End Function
        
        Public Overloads Sub consultarReceptoresValidosAsync(ByVal authRequest As AuthRequestType, ByVal arrayReceptores() As ReceptoresType)
            ' Forwards with Nothing as userState.
            Me.consultarReceptoresValidosAsync(authRequest, arrayReceptores, Nothing)
        End Sub
        
        Public Overloads Sub consultarReceptoresValidosAsync(ByVal authRequest As AuthRequestType, ByVal arrayReceptores() As ReceptoresType, ByVal userState As Object)
            If (Me.consultarReceptoresValidosOperationCompleted Is Nothing) Then
                Me.consultarReceptoresValidosOperationCompleted = AddressOf Me.OnconsultarReceptoresValidosOperationCompleted
            End If
            ' authRequest first, then the receiver array, as in the blocking call.
            Me.InvokeAsync("consultarReceptoresValidos", New Object() {authRequest, arrayReceptores}, Me.consultarReceptoresValidosOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarReceptoresValidosOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarReceptoresValidosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarReceptoresValidosCompleted with the base arguments copied
                ' across.
                RaiseEvent consultarReceptoresValidosCompleted(Me, New consultarReceptoresValidosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending async call that was started with this userState. That operation's
        ''' Completed event is still raised, with Cancelled set to True. Pass the same object that
        ''' was given to the ...Async overload.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' The base method finds the pending call by userState. The short async overloads all
            ' pass Nothing, so a call started through one of them can be matched only by Nothing.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or the String.Empty instance itself, returns False here so it never reaches
            ' the Uri constructor.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' A missing URL counts as non-local, so none of the credential rules that depend
                ' on a local URL apply to it.
                Return false
            End If
            ' A relative or malformed URL makes New Uri throw UriFormatException. That exception
            ' propagates out of the Url setter and out of the constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is either the explicit port or the scheme default. http without a port gives 80
            ' and https gives 443, both below 1024, so such URLs count as non-local even on
            ' localhost.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Both conditions are needed. localhost on port 80, and a remote host on port
                ' 8080, both fall through to False.
                Return true
            End If
            ' Any URL that is not localhost on port 1024 or higher ends here.
            Return false
        End Function
    End Class
    
End Namespace
