Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace raAFIP
    
    ''' <summary>
    ''' SOAP client for the RemAzucarServiceSOAP binding. Each operation has a synchronous function,
    ''' two Async overloads, a private completion callback, a delegate field and a Completed event.
    ''' All six pieces are needed for an operation to work both ways. DebuggerStepThrough makes the
    ''' debugger step over these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="RemAzucarServiceSOAP", [Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class RemAzucarService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these fields starts as Nothing and holds the completion callback of one
        ''' operation once its Async method has been called.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set on the first call to the longer generarRemitoAsync overload. The synchronous
        ''' generarRemito never reads it.
        ''' </summary>
        Private generarRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Stays Nothing until emitirRemitoAsync runs. That Nothing is what the lazy check in that
        ''' method tests before creating the delegate.
        ''' </summary>
        Private emitirRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each operation has its own delegate so that an autorizarRemitoTitular reply is routed
        ''' only to OnautorizarRemitoTitularOperationCompleted. Sharing one field between two
        ''' operations would raise the wrong Completed event.
        ''' </summary>
        Private autorizarRemitoTitularOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Both confirmarRecepcionMercaderiaAsync overloads rely on this field. The short overload
        ''' forwards to the long one, which fills it.
        ''' </summary>
        Private confirmarRecepcionMercaderiaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound with AddressOf Me, so a finished modificarConductor call is reported on the same
        ''' client object that started it.
        ''' </summary>
        Private modificarConductorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Reused by every informarContingenciaAsync call after the first. Several pending calls
        ''' share this one delegate and are told apart only by their userState.
        ''' </summary>
        Private informarContingenciaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes consultarRemito replies to OnconsultarRemitoOperationCompleted. Because the field
        ''' is private, callers see asynchronous results only through consultarRemitoCompleted.
        ''' </summary>
        Private consultarRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Filled by consultarTiposComprobanteAsync before its first InvokeAsync and never cleared
        ''' afterwards.
        ''' </summary>
        Private consultarTiposComprobanteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Its callback raises consultarTiposEmbalajeCompleted, one of the events whose result
        ''' comes from the shared codigoDescripcionReturn reply element.
        ''' </summary>
        Private consultarTiposEmbalajeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Created on demand by consultarCodigosDomicilioAsync, which passes it to InvokeAsync as
        ''' the completion target.
        ''' </summary>
        Private consultarCodigosDomicilioOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnconsultarPaisesOperationCompleted once consultarPaisesAsync has run at least
        ''' once.
        ''' </summary>
        Private consultarPaisesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Used only by the asynchronous path of consultarPuntosEmision. The synchronous call
        ''' returns its result directly and needs no callback.
        ''' </summary>
        Private consultarPuntosEmisionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Filled lazily by consultarTiposEstadoAsync. It stays Nothing on an instance that only
        ''' makes synchronous calls.
        ''' </summary>
        Private consultarTiposEstadoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Carries convalidarEmisor completions to OnconvalidarEmisorOperationCompleted.
        ''' corregirConvalidacionEmisor has its own field, even though both operations return the
        ''' same type.
        ''' </summary>
        Private convalidarEmisorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set on the first consultarUnidadesMedidaAsync call.
        ''' </summary>
        Private consultarUnidadesMedidaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set on the first consultarTiposMercaderiaAsync call and reused for later ones.
        ''' </summary>
        Private consultarTiposMercaderiaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes consultarRemitosEmisor replies. The titular and receptor queries each have their
        ''' own field, so their completions never mix.
        ''' </summary>
        Private consultarRemitosEmisorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Filled by consultarRemitosTitularAsync. It is separate from the emisor field even though
        ''' both queries share a reply type.
        ''' </summary>
        Private consultarRemitosTitularOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Filled by consultarRemitosReceptorAsync on its first call.
        ''' </summary>
        Private consultarRemitosReceptorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Targets OnconsultarTiposContingenciaOperationCompleted once
        ''' consultarTiposContingenciaAsync has been called.
        ''' </summary>
        Private consultarTiposContingenciaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Used by consultarTiposTitularAsync, one of the operations that take token, sign and
        ''' cuitRepresentada as separate values instead of an AuthRequestType.
        ''' </summary>
        Private consultarTiposTitularOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set lazily by consultarEstadosRemitoAsync.
        ''' </summary>
        Private consultarEstadosRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes corregirConvalidacionEmisor completions. It is kept apart from
        ''' convalidarEmisorOperationCompleted so each operation raises its own event.
        ''' </summary>
        Private corregirConvalidacionEmisorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Filled by confirmarExportacionMercaderiaAsync. confirmarRecepcionMercaderia keeps its
        ''' own field, even though both share a reply type.
        ''' </summary>
        Private confirmarExportacionMercaderiaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set on the first consultarAduanasAsync call.
        ''' </summary>
        Private consultarAduanasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set on the first consultarRedesOperativasTrenesAsync call. Its callback raises the only
        ''' event whose result is a ConsultarCodigoDescripcionReturnType2.
        ''' </summary>
        Private consultarRedesOperativasTrenesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credential choice must no longer be changed by the Url setter. That
        ''' happens either because a caller assigned UseDefaultCredentials or because the configured
        ''' endpoint was not local.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Starts with the configured endpoint. Default credentials are turned on only when that
        ''' endpoint is local, and they are marked as not yet chosen by a caller.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs first, so when Url is assigned on the next line the flag
            ' useDefaultCredentialsSetExplicitly still holds its Boolean default of False. The Url
            ' setter's credential test then runs against whatever MyBase.Url the base constructor
            ' left.
            MyBase.New
            ' The endpoint comes from the application setting WSAFIPFE_raAFIP_RemAzucarService.
            ' Assign Url afterwards to point a single instance at a different endpoint.
            Me.Url = Global.WSAFIPFE.My.MySettings.Default.WSAFIPFE_raAFIP_RemAzucarService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the Shadows setter of this class, not the base one. That
                ' setter also sets useDefaultCredentialsSetExplicitly to True as a side effect.
                Me.UseDefaultCredentials = true
                ' This must come after the assignment above, because it undoes that setter's side
                ' effect. A later Url change to a non-local address can then still drop default
                ' credentials. Placed before the assignment, it would be overwritten and the flag
                ' would stay True.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag is set as if the caller had chosen the
                ' credentials. Nothing in this class sets it back to False, so the Url setter
                ' never changes UseDefaultCredentials on this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property instead of overriding it. Every assignment made through
        ''' this type runs the credential rule in the setter. Code that holds the object as
        ''' SoapHttpClientProtocol or one of its base types reaches the base Url directly and skips
        ''' that rule.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' The value is read straight from the base property. A URL assigned through a
                ' base-typed reference therefore shows up here too, even though it skipped the
                ' credential rule.
                Return MyBase.Url
            End Get
            Set
                ' The current URL is tested before MyBase.Url is replaced, so the check sees where
                ' the client pointed before this assignment. Default credentials are dropped only
                ' when all three tests pass: the old URL is a local endpoint, nobody has set
                ' UseDefaultCredentials through this class since the constructor, and the new URL
                ' is not local. AndAlso short-circuits, so the new value is parsed as a URI only
                ' when the first two tests pass. In that case a relative or malformed value throws
                ' UriFormatException and MyBase.Url keeps its old value.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' MyBase is used instead of Me so the explicit-setting flag stays False.
                    ' Moving back to a local URL later does not turn default credentials on again;
                    ' only the constructor ever sets them to True.
                    MyBase.UseDefaultCredentials = false
                End If
                ' This line is reached only if the test above did not throw. The new URL is stored
                ' after any credential change, so the next call sees both changes together.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows works the same way here. Only assignments made through a reference of this type
        ''' mark the credentials as explicitly chosen.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reading involves no state of this class. The explicit-setting flag matters only
                ' when the property is written.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is written before the flag. The credential choice therefore takes
                ' effect at once, whatever the flag held before.
                MyBase.UseDefaultCredentials = value
                ' The flag is set even when the value does not change. Once any caller has
                ' assigned this property, the Url setter leaves the credential choice alone for
                ' the rest of the instance's life.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised only for calls started with the matching Async method,
        ''' never for synchronous calls. It is raised only if a handler was attached when the reply
        ''' came in.
        ''' </summary>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        ''' <summary>
        ''' The hidden backing field generarRemitoCompletedEvent is what
        ''' OngenerarRemitoOperationCompleted tests before raising this event.
        ''' </summary>
        Public Event generarRemitoCompleted As generarRemitoCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnemitirRemitoOperationCompleted with args built from Results, Error,
        ''' Cancelled and UserState.
        ''' </summary>
        Public Event emitirRemitoCompleted As emitirRemitoCompletedEventHandler
        
        ''' <summary>
        ''' Handlers attached after a reply has already been processed do not receive that reply.
        ''' </summary>
        Public Event autorizarRemitoTitularCompleted As autorizarRemitoTitularCompletedEventHandler
        
        ''' <summary>
        ''' Raised only for confirmarRecepcionMercaderiaAsync calls. A
        ''' confirmarExportacionMercaderiaAsync call raises confirmarExportacionMercaderiaCompleted
        ''' instead, even though both share a reply type.
        ''' </summary>
        Public Event confirmarRecepcionMercaderiaCompleted As confirmarRecepcionMercaderiaCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnmodificarConductorOperationCompleted once per finished asynchronous
        ''' modificarConductor call.
        ''' </summary>
        Public Event modificarConductorCompleted As modificarConductorCompletedEventHandler
        
        ''' <summary>
        ''' Handlers run on the synchronization context that was captured when
        ''' informarContingenciaAsync was called.
        ''' </summary>
        Public Event informarContingenciaCompleted As informarContingenciaCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarRemitoAsync calls. The handler receives the same userState that was
        ''' passed to the call.
        ''' </summary>
        Public Event consultarRemitoCompleted As consultarRemitoCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnconsultarTiposComprobanteOperationCompleted when at least one handler is
        ''' attached.
        ''' </summary>
        Public Event consultarTiposComprobanteCompleted As consultarTiposComprobanteCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarTiposEmbalajeAsync. Its result comes from the
        ''' codigoDescripcionReturn element, which other catalogue queries also use.
        ''' </summary>
        Public Event consultarTiposEmbalajeCompleted As consultarTiposEmbalajeCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnconsultarCodigosDomicilioOperationCompleted.
        ''' </summary>
        Public Event consultarCodigosDomicilioCompleted As consultarCodigosDomicilioCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarPaisesAsync calls, whose reply element is
        ''' consultarCodigosPaisReturn.
        ''' </summary>
        Public Event consultarPaisesCompleted As consultarPaisesCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnconsultarPuntosEmisionOperationCompleted.
        ''' </summary>
        Public Event consultarPuntosEmisionCompleted As consultarPuntosEmisionCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnconsultarTiposEstadoOperationCompleted.
        ''' </summary>
        Public Event consultarTiposEstadoCompleted As consultarTiposEstadoCompletedEventHandler
        
        ''' <summary>
        ''' Raised only for convalidarEmisorAsync. corregirConvalidacionEmisorAsync raises its own
        ''' event.
        ''' </summary>
        Public Event convalidarEmisorCompleted As convalidarEmisorCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarUnidadesMedidaAsync calls.
        ''' </summary>
        Public Event consultarUnidadesMedidaCompleted As consultarUnidadesMedidaCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarTiposMercaderiaAsync calls.
        ''' </summary>
        Public Event consultarTiposMercaderiaCompleted As consultarTiposMercaderiaCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarRemitosEmisorAsync. Each page requested through numeroPagina arrives
        ''' as a separate event.
        ''' </summary>
        Public Event consultarRemitosEmisorCompleted As consultarRemitosEmisorCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarRemitosTitularAsync calls.
        ''' </summary>
        Public Event consultarRemitosTitularCompleted As consultarRemitosTitularCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarRemitosReceptorAsync calls.
        ''' </summary>
        Public Event consultarRemitosReceptorCompleted As consultarRemitosReceptorCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarTiposContingenciaAsync calls.
        ''' </summary>
        Public Event consultarTiposContingenciaCompleted As consultarTiposContingenciaCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarTiposTitularAsync calls.
        ''' </summary>
        Public Event consultarTiposTitularCompleted As consultarTiposTitularCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarEstadosRemitoAsync calls.
        ''' </summary>
        Public Event consultarEstadosRemitoCompleted As consultarEstadosRemitoCompletedEventHandler
        
        ''' <summary>
        ''' Raised for corregirConvalidacionEmisorAsync calls.
        ''' </summary>
        Public Event corregirConvalidacionEmisorCompleted As corregirConvalidacionEmisorCompletedEventHandler
        
        ''' <summary>
        ''' Raised for confirmarExportacionMercaderiaAsync calls.
        ''' </summary>
        Public Event confirmarExportacionMercaderiaCompleted As confirmarExportacionMercaderiaCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarAduanasAsync calls.
        ''' </summary>
        Public Event consultarAduanasCompleted As consultarAduanasCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarRedesOperativasTrenesAsync calls.
        ''' </summary>
        Public Event consultarRedesOperativasTrenesCompleted As consultarRedesOperativasTrenesCompletedEventHandler
        
        ''' <summary>
        ''' dummy is the only operation here that uses Bare style. With no parameters, no wrapper
        ''' request element is written. The reply is matched as dummyResponse in the service
        ''' namespace, while every other operation reads an unqualified Return element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/dummy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("dummyResponse", [Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")> DummyResponseType
            ' New Object(-1) {} is an array with upper bound -1, meaning zero elements. Invoke
            ' requires an array even when there are no arguments.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' results(0) is the deserialized return value. This operation has no output
            ' parameters, so no other entries are read.
            Return CType(results(0),DummyResponseType)
        End Function
        
        ''' <summary>
        ''' This overload passes Nothing as userState. A call started this way cannot be singled out
        ''' by a non-Nothing key in CancelAsync.
        ''' </summary>
        Public Overloads Sub dummyAsync()
            ' Forwarding keeps the delegate setup in one place, the overload below.
            Me.dummyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back in the completion event args. It is also the key CancelAsync uses
        ''' to find this call.
        ''' </summary>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' The callback delegate is created on the first asynchronous call of this operation
            ' and reused after that. Every other operation keeps its own delegate in the same way.
            If (Me.dummyOperationCompleted Is Nothing) Then
                ' AddressOf Me binds the delegate to this instance. Creating it only once means
                ' later calls reuse the same delegate object instead of allocating a new one.
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' InvokeAsync returns at once. The reply comes back through OndummyOperationCompleted,
            ' posted to the synchronization context that was current when this method was called.
            ' A call started on a UI thread therefore completes on that thread.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished dummyAsync call, whether the call succeeded, failed or was
        ''' cancelled. arg carries all three outcomes.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' dummyCompletedEvent is the hidden delegate field VB declares behind the
            ' dummyCompleted event. Testing it avoids building event args when nobody listens.
            ' With no handler attached, the result and any error of the call are discarded.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                ' SendOrPostCallback passes a single Object, so the InvokeCompletedEventArgs
                ' supplied by the base class is cast back here to reach its four properties.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. The handler has
                ' to check Error and Cancelled itself before reading the result.
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped style puts the parameters inside a generarRemitoRequest element in the service
        ''' namespace. The parameter elements are Unqualified, so they carry no namespace. The
        ''' service matches on both the wrapper name and the child names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/generarRemito", RequestElementName:="generarRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReqCliente As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal remito As RemitoBaseType) As <System.Xml.Serialization.XmlElementAttribute("generarRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RemitoReturnType
            ' Invoke finds the operation by this name string and maps the array to the method's
            ' parameters by position. Renaming the method without changing the string, or
            ' reordering the array, breaks the call. idReqCliente is a Long with no Specified
            ' flag, so it is always sent, and 0 goes on the wire as 0.
            Dim results() As Object = Me.Invoke("generarRemito", New Object() {authRequest, idReqCliente, remito})
            ' A SOAP fault from the service is thrown by Invoke as a SoapException, so this line
            ' runs only for a normal reply. A Nothing entry in results(0) comes back as Nothing,
            ' because CType of Nothing to a class type does not throw.
            Return CType(results(0),RemitoReturnType)
        End Function
        
        ''' <summary>
        ''' The shorter overload, for callers that do not need to identify the call in the
        ''' completion handler.
        ''' </summary>
        Public Overloads Sub generarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal idReqCliente As Long, ByVal remito As RemitoBaseType)
            ' Passes Nothing as the fourth argument. The generarRemitoCompleted handler then sees
            ' UserState as Nothing and cannot tell this call from another started the same way.
            Me.generarRemitoAsync(authRequest, idReqCliente, remito, Nothing)
        End Sub
        
        ''' <summary>
        ''' The base class refuses to start a call while another call with the same non-Nothing
        ''' userState is still pending. Concurrent generarRemito calls therefore each need their own
        ''' state object.
        ''' </summary>
        Public Overloads Sub generarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal idReqCliente As Long, ByVal remito As RemitoBaseType, ByVal userState As Object)
            ' The test runs on every call but succeeds only the first time, because the field is
            ' never reset to Nothing.
            If (Me.generarRemitoOperationCompleted Is Nothing) Then
                ' Binds OngenerarRemitoOperationCompleted to this instance for all later
                ' generarRemito completions.
                Me.generarRemitoOperationCompleted = AddressOf Me.OngenerarRemitoOperationCompleted
            End If
            ' Same three entries as the synchronous call, in the same order. The reply goes to
            ' OngenerarRemitoOperationCompleted.
            Me.InvokeAsync("generarRemito", New Object() {authRequest, idReqCliente, remito}, Me.generarRemitoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the base class after the generarRemito reply, failure or cancellation has been
        ''' processed, on the captured synchronization context.
        ''' </summary>
        Private Sub OngenerarRemitoOperationCompleted(ByVal arg As Object)
            ' With no handler attached to generarRemitoCompleted, the outcome of an asynchronous
            ' generarRemito is dropped, including any error.
            If (Not (Me.generarRemitoCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data from the Object that SendOrPostCallback
                ' delivers.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is handed to generarRemitoCompletedEventArgs. The
                ' synchronous path, by contrast, casts results(0) itself.
                RaiseEvent generarRemitoCompleted(Me, New generarRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The second parameter goes out as an element named emitirRemito, a name taken from the
        ''' attribute rather than from the VB name emitirRemito1. Without that name in the
        ''' attribute, the element would be called emitirRemito1 and the service would not match it.
        ''' The reply is read from emitirRemitoReturn.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/emitirRemito", RequestElementName:="emitirRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function emitirRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute("emitirRemito", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal emitirRemito1 As EmitirRemitoType) As <System.Xml.Serialization.XmlElementAttribute("emitirRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RemitoReturnType
            ' Two entries, authRequest first. Invoke reads the array by position, not by parameter
            ' name.
            Dim results() As Object = Me.Invoke("emitirRemito", New Object() {authRequest, emitirRemito1})
            ' Same cast target as generarRemito, so code that handles RemitoReturnType works for
            ' either call.
            Return CType(results(0),RemitoReturnType)
        End Function
        
        ''' <summary>
        ''' Convenience overload that leaves userState as Nothing.
        ''' </summary>
        Public Overloads Sub emitirRemitoAsync(ByVal authRequest As AuthRequestType, ByVal emitirRemito1 As EmitirRemitoType)
            ' Forwards to the three-argument overload so both paths share one delegate setup.
            Me.emitirRemitoAsync(authRequest, emitirRemito1, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is returned in emitirRemitoCompleted and serves as the key for CancelAsync.
        ''' </summary>
        Public Overloads Sub emitirRemitoAsync(ByVal authRequest As AuthRequestType, ByVal emitirRemito1 As EmitirRemitoType, ByVal userState As Object)
            ' The delegate is created only when the field is still Nothing.
            If (Me.emitirRemitoOperationCompleted Is Nothing) Then
                ' Binds OnemitirRemitoOperationCompleted to this instance.
                Me.emitirRemitoOperationCompleted = AddressOf Me.OnemitirRemitoOperationCompleted
            End If
            ' The two-element array mirrors the synchronous call. The reply goes to
            ' OnemitirRemitoOperationCompleted.
            Me.InvokeAsync("emitirRemito", New Object() {authRequest, emitirRemito1}, Me.emitirRemitoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished emitirRemito call from the base class.
        ''' </summary>
        Private Sub OnemitirRemitoOperationCompleted(ByVal arg As Object)
            ' Testing the hidden emitirRemitoCompletedEvent field first means no args are built
            ' when nobody listens. A failure of an emitirRemito call that nobody listens to is
            ' then lost.
            If (Not (Me.emitirRemitoCompletedEvent) Is Nothing) Then
                ' Unboxes the completion data passed as Object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded unchanged. This method does not inspect them.
                RaiseEvent emitirRemitoCompleted(Me, New emitirRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The reply element is autorizarRemitoReturn, which is shorter than the operation name. It
        ''' must stay spelled exactly that way for the response element to be matched to the return
        ''' value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/autorizarRemitoTitular", RequestElementName:="autorizarRemitoTitularRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function autorizarRemitoTitular(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute("autorizarRemitoTitular", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal autorizarRemitoTitular1 As AutorizarRemitoTitularType) As <System.Xml.Serialization.XmlElementAttribute("autorizarRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> AutorizarRemitoReturnType
            ' Two entries. autorizarRemitoTitular1 goes out under the element name
            ' autorizarRemitoTitular, set in the attribute.
            Dim results() As Object = Me.Invoke("autorizarRemitoTitular", New Object() {authRequest, autorizarRemitoTitular1})
            ' No other operation in this class returns AutorizarRemitoReturnType.
            Return CType(results(0),AutorizarRemitoReturnType)
        End Function
        
        ''' <summary>
        ''' Overload without userState.
        ''' </summary>
        Public Overloads Sub autorizarRemitoTitularAsync(ByVal authRequest As AuthRequestType, ByVal autorizarRemitoTitular1 As AutorizarRemitoTitularType)
            ' Nothing becomes the UserState seen by autorizarRemitoTitularCompleted handlers.
            Me.autorizarRemitoTitularAsync(authRequest, autorizarRemitoTitular1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload. The other overload ends up here.
        ''' </summary>
        Public Overloads Sub autorizarRemitoTitularAsync(ByVal authRequest As AuthRequestType, ByVal autorizarRemitoTitular1 As AutorizarRemitoTitularType, ByVal userState As Object)
            ' The delegate is created lazily on the first asynchronous call.
            If (Me.autorizarRemitoTitularOperationCompleted Is Nothing) Then
                ' Binds the completion callback to this instance.
                Me.autorizarRemitoTitularOperationCompleted = AddressOf Me.OnautorizarRemitoTitularOperationCompleted
            End If
            ' Same order as the synchronous call: authRequest, then autorizarRemitoTitular1.
            Me.InvokeAsync("autorizarRemitoTitular", New Object() {authRequest, autorizarRemitoTitular1}, Me.autorizarRemitoTitularOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs after the autorizarRemitoTitular reply has been processed.
        ''' </summary>
        Private Sub OnautorizarRemitoTitularOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the outcome is dropped without any error being reported.
            If (Not (Me.autorizarRemitoTitularCompletedEvent) Is Nothing) Then
                ' Casts the Object from SendOrPostCallback back to InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the four completion values to autorizarRemitoTitularCompletedEventArgs.
                RaiseEvent autorizarRemitoTitularCompleted(Me, New autorizarRemitoTitularCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' arrayMercaderiaRecibida is written as one arrayMercaderiaRecibida element holding a
        ''' mercaderia child for each array item. Because IsNullable is False, an item that is
        ''' Nothing is left out rather than written as a nil element. observacion is a String with
        ''' no flag, so a Nothing value is not sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/confirmarRecepcionMercaderia", RequestElementName:="confirmarRecepcionMercaderiaRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function confirmarRecepcionMercaderia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codigoRemito As Long, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlArrayItemAttribute("mercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal arrayMercaderiaRecibida() As MercaderiaOrdenCantidadType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal aceptaRecepcion As SiNoSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal observacion As String) As <System.Xml.Serialization.XmlElementAttribute("confirmarRecepcionMercaderiaReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConfirmarRecepcionMercaderiaReturnType
            ' Five entries in signature order. aceptaRecepcion is an enum with no Specified flag,
            ' so it is always sent.
            Dim results() As Object = Me.Invoke("confirmarRecepcionMercaderia", New Object() {authRequest, codigoRemito, arrayMercaderiaRecibida, aceptaRecepcion, observacion})
            ' ConfirmarRecepcionMercaderiaReturnType is also what confirmarExportacionMercaderia
            ' returns.
            Return CType(results(0),ConfirmarRecepcionMercaderiaReturnType)
        End Function
        
        ''' <summary>
        ''' Five-argument overload without userState.
        ''' </summary>
        Public Overloads Sub confirmarRecepcionMercaderiaAsync(ByVal authRequest As AuthRequestType, ByVal codigoRemito As Long, ByVal arrayMercaderiaRecibida() As MercaderiaOrdenCantidadType, ByVal aceptaRecepcion As SiNoSimpleType, ByVal observacion As String)
            ' Appends Nothing as userState and forwards.
            Me.confirmarRecepcionMercaderiaAsync(authRequest, codigoRemito, arrayMercaderiaRecibida, aceptaRecepcion, observacion, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies this call in the completion event and in CancelAsync.
        ''' </summary>
        Public Overloads Sub confirmarRecepcionMercaderiaAsync(ByVal authRequest As AuthRequestType, ByVal codigoRemito As Long, ByVal arrayMercaderiaRecibida() As MercaderiaOrdenCantidadType, ByVal aceptaRecepcion As SiNoSimpleType, ByVal observacion As String, ByVal userState As Object)
            ' The field is checked on each call and filled only once.
            If (Me.confirmarRecepcionMercaderiaOperationCompleted Is Nothing) Then
                ' Binds OnconfirmarRecepcionMercaderiaOperationCompleted to this instance.
                Me.confirmarRecepcionMercaderiaOperationCompleted = AddressOf Me.OnconfirmarRecepcionMercaderiaOperationCompleted
            End If
            ' Same five entries as the synchronous call. An array passed here is serialized when
            ' the request is sent.
            Me.InvokeAsync("confirmarRecepcionMercaderia", New Object() {authRequest, codigoRemito, arrayMercaderiaRecibida, aceptaRecepcion, observacion}, Me.confirmarRecepcionMercaderiaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished confirmarRecepcionMercaderia call.
        ''' </summary>
        Private Sub OnconfirmarRecepcionMercaderiaOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is attached to confirmarRecepcionMercaderiaCompleted.
            If (Not (Me.confirmarRecepcionMercaderiaCompletedEvent) Is Nothing) Then
                ' Recovers Results, Error, Cancelled and UserState from the boxed argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler must check Error before reading the result.
                RaiseEvent confirmarRecepcionMercaderiaCompleted(Me, New confirmarRecepcionMercaderiaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' modificarConductor1 is sent as an element named modificarConductor, the same renaming
        ''' pattern used by emitirRemito and informarContingencia.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/modificarConductor", RequestElementName:="modificarConductorRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function modificarConductor(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute("modificarConductor", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal modificarConductor1 As ModificarConductorType) As <System.Xml.Serialization.XmlElementAttribute("modificarConductorReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ModificarConductorReturnType
            ' The reply is read from modificarConductorReturn into ModificarConductorReturnType.
            Dim results() As Object = Me.Invoke("modificarConductor", New Object() {authRequest, modificarConductor1})
            ' ModificarConductorReturnType is used by this operation alone.
            Return CType(results(0),ModificarConductorReturnType)
        End Function
        
        ''' <summary>
        ''' Overload without userState.
        ''' </summary>
        Public Overloads Sub modificarConductorAsync(ByVal authRequest As AuthRequestType, ByVal modificarConductor1 As ModificarConductorType)
            ' Forwards with Nothing as userState.
            Me.modificarConductorAsync(authRequest, modificarConductor1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload that starts the asynchronous modificarConductor call.
        ''' </summary>
        Public Overloads Sub modificarConductorAsync(ByVal authRequest As AuthRequestType, ByVal modificarConductor1 As ModificarConductorType, ByVal userState As Object)
            ' Lazy creation of the completion delegate.
            If (Me.modificarConductorOperationCompleted Is Nothing) Then
                ' Binds OnmodificarConductorOperationCompleted.
                Me.modificarConductorOperationCompleted = AddressOf Me.OnmodificarConductorOperationCompleted
            End If
            ' Two entries in signature order. InvokeAsync returns before the service replies.
            Me.InvokeAsync("modificarConductor", New Object() {authRequest, modificarConductor1}, Me.modificarConductorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the modificarConductor call finishes.
        ''' </summary>
        Private Sub OnmodificarConductorOperationCompleted(ByVal arg As Object)
            ' No args are built unless modificarConductorCompleted has a handler.
            If (Not (Me.modificarConductorCompletedEvent) Is Nothing) Then
                ' Unboxes the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the four values unchanged.
                RaiseEvent modificarConductorCompleted(Me, New modificarConductorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The second parameter goes out as informarContingencia, the name set in the attribute,
        ''' not as informarContingencia1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/informarContingencia", RequestElementName:="informarContingenciaRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function informarContingencia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute("informarContingencia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal informarContingencia1 As InformarContingenciaType) As <System.Xml.Serialization.XmlElementAttribute("informarContingenciaReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> InformarContingenciaReturnType
            ' The reply is read from informarContingenciaReturn into
            ' InformarContingenciaReturnType.
            Dim results() As Object = Me.Invoke("informarContingencia", New Object() {authRequest, informarContingencia1})
            ' A SoapException from Invoke means this line is skipped when the service reports a
            ' fault.
            Return CType(results(0),InformarContingenciaReturnType)
        End Function
        
        ''' <summary>
        ''' Overload without userState.
        ''' </summary>
        Public Overloads Sub informarContingenciaAsync(ByVal authRequest As AuthRequestType, ByVal informarContingencia1 As InformarContingenciaType)
            ' Forwards with Nothing as userState.
            Me.informarContingenciaAsync(authRequest, informarContingencia1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload.
        ''' </summary>
        Public Overloads Sub informarContingenciaAsync(ByVal authRequest As AuthRequestType, ByVal informarContingencia1 As InformarContingenciaType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.informarContingenciaOperationCompleted Is Nothing) Then
                ' Binds OninformarContingenciaOperationCompleted to this instance.
                Me.informarContingenciaOperationCompleted = AddressOf Me.OninformarContingenciaOperationCompleted
            End If
            ' Same two entries as the synchronous call.
            Me.InvokeAsync("informarContingencia", New Object() {authRequest, informarContingencia1}, Me.informarContingenciaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished informarContingencia call.
        ''' </summary>
        Private Sub OninformarContingenciaOperationCompleted(ByVal arg As Object)
            ' Without a handler, the result and any error are discarded.
            If (Not (Me.informarContingenciaCompletedEvent) Is Nothing) Then
                ' Casts the boxed argument back to InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises informarContingenciaCompleted with the unchanged completion values.
                RaiseEvent informarContingenciaCompleted(Me, New informarContingenciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' tipoComprobante is a Short and puntoEmision an Integer, while the other filters are
        ''' Long. A caller compiled with Option Strict Off that passes a wider value gets an
        ''' implicit narrowing conversion. For example, 40000 for tipoComprobante throws
        ''' OverflowException before any request is built.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarRemito", RequestElementName:="consultarRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal codRemitoSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReqCliente As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal idReqClienteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal tipoComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal puntoEmision As Integer, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal puntoEmisionSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroComprobante As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal nroComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitEmisorSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitoReturnType
            ' Each optional value travels with its own Specified flag. XmlIgnore keeps the flags
            ' themselves off the wire, and when a flag is False the value beside it is not sent at
            ' all. For example, codRemito = 123 with codRemitoSpecified True and every other flag
            ' False sends only authRequest and codRemito = 123. A value passed with its flag False
            ' is silently left out. The array holds 13 entries, each value directly followed by
            ' its flag, in signature order.
            Dim results() As Object = Me.Invoke("consultarRemito", New Object() {authRequest, codRemito, codRemitoSpecified, idReqCliente, idReqClienteSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, cuitEmisor, cuitEmisorSpecified})
            ' When nothing matches, results(0) holds whatever the service returned for
            ' consultarRemitoReturn. This method adds no check of its own.
            Return CType(results(0),ConsultarRemitoReturnType)
        End Function
        
        ''' <summary>
        ''' Thirteen-argument overload without userState.
        ''' </summary>
        Public Overloads Sub consultarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReqCliente As Long, ByVal idReqClienteSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean)
            ' Passes every value and flag through in the same order and adds Nothing.
            Me.consultarRemitoAsync(authRequest, codRemito, codRemitoSpecified, idReqCliente, idReqClienteSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, cuitEmisor, cuitEmisorSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Fourteen parameters: authRequest, six value-and-flag pairs, then userState.
        ''' </summary>
        Public Overloads Sub consultarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReqCliente As Long, ByVal idReqClienteSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal userState As Object)
            ' The delegate is created only on the first call.
            If (Me.consultarRemitoOperationCompleted Is Nothing) Then
                ' Binds OnconsultarRemitoOperationCompleted to this instance.
                Me.consultarRemitoOperationCompleted = AddressOf Me.OnconsultarRemitoOperationCompleted
            End If
            ' Same 13 entries as the synchronous call. Each value must stay directly before its
            ' Specified flag, or a value would be read as a flag and the reverse.
            Me.InvokeAsync("consultarRemito", New Object() {authRequest, codRemito, codRemitoSpecified, idReqCliente, idReqClienteSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, cuitEmisor, cuitEmisorSpecified}, Me.consultarRemitoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the consultarRemito call finishes.
        ''' </summary>
        Private Sub OnconsultarRemitoOperationCompleted(ByVal arg As Object)
            ' Does nothing unless consultarRemitoCompleted has a handler.
            If (Not (Me.consultarRemitoCompletedEvent) Is Nothing) Then
                ' Unboxes the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event reaches the handler on the context captured at call time.
                RaiseEvent consultarRemitoCompleted(Me, New consultarRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The reply element consultarTiposComprobanteReturn is named after the operation, unlike
        ''' the shared codigoDescripcionReturn that several catalogue queries below use.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarTiposComprobante", RequestElementName:="consultarTiposComprobanteRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposComprobante(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposComprobanteReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposComprobanteReturnType
            ' Only authRequest is sent, and the reply is read from
            ' consultarTiposComprobanteReturn.
            Dim results() As Object = Me.Invoke("consultarTiposComprobante", New Object() {authRequest})
            ' ConsultarTiposComprobanteReturnType is returned by this operation alone.
            Return CType(results(0),ConsultarTiposComprobanteReturnType)
        End Function
        
        ''' <summary>
        ''' Overload without userState.
        ''' </summary>
        Public Overloads Sub consultarTiposComprobanteAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarTiposComprobanteAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload.
        ''' </summary>
        Public Overloads Sub consultarTiposComprobanteAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarTiposComprobanteOperationCompleted Is Nothing) Then
                ' Binds OnconsultarTiposComprobanteOperationCompleted.
                Me.consultarTiposComprobanteOperationCompleted = AddressOf Me.OnconsultarTiposComprobanteOperationCompleted
            End If
            ' A single-entry array holding authRequest.
            Me.InvokeAsync("consultarTiposComprobante", New Object() {authRequest}, Me.consultarTiposComprobanteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished consultarTiposComprobante call.
        ''' </summary>
        Private Sub OnconsultarTiposComprobanteOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when nobody listens.
            If (Not (Me.consultarTiposComprobanteCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards Results, Error, Cancelled and UserState.
                RaiseEvent consultarTiposComprobanteCompleted(Me, New consultarTiposComprobanteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The reply element codigoDescripcionReturn is shared by seven operations in this class.
        ''' Six of them read it as ConsultarCodigoDescripcionReturnType, and
        ''' consultarRedesOperativasTrenes reads it as ConsultarCodigoDescripcionReturnType2.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarTiposEmbalaje", RequestElementName:="consultarTiposEmbalajeRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposEmbalaje(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' Only authRequest is sent.
            Dim results() As Object = Me.Invoke("consultarTiposEmbalaje", New Object() {authRequest})
            ' Same cast as consultarUnidadesMedida, consultarTiposMercaderia,
            ' consultarTiposContingencia, consultarTiposTitular and consultarAduanas.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        ''' <summary>
        ''' Overload without userState.
        ''' </summary>
        Public Overloads Sub consultarTiposEmbalajeAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarTiposEmbalajeAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload.
        ''' </summary>
        Public Overloads Sub consultarTiposEmbalajeAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarTiposEmbalajeOperationCompleted Is Nothing) Then
                ' Binds OnconsultarTiposEmbalajeOperationCompleted.
                Me.consultarTiposEmbalajeOperationCompleted = AddressOf Me.OnconsultarTiposEmbalajeOperationCompleted
            End If
            ' The single-entry array matches the synchronous call.
            Me.InvokeAsync("consultarTiposEmbalaje", New Object() {authRequest}, Me.consultarTiposEmbalajeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished consultarTiposEmbalaje call.
        ''' </summary>
        Private Sub OnconsultarTiposEmbalajeOperationCompleted(ByVal arg As Object)
            ' Returns silently when consultarTiposEmbalajeCompleted has no handler.
            If (Not (Me.consultarTiposEmbalajeCompletedEvent) Is Nothing) Then
                ' Unboxes the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event with the forwarded values.
                RaiseEvent consultarTiposEmbalajeCompleted(Me, New consultarTiposEmbalajeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' cuitTitularDomicilio is a Long with no Specified flag, so 0 is sent as 0 rather than
        ''' left out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarCodigosDomicilio", RequestElementName:="consultarCodigosDomicilioRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCodigosDomicilio(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitTitularDomicilio As Long) As <System.Xml.Serialization.XmlElementAttribute("consultarCodigosDomicilioReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigosDomicilioReturnType
            ' Two entries: authRequest, then cuitTitularDomicilio.
            Dim results() As Object = Me.Invoke("consultarCodigosDomicilio", New Object() {authRequest, cuitTitularDomicilio})
            ' ConsultarCodigosDomicilioReturnType is used only by this operation.
            Return CType(results(0),ConsultarCodigosDomicilioReturnType)
        End Function
        
        ''' <summary>
        ''' Overload without userState.
        ''' </summary>
        Public Overloads Sub consultarCodigosDomicilioAsync(ByVal authRequest As AuthRequestType, ByVal cuitTitularDomicilio As Long)
            ' Forwards with Nothing as userState.
            Me.consultarCodigosDomicilioAsync(authRequest, cuitTitularDomicilio, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload.
        ''' </summary>
        Public Overloads Sub consultarCodigosDomicilioAsync(ByVal authRequest As AuthRequestType, ByVal cuitTitularDomicilio As Long, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarCodigosDomicilioOperationCompleted Is Nothing) Then
                ' Binds OnconsultarCodigosDomicilioOperationCompleted.
                Me.consultarCodigosDomicilioOperationCompleted = AddressOf Me.OnconsultarCodigosDomicilioOperationCompleted
            End If
            ' Same two entries as the synchronous call.
            Me.InvokeAsync("consultarCodigosDomicilio", New Object() {authRequest, cuitTitularDomicilio}, Me.consultarCodigosDomicilioOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished consultarCodigosDomicilio call.
        ''' </summary>
        Private Sub OnconsultarCodigosDomicilioOperationCompleted(ByVal arg As Object)
            ' No handler means the outcome is dropped.
            If (Not (Me.consultarCodigosDomicilioCompletedEvent) Is Nothing) Then
                ' Casts the boxed argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the completion values unchanged.
                RaiseEvent consultarCodigosDomicilioCompleted(Me, New consultarCodigosDomicilioCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The reply element is consultarCodigosPaisReturn, not consultarPaisesReturn. It must stay
        ''' as written for the result to be filled.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarPaises", RequestElementName:="consultarPaisesRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarPaises(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarCodigosPaisReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarPaisesReturnType
            ' Only authRequest is sent.
            Dim results() As Object = Me.Invoke("consultarPaises", New Object() {authRequest})
            ' The cast target is ConsultarPaisesReturnType, even though the element name says
            ' CodigosPais.
            Return CType(results(0),ConsultarPaisesReturnType)
        End Function
        
        ''' <summary>
        ''' Overload without userState.
        ''' </summary>
        Public Overloads Sub consultarPaisesAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarPaisesAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload.
        ''' </summary>
        Public Overloads Sub consultarPaisesAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarPaisesOperationCompleted Is Nothing) Then
                ' Binds OnconsultarPaisesOperationCompleted.
                Me.consultarPaisesOperationCompleted = AddressOf Me.OnconsultarPaisesOperationCompleted
            End If
            ' Single-entry array, as in the synchronous call.
            Me.InvokeAsync("consultarPaises", New Object() {authRequest}, Me.consultarPaisesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished consultarPaises call.
        ''' </summary>
        Private Sub OnconsultarPaisesOperationCompleted(ByVal arg As Object)
            ' Skips work when nobody listens.
            If (Not (Me.consultarPaisesCompletedEvent) Is Nothing) Then
                ' Unboxes the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarPaisesCompleted.
                RaiseEvent consultarPaisesCompleted(Me, New consultarPaisesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another catalogue query that takes only AuthRequestType and has its own reply element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarPuntosEmision", RequestElementName:="consultarPuntosEmisionRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarPuntosEmision(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarPuntosEmisionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarPuntosEmisionReturnType
            ' Only authRequest is sent, and the reply is read from consultarPuntosEmisionReturn.
            Dim results() As Object = Me.Invoke("consultarPuntosEmision", New Object() {authRequest})
            ' ConsultarPuntosEmisionReturnType is used only here.
            Return CType(results(0),ConsultarPuntosEmisionReturnType)
        End Function
        
        ''' <summary>
        ''' Overload without userState.
        ''' </summary>
        Public Overloads Sub consultarPuntosEmisionAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarPuntosEmisionAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload.
        ''' </summary>
        Public Overloads Sub consultarPuntosEmisionAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarPuntosEmisionOperationCompleted Is Nothing) Then
                ' Binds OnconsultarPuntosEmisionOperationCompleted.
                Me.consultarPuntosEmisionOperationCompleted = AddressOf Me.OnconsultarPuntosEmisionOperationCompleted
            End If
            ' Single-entry array holding authRequest.
            Me.InvokeAsync("consultarPuntosEmision", New Object() {authRequest}, Me.consultarPuntosEmisionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished consultarPuntosEmision call.
        ''' </summary>
        Private Sub OnconsultarPuntosEmisionOperationCompleted(ByVal arg As Object)
            ' No handler, no event args.
            If (Not (Me.consultarPuntosEmisionCompletedEvent) Is Nothing) Then
                ' Casts the boxed argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the four completion values.
                RaiseEvent consultarPuntosEmisionCompleted(Me, New consultarPuntosEmisionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The reply element consultarTiposEstadoReturn is named after the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarTiposEstado", RequestElementName:="consultarTiposEstadoRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposEstado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposEstadoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposEstadoReturnType
            ' Only authRequest is sent, and the reply is read from consultarTiposEstadoReturn.
            Dim results() As Object = Me.Invoke("consultarTiposEstado", New Object() {authRequest})
            ' ConsultarTiposEstadoReturnType is used only here.
            Return CType(results(0),ConsultarTiposEstadoReturnType)
        End Function
        
        ''' <summary>
        ''' Overload without userState.
        ''' </summary>
        Public Overloads Sub consultarTiposEstadoAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarTiposEstadoAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload.
        ''' </summary>
        Public Overloads Sub consultarTiposEstadoAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarTiposEstadoOperationCompleted Is Nothing) Then
                ' Binds OnconsultarTiposEstadoOperationCompleted.
                Me.consultarTiposEstadoOperationCompleted = AddressOf Me.OnconsultarTiposEstadoOperationCompleted
            End If
            ' Single-entry array.
            Me.InvokeAsync("consultarTiposEstado", New Object() {authRequest}, Me.consultarTiposEstadoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished consultarTiposEstado call.
        ''' </summary>
        Private Sub OnconsultarTiposEstadoOperationCompleted(ByVal arg As Object)
            ' Returns early without a handler.
            If (Not (Me.consultarTiposEstadoCompletedEvent) Is Nothing) Then
                ' Unboxes the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposEstadoCompleted.
                RaiseEvent consultarTiposEstadoCompleted(Me, New consultarTiposEstadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' convalidaRechazoReceptor keeps its own name on the wire, because its attribute gives no
        ''' element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/convalidarEmisor", RequestElementName:="convalidarEmisorRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function convalidarEmisor(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal convalidaRechazoReceptor As ConvalidaRechazoReceptorType) As <System.Xml.Serialization.XmlElementAttribute("convalidarEmisorReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConvalidarEmisorReturnType
            ' Two entries in signature order.
            Dim results() As Object = Me.Invoke("convalidarEmisor", New Object() {authRequest, convalidaRechazoReceptor})
            ' ConvalidarEmisorReturnType is also what corregirConvalidacionEmisor returns, read
            ' from the same convalidarEmisorReturn element.
            Return CType(results(0),ConvalidarEmisorReturnType)
        End Function
        
        ''' <summary>
        ''' Overload without userState.
        ''' </summary>
        Public Overloads Sub convalidarEmisorAsync(ByVal authRequest As AuthRequestType, ByVal convalidaRechazoReceptor As ConvalidaRechazoReceptorType)
            ' Forwards with Nothing as userState.
            Me.convalidarEmisorAsync(authRequest, convalidaRechazoReceptor, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload.
        ''' </summary>
        Public Overloads Sub convalidarEmisorAsync(ByVal authRequest As AuthRequestType, ByVal convalidaRechazoReceptor As ConvalidaRechazoReceptorType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.convalidarEmisorOperationCompleted Is Nothing) Then
                ' Binds OnconvalidarEmisorOperationCompleted.
                Me.convalidarEmisorOperationCompleted = AddressOf Me.OnconvalidarEmisorOperationCompleted
            End If
            ' Same two entries as the synchronous call.
            Me.InvokeAsync("convalidarEmisor", New Object() {authRequest, convalidaRechazoReceptor}, Me.convalidarEmisorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished convalidarEmisor call.
        ''' </summary>
        Private Sub OnconvalidarEmisorOperationCompleted(ByVal arg As Object)
            ' Does nothing without a handler.
            If (Not (Me.convalidarEmisorCompletedEvent) Is Nothing) Then
                ' Casts the boxed argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises convalidarEmisorCompleted.
                RaiseEvent convalidarEmisorCompleted(Me, New convalidarEmisorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One of the seven operations whose reply element is codigoDescripcionReturn.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarUnidadesMedida", RequestElementName:="consultarUnidadesMedidaRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarUnidadesMedida(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' Only authRequest is sent. The reply uses the shared codigoDescripcionReturn element.
            Dim results() As Object = Me.Invoke("consultarUnidadesMedida", New Object() {authRequest})
            ' Same cast target as consultarTiposEmbalaje.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        ''' <summary>
        ''' Overload without userState.
        ''' </summary>
        Public Overloads Sub consultarUnidadesMedidaAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarUnidadesMedidaAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload.
        ''' </summary>
        Public Overloads Sub consultarUnidadesMedidaAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarUnidadesMedidaOperationCompleted Is Nothing) Then
                ' Binds OnconsultarUnidadesMedidaOperationCompleted.
                Me.consultarUnidadesMedidaOperationCompleted = AddressOf Me.OnconsultarUnidadesMedidaOperationCompleted
            End If
            ' Single-entry array.
            Me.InvokeAsync("consultarUnidadesMedida", New Object() {authRequest}, Me.consultarUnidadesMedidaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished consultarUnidadesMedida call.
        ''' </summary>
        Private Sub OnconsultarUnidadesMedidaOperationCompleted(ByVal arg As Object)
            ' No handler means no event.
            If (Not (Me.consultarUnidadesMedidaCompletedEvent) Is Nothing) Then
                ' Unboxes the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the completion values.
                RaiseEvent consultarUnidadesMedidaCompleted(Me, New consultarUnidadesMedidaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shares the codigoDescripcionReturn reply element with the other catalogue queries.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarTiposMercaderia", RequestElementName:="consultarTiposMercaderiaRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposMercaderia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' Only authRequest is sent. The reply uses the shared codigoDescripcionReturn element.
            Dim results() As Object = Me.Invoke("consultarTiposMercaderia", New Object() {authRequest})
            ' Same cast as consultarUnidadesMedida.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        ''' <summary>
        ''' Overload without userState.
        ''' </summary>
        Public Overloads Sub consultarTiposMercaderiaAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarTiposMercaderiaAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload.
        ''' </summary>
        Public Overloads Sub consultarTiposMercaderiaAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarTiposMercaderiaOperationCompleted Is Nothing) Then
                ' Binds OnconsultarTiposMercaderiaOperationCompleted.
                Me.consultarTiposMercaderiaOperationCompleted = AddressOf Me.OnconsultarTiposMercaderiaOperationCompleted
            End If
            ' Single-entry array.
            Me.InvokeAsync("consultarTiposMercaderia", New Object() {authRequest}, Me.consultarTiposMercaderiaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished consultarTiposMercaderia call.
        ''' </summary>
        Private Sub OnconsultarTiposMercaderiaOperationCompleted(ByVal arg As Object)
            ' Returns early without a handler.
            If (Not (Me.consultarTiposMercaderiaCompletedEvent) Is Nothing) Then
                ' Casts the boxed argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposMercaderiaCompleted.
                RaiseEvent consultarTiposMercaderiaCompleted(Me, New consultarTiposMercaderiaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both Date parameters are structures with no Specified flag, so they cannot be left out.
        ''' An unset Date variable is sent as the calendar day of its default value. numeroPagina is
        ''' a Short, so the same narrowing rule as tipoComprobante applies to callers.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarRemitosEmisor", RequestElementName:="consultarRemitosEmisorRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemitosEmisor(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaDesde As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaHasta As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estado As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitTitular As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitTitularSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitReceptor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitReceptorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal tipoComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal numeroPagina As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal numeroPaginaSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitosEmisorReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitosReturnType
            ' fechaDesde and fechaHasta are Date values typed as xs:date, so only the calendar
            ' date is written and any time of day is dropped. Being value types, both dates are
            ' always sent. estado is a String with no flag, so a Nothing estado is left out of the
            ' request. cuitTitular, cuitReceptor, tipoComprobante and numeroPagina are sent only
            ' when their Specified flags are True. The array has 12 entries in signature order.
            Dim results() As Object = Me.Invoke("consultarRemitosEmisor", New Object() {authRequest, fechaDesde, fechaHasta, estado, cuitTitular, cuitTitularSpecified, cuitReceptor, cuitReceptorSpecified, tipoComprobante, tipoComprobanteSpecified, numeroPagina, numeroPaginaSpecified})
            ' ConsultarRemitosReturnType is shared by the emisor, titular and receptor queries.
            Return CType(results(0),ConsultarRemitosReturnType)
        End Function
        
        ''' <summary>
        ''' Twelve-argument overload without userState.
        ''' </summary>
        Public Overloads Sub consultarRemitosEmisorAsync(ByVal authRequest As AuthRequestType, ByVal fechaDesde As Date, ByVal fechaHasta As Date, ByVal estado As String, ByVal cuitTitular As Long, ByVal cuitTitularSpecified As Boolean, ByVal cuitReceptor As Long, ByVal cuitReceptorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal numeroPagina As Short, ByVal numeroPaginaSpecified As Boolean)
            ' Passes everything through unchanged and adds Nothing.
            Me.consultarRemitosEmisorAsync(authRequest, fechaDesde, fechaHasta, estado, cuitTitular, cuitTitularSpecified, cuitReceptor, cuitReceptorSpecified, tipoComprobante, tipoComprobanteSpecified, numeroPagina, numeroPaginaSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload with userState last.
        ''' </summary>
        Public Overloads Sub consultarRemitosEmisorAsync(ByVal authRequest As AuthRequestType, ByVal fechaDesde As Date, ByVal fechaHasta As Date, ByVal estado As String, ByVal cuitTitular As Long, ByVal cuitTitularSpecified As Boolean, ByVal cuitReceptor As Long, ByVal cuitReceptorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal numeroPagina As Short, ByVal numeroPaginaSpecified As Boolean, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarRemitosEmisorOperationCompleted Is Nothing) Then
                ' Binds OnconsultarRemitosEmisorOperationCompleted.
                Me.consultarRemitosEmisorOperationCompleted = AddressOf Me.OnconsultarRemitosEmisorOperationCompleted
            End If
            ' Same 12 entries as the synchronous form, and the Specified flags follow the same
            ' rule.
            Me.InvokeAsync("consultarRemitosEmisor", New Object() {authRequest, fechaDesde, fechaHasta, estado, cuitTitular, cuitTitularSpecified, cuitReceptor, cuitReceptorSpecified, tipoComprobante, tipoComprobanteSpecified, numeroPagina, numeroPaginaSpecified}, Me.consultarRemitosEmisorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished consultarRemitosEmisor call.
        ''' </summary>
        Private Sub OnconsultarRemitosEmisorOperationCompleted(ByVal arg As Object)
            ' Skips raising when nobody listens.
            If (Not (Me.consultarRemitosEmisorCompletedEvent) Is Nothing) Then
                ' Unboxes the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the completion values.
                RaiseEvent consultarRemitosEmisorCompleted(Me, New consultarRemitosEmisorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' estado is a String here, as in the emisor query, so a Nothing value is left out without
        ''' needing a flag. The receptor query differs on this point.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarRemitosTitular", RequestElementName:="consultarRemitosTitularRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemitosTitular(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaDesde As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaHasta As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estado As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitEmisorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitReceptor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitReceptorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal tipoComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal numeroPagina As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal numeroPaginaSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitosTitularReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitosReturnType
            ' Same shape as consultarRemitosEmisor, except the CUIT filter in fifth place is
            ' cuitEmisor rather than cuitTitular. The array order must follow this method's
            ' signature, not the emisor one.
            Dim results() As Object = Me.Invoke("consultarRemitosTitular", New Object() {authRequest, fechaDesde, fechaHasta, estado, cuitEmisor, cuitEmisorSpecified, cuitReceptor, cuitReceptorSpecified, tipoComprobante, tipoComprobanteSpecified, numeroPagina, numeroPaginaSpecified})
            ' The same reply type as the emisor and receptor queries. A cast to another type would
            ' fail here at run time.
            Return CType(results(0),ConsultarRemitosReturnType)
        End Function
        
        ''' <summary>
        ''' Twelve-argument overload without userState.
        ''' </summary>
        Public Overloads Sub consultarRemitosTitularAsync(ByVal authRequest As AuthRequestType, ByVal fechaDesde As Date, ByVal fechaHasta As Date, ByVal estado As String, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal cuitReceptor As Long, ByVal cuitReceptorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal numeroPagina As Short, ByVal numeroPaginaSpecified As Boolean)
            ' Forwards with Nothing appended.
            Me.consultarRemitosTitularAsync(authRequest, fechaDesde, fechaHasta, estado, cuitEmisor, cuitEmisorSpecified, cuitReceptor, cuitReceptorSpecified, tipoComprobante, tipoComprobanteSpecified, numeroPagina, numeroPaginaSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload.
        ''' </summary>
        Public Overloads Sub consultarRemitosTitularAsync(ByVal authRequest As AuthRequestType, ByVal fechaDesde As Date, ByVal fechaHasta As Date, ByVal estado As String, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal cuitReceptor As Long, ByVal cuitReceptorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal numeroPagina As Short, ByVal numeroPaginaSpecified As Boolean, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarRemitosTitularOperationCompleted Is Nothing) Then
                ' Binds OnconsultarRemitosTitularOperationCompleted.
                Me.consultarRemitosTitularOperationCompleted = AddressOf Me.OnconsultarRemitosTitularOperationCompleted
            End If
            ' Same 12 entries as the synchronous form. cuitEmisor comes fifth here, where the
            ' emisor query has cuitTitular.
            Me.InvokeAsync("consultarRemitosTitular", New Object() {authRequest, fechaDesde, fechaHasta, estado, cuitEmisor, cuitEmisorSpecified, cuitReceptor, cuitReceptorSpecified, tipoComprobante, tipoComprobanteSpecified, numeroPagina, numeroPaginaSpecified}, Me.consultarRemitosTitularOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished consultarRemitosTitular call.
        ''' </summary>
        Private Sub OnconsultarRemitosTitularOperationCompleted(ByVal arg As Object)
            ' No handler means no event.
            If (Not (Me.consultarRemitosTitularCompletedEvent) Is Nothing) Then
                ' Casts the boxed argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarRemitosTitularCompleted.
                RaiseEvent consultarRemitosTitularCompleted(Me, New consultarRemitosTitularCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' An enum cannot be Nothing, so estadoSpecified is the only way to leave estado out of the
        ''' request. With estadoSpecified False, whatever enum value is passed is ignored.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarRemitosReceptor", RequestElementName:="consultarRemitosReceptorRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemitosReceptor(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaDesde As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaHasta As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estado As EstadoRemReceptorSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal estadoSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitEmisorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal tipoComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal numeroPagina As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal numeroPaginaSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitosReceptorReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitosReturnType
            ' This query differs from the emisor and titular forms. estado is an enum here, so it
            ' needs its own estadoSpecified flag to be left out. There is also no cuitReceptor
            ' filter. The array has 11 entries, and each value must stay directly before its flag.
            Dim results() As Object = Me.Invoke("consultarRemitosReceptor", New Object() {authRequest, fechaDesde, fechaHasta, estado, estadoSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, numeroPagina, numeroPaginaSpecified})
            ' Same reply type as the emisor and titular queries, read from
            ' consultarRemitosReceptorReturn.
            Return CType(results(0),ConsultarRemitosReturnType)
        End Function
        
        ''' <summary>
        ''' Eleven-argument overload without userState.
        ''' </summary>
        Public Overloads Sub consultarRemitosReceptorAsync(ByVal authRequest As AuthRequestType, ByVal fechaDesde As Date, ByVal fechaHasta As Date, ByVal estado As EstadoRemReceptorSimpleType, ByVal estadoSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal numeroPagina As Short, ByVal numeroPaginaSpecified As Boolean)
            ' Forwards with Nothing appended.
            Me.consultarRemitosReceptorAsync(authRequest, fechaDesde, fechaHasta, estado, estadoSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, numeroPagina, numeroPaginaSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload.
        ''' </summary>
        Public Overloads Sub consultarRemitosReceptorAsync(ByVal authRequest As AuthRequestType, ByVal fechaDesde As Date, ByVal fechaHasta As Date, ByVal estado As EstadoRemReceptorSimpleType, ByVal estadoSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal numeroPagina As Short, ByVal numeroPaginaSpecified As Boolean, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarRemitosReceptorOperationCompleted Is Nothing) Then
                ' Binds OnconsultarRemitosReceptorOperationCompleted.
                Me.consultarRemitosReceptorOperationCompleted = AddressOf Me.OnconsultarRemitosReceptorOperationCompleted
            End If
            ' Same 11 entries as the synchronous form. estadoSpecified False leaves estado out of
            ' the request.
            Me.InvokeAsync("consultarRemitosReceptor", New Object() {authRequest, fechaDesde, fechaHasta, estado, estadoSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, numeroPagina, numeroPaginaSpecified}, Me.consultarRemitosReceptorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished consultarRemitosReceptor call.
        ''' </summary>
        Private Sub OnconsultarRemitosReceptorOperationCompleted(ByVal arg As Object)
            ' Returns early without a handler.
            If (Not (Me.consultarRemitosReceptorCompletedEvent) Is Nothing) Then
                ' Unboxes the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarRemitosReceptorCompleted.
                RaiseEvent consultarRemitosReceptorCompleted(Me, New consultarRemitosReceptorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shares the codigoDescripcionReturn reply element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarTiposContingencia", RequestElementName:="consultarTiposContingenciaRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposContingencia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' Only authRequest is sent. The reply uses the shared codigoDescripcionReturn element.
            Dim results() As Object = Me.Invoke("consultarTiposContingencia", New Object() {authRequest})
            ' Same cast as the other codigoDescripcionReturn queries, except
            ' consultarRedesOperativasTrenes.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        ''' <summary>
        ''' Overload without userState.
        ''' </summary>
        Public Overloads Sub consultarTiposContingenciaAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarTiposContingenciaAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload.
        ''' </summary>
        Public Overloads Sub consultarTiposContingenciaAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarTiposContingenciaOperationCompleted Is Nothing) Then
                ' Binds OnconsultarTiposContingenciaOperationCompleted.
                Me.consultarTiposContingenciaOperationCompleted = AddressOf Me.OnconsultarTiposContingenciaOperationCompleted
            End If
            ' Single-entry array.
            Me.InvokeAsync("consultarTiposContingencia", New Object() {authRequest}, Me.consultarTiposContingenciaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished consultarTiposContingencia call.
        ''' </summary>
        Private Sub OnconsultarTiposContingenciaOperationCompleted(ByVal arg As Object)
            ' No handler, no event args.
            If (Not (Me.consultarTiposContingenciaCompletedEvent) Is Nothing) Then
                ' Casts the boxed argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the completion values.
                RaiseEvent consultarTiposContingenciaCompleted(Me, New consultarTiposContingenciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no AuthRequestType. token and sign are separate unqualified elements directly
        ''' inside the request wrapper. consultarAduanas and consultarRedesOperativasTrenes have the
        ''' same three-parameter shape.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarTiposTitular", RequestElementName:="consultarTiposTitularRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposTitular(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal token As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal sign As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitRepresentada As Long) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' Three entries in signature order. A Nothing token or sign is left out of the
            ' request, while cuitRepresentada is always sent.
            Dim results() As Object = Me.Invoke("consultarTiposTitular", New Object() {token, sign, cuitRepresentada})
            ' Reads the shared codigoDescripcionReturn element into
            ' ConsultarCodigoDescripcionReturnType.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        ''' <summary>
        ''' Overload without userState.
        ''' </summary>
        Public Overloads Sub consultarTiposTitularAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long)
            ' Forwards with Nothing as userState.
            Me.consultarTiposTitularAsync(token, sign, cuitRepresentada, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload.
        ''' </summary>
        Public Overloads Sub consultarTiposTitularAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarTiposTitularOperationCompleted Is Nothing) Then
                ' Binds OnconsultarTiposTitularOperationCompleted.
                Me.consultarTiposTitularOperationCompleted = AddressOf Me.OnconsultarTiposTitularOperationCompleted
            End If
            ' Same three entries as the synchronous call, with the credentials passed loose.
            Me.InvokeAsync("consultarTiposTitular", New Object() {token, sign, cuitRepresentada}, Me.consultarTiposTitularOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished consultarTiposTitular call.
        ''' </summary>
        Private Sub OnconsultarTiposTitularOperationCompleted(ByVal arg As Object)
            ' Does nothing without a handler.
            If (Not (Me.consultarTiposTitularCompletedEvent) Is Nothing) Then
                ' Unboxes the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposTitularCompleted.
                RaiseEvent consultarTiposTitularCompleted(Me, New consultarTiposTitularCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same two parameters as corregirConvalidacionEmisor, but the two have different
        ''' reply elements and types.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarEstadosRemito", RequestElementName:="consultarEstadosRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarEstadosRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long) As <System.Xml.Serialization.XmlElementAttribute("consultarEstadosRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarEstadosRemitoReturnType
            ' codRemito is always sent. This call returns the state history type, unlike
            ' consultarRemito.
            Dim results() As Object = Me.Invoke("consultarEstadosRemito", New Object() {authRequest, codRemito})
            ' ConsultarEstadosRemitoReturnType is used only here.
            Return CType(results(0),ConsultarEstadosRemitoReturnType)
        End Function
        
        ''' <summary>
        ''' Overload without userState.
        ''' </summary>
        Public Overloads Sub consultarEstadosRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long)
            ' Forwards with Nothing as userState.
            Me.consultarEstadosRemitoAsync(authRequest, codRemito, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload.
        ''' </summary>
        Public Overloads Sub consultarEstadosRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarEstadosRemitoOperationCompleted Is Nothing) Then
                ' Binds OnconsultarEstadosRemitoOperationCompleted.
                Me.consultarEstadosRemitoOperationCompleted = AddressOf Me.OnconsultarEstadosRemitoOperationCompleted
            End If
            ' Same two entries as the synchronous call.
            Me.InvokeAsync("consultarEstadosRemito", New Object() {authRequest, codRemito}, Me.consultarEstadosRemitoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished consultarEstadosRemito call.
        ''' </summary>
        Private Sub OnconsultarEstadosRemitoOperationCompleted(ByVal arg As Object)
            ' Returns early without a handler.
            If (Not (Me.consultarEstadosRemitoCompletedEvent) Is Nothing) Then
                ' Casts the boxed argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarEstadosRemitoCompleted.
                RaiseEvent consultarEstadosRemitoCompleted(Me, New consultarEstadosRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This wrapper name starts with a capital C, unlike every other request element here. XML
        ''' names are case-sensitive, so it must stay exactly as the service declares it. The reply
        ''' is read from convalidarEmisorReturn into ConvalidarEmisorReturnType, the same element
        ''' and type that convalidarEmisor uses.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/corregirConvalidacionEmisor", RequestElementName:="CorregirConvalidacionEmisorRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function corregirConvalidacionEmisor(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long) As <System.Xml.Serialization.XmlElementAttribute("convalidarEmisorReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConvalidarEmisorReturnType
            ' Only authRequest and codRemito are sent. The order of the array matches the
            ' signature.
            Dim results() As Object = Me.Invoke("corregirConvalidacionEmisor", New Object() {authRequest, codRemito})
            ' The same cast target as convalidarEmisor, so one handler can process both results.
            Return CType(results(0),ConvalidarEmisorReturnType)
        End Function
        
        ''' <summary>
        ''' Overload without userState.
        ''' </summary>
        Public Overloads Sub corregirConvalidacionEmisorAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long)
            ' Forwards with Nothing as userState.
            Me.corregirConvalidacionEmisorAsync(authRequest, codRemito, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload.
        ''' </summary>
        Public Overloads Sub corregirConvalidacionEmisorAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.corregirConvalidacionEmisorOperationCompleted Is Nothing) Then
                ' Binds OncorregirConvalidacionEmisorOperationCompleted.
                Me.corregirConvalidacionEmisorOperationCompleted = AddressOf Me.OncorregirConvalidacionEmisorOperationCompleted
            End If
            ' Same two entries as the synchronous call. The completion event carries a
            ' ConvalidarEmisorReturnType result.
            Me.InvokeAsync("corregirConvalidacionEmisor", New Object() {authRequest, codRemito}, Me.corregirConvalidacionEmisorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished corregirConvalidacionEmisor call.
        ''' </summary>
        Private Sub OncorregirConvalidacionEmisorOperationCompleted(ByVal arg As Object)
            ' No handler means the outcome is dropped.
            If (Not (Me.corregirConvalidacionEmisorCompletedEvent) Is Nothing) Then
                ' Unboxes the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises corregirConvalidacionEmisorCompleted rather than
                ' convalidarEmisorCompleted.
                RaiseEvent corregirConvalidacionEmisorCompleted(Me, New corregirConvalidacionEmisorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as confirmarRecepcionMercaderia, plus numeroDespacho placed between
        ''' aceptaRecepcion and observacion. The reply is read from
        ''' confirmarRecepcionMercaderiaReturn into ConfirmarRecepcionMercaderiaReturnType, not from
        ''' an element named after this operation. The array attributes are listed in a different
        ''' order than in confirmarRecepcionMercaderia, which does not change the serialized form.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/confirmarExportacionMercaderia", RequestElementName:="confirmarExportacionMercaderiaRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function confirmarExportacionMercaderia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codigoRemito As Long, <System.Xml.Serialization.XmlArrayItemAttribute("mercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false), System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal arrayMercaderiaRecibida() As MercaderiaOrdenCantidadType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal aceptaRecepcion As SiNoSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal numeroDespacho As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal observacion As String) As <System.Xml.Serialization.XmlElementAttribute("confirmarRecepcionMercaderiaReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConfirmarRecepcionMercaderiaReturnType
            ' Six entries, with numeroDespacho fifth. Swapping it with observacion would send each
            ' string under the other's element name.
            Dim results() As Object = Me.Invoke("confirmarExportacionMercaderia", New Object() {authRequest, codigoRemito, arrayMercaderiaRecibida, aceptaRecepcion, numeroDespacho, observacion})
            ' The reply type is shared with confirmarRecepcionMercaderia, so a handler can treat
            ' both confirmations alike.
            Return CType(results(0),ConfirmarRecepcionMercaderiaReturnType)
        End Function
        
        ''' <summary>
        ''' Six-argument overload without userState.
        ''' </summary>
        Public Overloads Sub confirmarExportacionMercaderiaAsync(ByVal authRequest As AuthRequestType, ByVal codigoRemito As Long, ByVal arrayMercaderiaRecibida() As MercaderiaOrdenCantidadType, ByVal aceptaRecepcion As SiNoSimpleType, ByVal numeroDespacho As String, ByVal observacion As String)
            ' Forwards with Nothing appended.
            Me.confirmarExportacionMercaderiaAsync(authRequest, codigoRemito, arrayMercaderiaRecibida, aceptaRecepcion, numeroDespacho, observacion, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload.
        ''' </summary>
        Public Overloads Sub confirmarExportacionMercaderiaAsync(ByVal authRequest As AuthRequestType, ByVal codigoRemito As Long, ByVal arrayMercaderiaRecibida() As MercaderiaOrdenCantidadType, ByVal aceptaRecepcion As SiNoSimpleType, ByVal numeroDespacho As String, ByVal observacion As String, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.confirmarExportacionMercaderiaOperationCompleted Is Nothing) Then
                ' Binds OnconfirmarExportacionMercaderiaOperationCompleted.
                Me.confirmarExportacionMercaderiaOperationCompleted = AddressOf Me.OnconfirmarExportacionMercaderiaOperationCompleted
            End If
            ' Same six entries as the synchronous call. numeroDespacho stays fifth.
            Me.InvokeAsync("confirmarExportacionMercaderia", New Object() {authRequest, codigoRemito, arrayMercaderiaRecibida, aceptaRecepcion, numeroDespacho, observacion}, Me.confirmarExportacionMercaderiaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished confirmarExportacionMercaderia call.
        ''' </summary>
        Private Sub OnconfirmarExportacionMercaderiaOperationCompleted(ByVal arg As Object)
            ' Skips raising when nobody listens.
            If (Not (Me.confirmarExportacionMercaderiaCompletedEvent) Is Nothing) Then
                ' Casts the boxed argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the completion values.
                RaiseEvent confirmarExportacionMercaderiaCompleted(Me, New confirmarExportacionMercaderiaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A Nothing token or sign is left out of the request. cuitRepresentada, a Long without a
        ''' flag, is always sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarAduanas", RequestElementName:="consultarAduanasRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarAduanas(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal token As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal sign As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitRepresentada As Long) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' The credentials are sent loose here, as in consultarTiposTitular, and the reply is
            ' the shared codigoDescripcionReturn element.
            Dim results() As Object = Me.Invoke("consultarAduanas", New Object() {token, sign, cuitRepresentada})
            ' Same result type as consultarTiposTitular.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        ''' <summary>
        ''' Overload without userState.
        ''' </summary>
        Public Overloads Sub consultarAduanasAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long)
            ' Forwards with Nothing as userState.
            Me.consultarAduanasAsync(token, sign, cuitRepresentada, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload.
        ''' </summary>
        Public Overloads Sub consultarAduanasAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarAduanasOperationCompleted Is Nothing) Then
                ' Binds OnconsultarAduanasOperationCompleted.
                Me.consultarAduanasOperationCompleted = AddressOf Me.OnconsultarAduanasOperationCompleted
            End If
            ' Same three entries as the synchronous call.
            Me.InvokeAsync("consultarAduanas", New Object() {token, sign, cuitRepresentada}, Me.consultarAduanasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished consultarAduanas call.
        ''' </summary>
        Private Sub OnconsultarAduanasOperationCompleted(ByVal arg As Object)
            ' Returns early without a handler.
            If (Not (Me.consultarAduanasCompletedEvent) Is Nothing) Then
                ' Unboxes the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarAduanasCompleted.
                RaiseEvent consultarAduanasCompleted(Me, New consultarAduanasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The reply element has the same name, codigoDescripcionReturn, as six other operations,
        ''' but it is deserialized into ConsultarCodigoDescripcionReturnType2, a different class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarRedesOperativasTrenes", RequestElementName:="consultarRedesOperativasTrenesRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRedesOperativasTrenes(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal token As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal sign As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitRepresentada As Long) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType2
            ' Three entries in signature order, the same as consultarAduanas.
            Dim results() As Object = Me.Invoke("consultarRedesOperativasTrenes", New Object() {token, sign, cuitRepresentada})
            ' The cast target must stay ConsultarCodigoDescripcionReturnType2, matching the
            ' declared return type above.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType2)
        End Function
        
        ''' <summary>
        ''' Overload without userState.
        ''' </summary>
        Public Overloads Sub consultarRedesOperativasTrenesAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long)
            ' Forwards with Nothing as userState.
            Me.consultarRedesOperativasTrenesAsync(token, sign, cuitRepresentada, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload.
        ''' </summary>
        Public Overloads Sub consultarRedesOperativasTrenesAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarRedesOperativasTrenesOperationCompleted Is Nothing) Then
                ' Binds OnconsultarRedesOperativasTrenesOperationCompleted.
                Me.consultarRedesOperativasTrenesOperationCompleted = AddressOf Me.OnconsultarRedesOperativasTrenesOperationCompleted
            End If
            ' Same three entries as the synchronous call. The result arrives in the event as
            ' ConsultarCodigoDescripcionReturnType2.
            Me.InvokeAsync("consultarRedesOperativasTrenes", New Object() {token, sign, cuitRepresentada}, Me.consultarRedesOperativasTrenesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished consultarRedesOperativasTrenes call.
        ''' </summary>
        Private Sub OnconsultarRedesOperativasTrenesOperationCompleted(ByVal arg As Object)
            ' Does nothing without a handler.
            If (Not (Me.consultarRedesOperativasTrenesCompletedEvent) Is Nothing) Then
                ' Casts the boxed argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarRedesOperativasTrenesCompleted.
                RaiseEvent consultarRedesOperativasTrenesCompleted(Me, New consultarRedesOperativasTrenesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This only forwards to the base method. The pending call started with the same userState
        ''' is cancelled, and its completion event reports Cancelled set to True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows gives this class its own public CancelAsync, which simply calls the base
            ' one. Synchronous calls are not affected by it.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Tells whether url names a local endpoint. Only the constructor and the Url setter use
        ''' the answer, to decide about default credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False here before the Uri constructor is reached.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Returning here keeps the Uri constructor below from ever receiving Nothing.
                Return false
            End If
            ' A relative or malformed URL throws UriFormatException here, and no caller in this
            ' class catches it.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Only a host spelled localhost, in any letter case, on a port of 1024 or above counts
            ' as local. Localhost on port 8080 is local. Localhost on the default HTTP port 80 is
            ' not, because its port is below 1024. A loopback IP address is not local either,
            ' because the host is compared as text and never resolved.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Any other host falls through to here. For example, a host named build01 on port 8080
            ' is not local, whatever its port.
            Return false
        End Function
    End Class
    
End Namespace
