Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace raAFIPTest
    
    ''' <summary>
    ''' SOAP client for the sugar delivery note service. Each web method comes as a blocking call
    ''' and as an event-based pair: an Async method plus a Completed event. The blocking call
    ''' returns the typed reply or throws. The SOAP action and element names in the attributes must
    ''' match the service exactly, including case. DebuggerStepThrough makes the debugger step over
    ''' these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="RemAzucarServiceSOAP", [Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class RemAzucarService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' There is one callback per operation. It is created on the first asynchronous call of
        ''' that operation and reused afterwards; Nothing means the operation has not yet run
        ''' asynchronously on this instance.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Filled by the four-argument generarRemitoAsync with a delegate to
        ''' OngenerarRemitoOperationCompleted. The three-argument overload reaches it only by
        ''' forwarding, so both overloads share this one delegate.
        ''' </summary>
        Private generarRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Read only by emitirRemitoAsync, which hands it to InvokeAsync together with the caller's
        ''' userState. The userState, not this shared delegate, is what tells pending emitirRemito
        ''' calls apart.
        ''' </summary>
        Private emitirRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for autorizarRemitoTitularAsync. It leads each reply to
        ''' OnautorizarRemitoTitularOperationCompleted, which raises
        ''' autorizarRemitoTitularCompleted.
        ''' </summary>
        Private autorizarRemitoTitularOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Used only by confirmarRecepcionMercaderiaAsync. confirmarExportacionMercaderia returns
        ''' the same reply type but keeps its own field, so a reply to one operation never raises
        ''' the other operation's event.
        ''' </summary>
        Private confirmarRecepcionMercaderiaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for modificarConductorAsync. It stays Nothing on instances that only ever call
        ''' the blocking modificarConductor.
        ''' </summary>
        Private modificarConductorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for informarContingenciaAsync, pointing at
        ''' OninformarContingenciaOperationCompleted once it is created.
        ''' </summary>
        Private informarContingenciaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves every consultarRemitoAsync call, whichever Specified flags the caller sets. The
        ''' flags travel in the argument array, not in this callback.
        ''' </summary>
        Private consultarRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarTiposComprobanteAsync. Like the other lookup callbacks, it carries
        ''' no arguments of its own, only the route to its completion routine.
        ''' </summary>
        Private consultarTiposComprobanteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Several lookups share one reply type, but each keeps its own callback field. A packaging
        ''' reply therefore raises only consultarTiposEmbalajeCompleted, never the units or goods
        ''' events.
        ''' </summary>
        Private consultarTiposEmbalajeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarCodigosDomicilioAsync. cuitTitularDomicilio goes in the argument
        ''' array, so one delegate serves every cuit queried.
        ''' </summary>
        Private consultarCodigosDomicilioOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarPaisesAsync, created on the first asynchronous country lookup of
        ''' this instance.
        ''' </summary>
        Private consultarPaisesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarPuntosEmisionAsync. It routes replies to
        ''' OnconsultarPuntosEmisionOperationCompleted.
        ''' </summary>
        Private consultarPuntosEmisionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarTiposEstadoAsync, kept for the life of the instance once created.
        ''' </summary>
        Private consultarTiposEstadoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Kept apart from the field used by corregirConvalidacionEmisor even though both replies
        ''' are ConvalidarEmisorReturnType. Which event fires depends on which field's delegate
        ''' InvokeAsync received.
        ''' </summary>
        Private convalidarEmisorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarUnidadesMedidaAsync. Its replies share the codigoDescripcionReturn
        ''' shape but arrive through consultarUnidadesMedidaCompleted only.
        ''' </summary>
        Private consultarUnidadesMedidaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarTiposMercaderiaAsync. It is filled lazily, like every field in
        ''' this group.
        ''' </summary>
        Private consultarTiposMercaderiaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The emisor, titular and receptor queries all return ConsultarRemitosReturnType. This
        ''' field sends the emisor reply to consultarRemitosEmisorCompleted, so handlers know which
        ''' query finished from the event alone.
        ''' </summary>
        Private consultarRemitosEmisorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarRemitosTitularAsync. It is separate from the emisor and receptor
        ''' callbacks despite the shared reply type.
        ''' </summary>
        Private consultarRemitosTitularOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarRemitosReceptorAsync, the query whose estado filter is an
        ''' enumeration.
        ''' </summary>
        Private consultarRemitosReceptorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarTiposContingenciaAsync, one of the code and description lookups.
        ''' </summary>
        Private consultarTiposContingenciaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarTiposTitularAsync. That operation sends token, sign and
        ''' cuitRepresentada as loose elements, and those values ride in the argument array, not
        ''' here.
        ''' </summary>
        Private consultarTiposTitularOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarEstadosRemitoAsync. It routes replies to
        ''' OnconsultarEstadosRemitoOperationCompleted.
        ''' </summary>
        Private consultarEstadosRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for corregirConvalidacionEmisorAsync. It is distinct from
        ''' convalidarEmisorOperationCompleted even though both deliver ConvalidarEmisorReturnType.
        ''' </summary>
        Private corregirConvalidacionEmisorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for confirmarExportacionMercaderiaAsync. It keeps export confirmations off the
        ''' confirmarRecepcionMercaderiaCompleted event.
        ''' </summary>
        Private confirmarExportacionMercaderiaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarAduanasAsync, another lookup that takes token and sign separately.
        ''' </summary>
        Private consultarAduanasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarRedesOperativasTrenesAsync. Its completion routine builds args
        ''' around a reply that the blocking method reads as ConsultarCodigoDescripcionReturnType2.
        ''' </summary>
        Private consultarRedesOperativasTrenesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This flag is set whenever a caller assigns UseDefaultCredentials, and the constructor
        ''' sets it directly. While it is True, changing Url never touches the credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first. Only after it returns do the shadowed Url and
            ' UseDefaultCredentials setters below run, so they act on a fully built base object.
            MyBase.New
            ' The endpoint comes from application settings. The assignment goes through the
            ' shadowed Url setter, so its credential rule already applies here.
            Me.Url = My.MySettings.Default.WSAFIPFE_raAFIPTest_RemAzucarService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed property above, so it also sets
                ' useDefaultCredentialsSetExplicitly to True.
                Me.UseDefaultCredentials = true
                ' This line must come after the one above, which has just set the flag to True.
                ' Resetting it keeps a local start eligible for automatic clearing; without the
                ' reset, a later move to a remote address would keep default credentials on.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting address marks the choice as made. From then on the Url
                ' setter never changes credentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property only when the object is reached through a
        ''' RemAzucarService reference. Code that holds it as SoapHttpClientProtocol sets the base
        ''' Url directly and skips the credential handling in this setter.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' The getter only forwards to the base. Reading Url through a RemAzucarService
                ' reference or through a base-class reference therefore gives the same address.
                Return MyBase.Url
            End Get
            Set
                ' The check reads the old address (MyBase.Url) before the next lines replace it.
                ' If it ran after the assignment, it would compare the new address with itself and
                ' could never clear the credentials. Default credentials are dropped only when
                ' three things hold: the current address is local, the caller never set
                ' UseDefaultCredentials, and the new address is not local. Moving from
                ' localhost:8080 to a remote host clears them. Moving remote to remote, or any
                ' move after an explicit set, leaves them alone. Because of AndAlso, value is
                ' parsed only when the first two conditions hold.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly, not the shadowed one, so
                    ' useDefaultCredentialsSetExplicitly stays False. Nothing in this setter turns
                    ' default credentials back on: after a move from localhost:8080 to a remote
                    ' host clears them, a move back to localhost:8080 fails the first test and
                    ' leaves them off until a caller sets them.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is assigned last, so an exception from parsing value above leaves
                ' the old address in place.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows works the same way as for Url. Only assignments made through this class are
        ''' recorded as explicit, so an assignment through a base-class reference still lets the Url
        ''' setter clear the credentials.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Forwards to the base value. That value may have been cleared by the Url setter
                ' without the explicit flag ever changing.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any assignment counts as explicit, including False. Example: on an instance
                ' built with a localhost:8080 address, assigning False here and then moving to a
                ' remote Url fails the setter's second test, so the value stays as assigned.
                MyBase.UseDefaultCredentials = value
                ' Recording the caller's choice stops the Url setter from turning default
                ' credentials off by itself later.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        '''<remarks/>
        Public Event generarRemitoCompleted As generarRemitoCompletedEventHandler
        
        '''<remarks/>
        Public Event emitirRemitoCompleted As emitirRemitoCompletedEventHandler
        
        '''<remarks/>
        Public Event autorizarRemitoTitularCompleted As autorizarRemitoTitularCompletedEventHandler
        
        '''<remarks/>
        Public Event confirmarRecepcionMercaderiaCompleted As confirmarRecepcionMercaderiaCompletedEventHandler
        
        '''<remarks/>
        Public Event modificarConductorCompleted As modificarConductorCompletedEventHandler
        
        '''<remarks/>
        Public Event informarContingenciaCompleted As informarContingenciaCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarRemitoCompleted As consultarRemitoCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposComprobanteCompleted As consultarTiposComprobanteCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposEmbalajeCompleted As consultarTiposEmbalajeCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarCodigosDomicilioCompleted As consultarCodigosDomicilioCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarPaisesCompleted As consultarPaisesCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarPuntosEmisionCompleted As consultarPuntosEmisionCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposEstadoCompleted As consultarTiposEstadoCompletedEventHandler
        
        '''<remarks/>
        Public Event convalidarEmisorCompleted As convalidarEmisorCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarUnidadesMedidaCompleted As consultarUnidadesMedidaCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposMercaderiaCompleted As consultarTiposMercaderiaCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarRemitosEmisorCompleted As consultarRemitosEmisorCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarRemitosTitularCompleted As consultarRemitosTitularCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarRemitosReceptorCompleted As consultarRemitosReceptorCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposContingenciaCompleted As consultarTiposContingenciaCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposTitularCompleted As consultarTiposTitularCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarEstadosRemitoCompleted As consultarEstadosRemitoCompletedEventHandler
        
        '''<remarks/>
        Public Event corregirConvalidacionEmisorCompleted As corregirConvalidacionEmisorCompletedEventHandler
        
        '''<remarks/>
        Public Event confirmarExportacionMercaderiaCompleted As confirmarExportacionMercaderiaCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarAduanasCompleted As consultarAduanasCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarRedesOperativasTrenesCompleted As consultarRedesOperativasTrenesCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/dummy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("dummyResponse", [Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")> DummyResponseType
            ' dummy uses Bare parameters and sends an empty argument list. The dummyResponse
            ' element itself is read back as the return value.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' results(0) holds the single return value. A SOAP fault from the service comes out of
            ' Invoke as a SoapException before this line runs.
            Return CType(results(0),DummyResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dummyAsync()
            ' Without a userState the call cannot be picked out later by CancelAsync, and the
            ' handler receives Nothing as UserState.
            Me.dummyAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' The delegate is built once and then shared by every dummyAsync call. Concurrent
            ' calls are told apart only by their userState.
            If (Me.dummyOperationCompleted Is Nothing) Then
                ' AddressOf binds the delegate to this instance, so the completion routine can
                ' reach this object's event fields when the reply is posted back.
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' New Object(-1) {} is an empty array (upper bound -1), because dummy takes no
            ' arguments.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The signature matches SendOrPostCallback: one Object argument and no result. InvokeAsync
        ''' posts the completion through it on the synchronization context that was current when
        ''' dummyAsync was called, such as a Windows Forms UI thread, so handlers can touch controls
        ''' created there.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' The hidden dummyCompletedEvent field stays Nothing while no handler is attached. In
            ' that case the reply is dropped, including any error, so attach handlers before
            ' starting the call.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                ' The base class hands InvokeCompletedEventArgs to the callback given to
                ' InvokeAsync, which is why this direct cast holds.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are passed on unchanged. Handlers need to check
                ' Error and Cancelled before they use the result.
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/generarRemito", RequestElementName:="generarRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReqCliente As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal remito As RemitoBaseType) As <System.Xml.Serialization.XmlElementAttribute("generarRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RemitoReturnType
            ' Invoke maps these values to the parameters by position. idReqCliente is a Long, so
            ' it is always sent, with 0 when left unset. The reply element is generarRemitoReturn.
            Dim results() As Object = Me.Invoke("generarRemito", New Object() {authRequest, idReqCliente, remito})
            ' Slot 0 is cast to RemitoReturnType. emitirRemito returns the same type, so one
            ' routine can read the reply of either operation.
            Return CType(results(0),RemitoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub generarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal idReqCliente As Long, ByVal remito As RemitoBaseType)
            ' Only a Nothing userState is added. The three values pass through in their original
            ' order to the overload that does the work.
            Me.generarRemitoAsync(authRequest, idReqCliente, remito, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub generarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal idReqCliente As Long, ByVal remito As RemitoBaseType, ByVal userState As Object)
            ' This test runs on every call, but only the first asynchronous generarRemito on this
            ' instance assigns the field.
            If (Me.generarRemitoOperationCompleted Is Nothing) Then
                ' Binding to OngenerarRemitoOperationCompleted is what ties a generarRemito reply
                ' to the generarRemitoCompleted event. Pointing it at another operation's handler
                ' would raise the wrong event, carrying args of the wrong type.
                Me.generarRemitoOperationCompleted = AddressOf Me.OngenerarRemitoOperationCompleted
            End If
            ' InvokeAsync finds the serialization attributes of the blocking generarRemito method
            ' by name. The values must therefore follow that method's parameter order, or they go
            ' out under the wrong element names.
            Me.InvokeAsync("generarRemito", New Object() {authRequest, idReqCliente, remito}, Me.generarRemitoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each generarRemitoAsync call that completes, on the context captured when
        ''' that call started.
        ''' </summary>
        Private Sub OngenerarRemitoOperationCompleted(ByVal arg As Object)
            ' In VB, Is binds tighter than Not, so this reads as generarRemitoCompletedEvent IsNot
            ' Nothing. That field is the one VB creates behind the generarRemitoCompleted event.
            If (Not (Me.generarRemitoCompletedEvent) Is Nothing) Then
                ' arg arrives typed as Object because SendOrPostCallback is untyped. Any other
                ' object type here would make CType throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results has the same layout as the array that Invoke returns in generarRemito,
                ' with the reply in slot 0.
                RaiseEvent generarRemitoCompleted(Me, New generarRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/emitirRemito", RequestElementName:="emitirRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function emitirRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute("emitirRemito", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal emitirRemito1 As EmitirRemitoType) As <System.Xml.Serialization.XmlElementAttribute("emitirRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RemitoReturnType
            ' emitirRemito1 is written on the wire as element emitirRemito. In VB a parameter
            ' cannot share the function's name, which is why it carries the suffix here.
            Dim results() As Object = Me.Invoke("emitirRemito", New Object() {authRequest, emitirRemito1})
            ' Slot 0 becomes a RemitoReturnType, the same reply type as generarRemito. Code that
            ' handles either reply can share one reader.
            Return CType(results(0),RemitoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub emitirRemitoAsync(ByVal authRequest As AuthRequestType, ByVal emitirRemito1 As EmitirRemitoType)
            ' Passing Nothing as userState leaves the emitirRemitoCompleted handler with no way to
            ' tell this call from other emitirRemito calls started the same way.
            Me.emitirRemitoAsync(authRequest, emitirRemito1, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub emitirRemitoAsync(ByVal authRequest As AuthRequestType, ByVal emitirRemito1 As EmitirRemitoType, ByVal userState As Object)
            ' The field is checked on every call. Only the first asynchronous emitirRemito on this
            ' instance fills it.
            If (Me.emitirRemitoOperationCompleted Is Nothing) Then
                ' The delegate targets OnemitirRemitoOperationCompleted, so these replies surface
                ' as emitirRemitoCompleted and as no other event.
                Me.emitirRemitoOperationCompleted = AddressOf Me.OnemitirRemitoOperationCompleted
            End If
            ' The two values follow the order of the blocking emitirRemito signature, which
            ' InvokeAsync looks up by name.
            Me.InvokeAsync("emitirRemito", New Object() {authRequest, emitirRemito1}, Me.emitirRemitoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Reached through the cached delegate when the posted reply arrives. arg carries Results,
        ''' Error, Cancelled and UserState for one emitirRemito call.
        ''' </summary>
        Private Sub OnemitirRemitoOperationCompleted(ByVal arg As Object)
            ' A handler attached after this check has run does not get this reply. The reply is
            ' not stored anywhere for later.
            If (Not (Me.emitirRemitoCompletedEvent) Is Nothing) Then
                ' The cast targets InvokeCompletedEventArgs, the type InvokeAsync posts, not
                ' emitirRemitoCompletedEventArgs. The typed args object is built on the next line.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Every handler attached to emitirRemitoCompleted gets this instance as sender and
                ' the same args object.
                RaiseEvent emitirRemitoCompleted(Me, New emitirRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/autorizarRemitoTitular", RequestElementName:="autorizarRemitoTitularRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function autorizarRemitoTitular(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute("autorizarRemitoTitular", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal autorizarRemitoTitular1 As AutorizarRemitoTitularType) As <System.Xml.Serialization.XmlElementAttribute("autorizarRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> AutorizarRemitoReturnType
            ' The reply element is autorizarRemitoReturn, not autorizarRemitoTitularReturn.
            ' Changing the attribute to match the method name would stop the reply from being
            ' read.
            Dim results() As Object = Me.Invoke("autorizarRemitoTitular", New Object() {authRequest, autorizarRemitoTitular1})
            ' Slot 0 is cast to AutorizarRemitoReturnType. No other operation in this class
            ' returns that type.
            Return CType(results(0),AutorizarRemitoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub autorizarRemitoTitularAsync(ByVal authRequest As AuthRequestType, ByVal autorizarRemitoTitular1 As AutorizarRemitoTitularType)
            ' Forwards both values unchanged and adds Nothing as userState.
            Me.autorizarRemitoTitularAsync(authRequest, autorizarRemitoTitular1, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub autorizarRemitoTitularAsync(ByVal authRequest As AuthRequestType, ByVal autorizarRemitoTitular1 As AutorizarRemitoTitularType, ByVal userState As Object)
            ' The field stays Nothing until the first asynchronous authorization on this instance.
            If (Me.autorizarRemitoTitularOperationCompleted Is Nothing) Then
                ' This ties the autorizarRemitoTitular reply to
                ' OnautorizarRemitoTitularOperationCompleted for the rest of the instance's life.
                Me.autorizarRemitoTitularOperationCompleted = AddressOf Me.OnautorizarRemitoTitularOperationCompleted
            End If
            ' autorizarRemitoTitular1 still goes out as element autorizarRemitoTitular, as
            ' declared on the blocking method.
            Me.InvokeAsync("autorizarRemitoTitular", New Object() {authRequest, autorizarRemitoTitular1}, Me.autorizarRemitoTitularOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion of one autorizarRemitoTitularAsync call, whether it succeeded,
        ''' failed or was cancelled.
        ''' </summary>
        Private Sub OnautorizarRemitoTitularOperationCompleted(ByVal arg As Object)
            ' The check is against the field VB keeps behind autorizarRemitoTitularCompleted. With
            ' no handlers, the reply and any error are dropped here.
            If (Not (Me.autorizarRemitoTitularCompletedEvent) Is Nothing) Then
                ' The base class posts InvokeCompletedEventArgs for every operation, so the same
                ' cast appears in each completion routine.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array goes into the typed args, not just slot 0. Error,
                ' Cancelled and UserState come straight from the base args.
                RaiseEvent autorizarRemitoTitularCompleted(Me, New autorizarRemitoTitularCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/confirmarRecepcionMercaderia", RequestElementName:="confirmarRecepcionMercaderiaRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function confirmarRecepcionMercaderia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codigoRemito As Long, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                    System.Xml.Serialization.XmlArrayItemAttribute("mercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal arrayMercaderiaRecibida() As MercaderiaOrdenCantidadType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal aceptaRecepcion As SiNoSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal observacion As String) As <System.Xml.Serialization.XmlElementAttribute("confirmarRecepcionMercaderiaReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConfirmarRecepcionMercaderiaReturnType
            ' arrayMercaderiaRecibida is sent as one wrapper element with one mercaderia child per
            ' entry. Because IsNullable is False, Nothing entries are left out instead of being
            ' sent as nil elements. A Nothing observacion is omitted.
            Dim results() As Object = Me.Invoke("confirmarRecepcionMercaderia", New Object() {authRequest, codigoRemito, arrayMercaderiaRecibida, aceptaRecepcion, observacion})
            ' The reply is ConfirmarRecepcionMercaderiaReturnType, which
            ' confirmarExportacionMercaderia also returns.
            Return CType(results(0),ConfirmarRecepcionMercaderiaReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub confirmarRecepcionMercaderiaAsync(ByVal authRequest As AuthRequestType, ByVal codigoRemito As Long, ByVal arrayMercaderiaRecibida() As MercaderiaOrdenCantidadType, ByVal aceptaRecepcion As SiNoSimpleType, ByVal observacion As String)
            ' arrayMercaderiaRecibida is passed along as it is. An empty array still produces an
            ' empty wrapper element, while Nothing leaves the wrapper out of the request.
            Me.confirmarRecepcionMercaderiaAsync(authRequest, codigoRemito, arrayMercaderiaRecibida, aceptaRecepcion, observacion, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub confirmarRecepcionMercaderiaAsync(ByVal authRequest As AuthRequestType, ByVal codigoRemito As Long, ByVal arrayMercaderiaRecibida() As MercaderiaOrdenCantidadType, ByVal aceptaRecepcion As SiNoSimpleType, ByVal observacion As String, ByVal userState As Object)
            ' Created lazily on the first asynchronous confirmation of receipt, then reused.
            If (Me.confirmarRecepcionMercaderiaOperationCompleted Is Nothing) Then
                ' Binds to OnconfirmarRecepcionMercaderiaOperationCompleted, so export
                ' confirmations, which have their own field, never reach this handler.
                Me.confirmarRecepcionMercaderiaOperationCompleted = AddressOf Me.OnconfirmarRecepcionMercaderiaOperationCompleted
            End If
            ' The five values keep the order of the blocking confirmarRecepcionMercaderia
            ' signature.
            Me.InvokeAsync("confirmarRecepcionMercaderia", New Object() {authRequest, codigoRemito, arrayMercaderiaRecibida, aceptaRecepcion, observacion}, Me.confirmarRecepcionMercaderiaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each confirmarRecepcionMercaderiaAsync call that completes.
        ''' </summary>
        Private Sub OnconfirmarRecepcionMercaderiaOperationCompleted(ByVal arg As Object)
            ' Handlers must already be attached to confirmarRecepcionMercaderiaCompleted when the
            ' reply arrives. Otherwise nothing reports the outcome.
            If (Not (Me.confirmarRecepcionMercaderiaCompletedEvent) Is Nothing) Then
                ' The cast succeeds because InvokeAsync always posts its own completion type to
                ' the callback it was given.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args wrap the same Results array that the blocking call would have
                ' read its reply from.
                RaiseEvent confirmarRecepcionMercaderiaCompleted(Me, New confirmarRecepcionMercaderiaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/modificarConductor", RequestElementName:="modificarConductorRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function modificarConductor(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute("modificarConductor", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal modificarConductor1 As ModificarConductorType) As <System.Xml.Serialization.XmlElementAttribute("modificarConductorReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ModificarConductorReturnType
            ' modificarConductor1 is written as element modificarConductor. The reply is read into
            ' ModificarConductorReturnType.
            Dim results() As Object = Me.Invoke("modificarConductor", New Object() {authRequest, modificarConductor1})
            ' Slot 0 is cast to ModificarConductorReturnType. A SOAP fault never reaches this
            ' line, because Invoke throws first.
            Return CType(results(0),ModificarConductorReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub modificarConductorAsync(ByVal authRequest As AuthRequestType, ByVal modificarConductor1 As ModificarConductorType)
            ' Adds Nothing as userState. modificarConductor1 still goes out as element
            ' modificarConductor.
            Me.modificarConductorAsync(authRequest, modificarConductor1, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub modificarConductorAsync(ByVal authRequest As AuthRequestType, ByVal modificarConductor1 As ModificarConductorType, ByVal userState As Object)
            ' The delegate is built once per instance, on the first asynchronous driver change.
            If (Me.modificarConductorOperationCompleted Is Nothing) Then
                ' Ties replies to OnmodificarConductorOperationCompleted.
                Me.modificarConductorOperationCompleted = AddressOf Me.OnmodificarConductorOperationCompleted
            End If
            ' The values follow the blocking modificarConductor signature: authRequest first, then
            ' modificarConductor1. InvokeAsync looks that signature up by name.
            Me.InvokeAsync("modificarConductor", New Object() {authRequest, modificarConductor1}, Me.modificarConductorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles the posted completion of one modificarConductorAsync call.
        ''' </summary>
        Private Sub OnmodificarConductorOperationCompleted(ByVal arg As Object)
            ' With no handler on modificarConductorCompleted, the outcome, including a SOAP fault
            ' in Error, is dropped.
            If (Not (Me.modificarConductorCompletedEvent) Is Nothing) Then
                ' Same base completion type as every other operation in this class.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should read Error and Cancelled before they use the typed result.
                RaiseEvent modificarConductorCompleted(Me, New modificarConductorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/informarContingencia", RequestElementName:="informarContingenciaRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function informarContingencia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute("informarContingencia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal informarContingencia1 As InformarContingenciaType) As <System.Xml.Serialization.XmlElementAttribute("informarContingenciaReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> InformarContingenciaReturnType
            ' informarContingencia1 is written as element informarContingencia. The reply element
            ' is informarContingenciaReturn.
            Dim results() As Object = Me.Invoke("informarContingencia", New Object() {authRequest, informarContingencia1})
            ' Slot 0 is cast to InformarContingenciaReturnType, the reply type of this operation
            ' alone.
            Return CType(results(0),InformarContingenciaReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub informarContingenciaAsync(ByVal authRequest As AuthRequestType, ByVal informarContingencia1 As InformarContingenciaType)
            ' Forwards with a Nothing userState, so CancelAsync cannot single out this call later.
            Me.informarContingenciaAsync(authRequest, informarContingencia1, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub informarContingenciaAsync(ByVal authRequest As AuthRequestType, ByVal informarContingencia1 As InformarContingenciaType, ByVal userState As Object)
            ' Filled on the first asynchronous contingency report, then reused.
            If (Me.informarContingenciaOperationCompleted Is Nothing) Then
                ' Binds the informarContingencia reply to
                ' OninformarContingenciaOperationCompleted.
                Me.informarContingenciaOperationCompleted = AddressOf Me.OninformarContingenciaOperationCompleted
            End If
            ' The two values keep the order of the blocking informarContingencia, whose attributes
            ' write informarContingencia1 as element informarContingencia.
            Me.InvokeAsync("informarContingencia", New Object() {authRequest, informarContingencia1}, Me.informarContingenciaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles one completed informarContingenciaAsync call.
        ''' </summary>
        Private Sub OninformarContingenciaOperationCompleted(ByVal arg As Object)
            ' Returns without doing anything when no handler is attached to
            ' informarContingenciaCompleted.
            If (Not (Me.informarContingenciaCompletedEvent) Is Nothing) Then
                ' Casts the untyped callback argument back to the base completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState lets handlers match this reply to the call that started it, when the
                ' caller supplied one.
                RaiseEvent informarContingenciaCompleted(Me, New informarContingenciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarRemito", RequestElementName:="consultarRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemitoSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReqCliente As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReqClienteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal puntoEmision As Integer, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal puntoEmisionSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroComprobante As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                    System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitEmisorSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitoReturnType
            ' Each Specified flag decides whether the value just before it is sent; with False,
            ' the element is left out whatever the value holds. For a lookup by codRemito alone,
            ' pass codRemitoSpecified True and every other flag False. A cuitEmisor of 0 with
            ' cuitEmisorSpecified False never reaches the service. The flags are marked XmlIgnore,
            ' so they never appear as elements themselves.
            Dim results() As Object = Me.Invoke("consultarRemito", New Object() {authRequest, codRemito, codRemitoSpecified, idReqCliente, idReqClienteSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, cuitEmisor, cuitEmisorSpecified})
            ' Whichever flags are set, the reply comes back as one ConsultarRemitoReturnType in
            ' slot 0.
            Return CType(results(0),ConsultarRemitoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReqCliente As Long, ByVal idReqClienteSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean)
            ' Without a userState, this overload still sends all thirteen filter values and flags.
            Me.consultarRemitoAsync(authRequest, codRemito, codRemitoSpecified, idReqCliente, idReqClienteSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, cuitEmisor, cuitEmisorSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReqCliente As Long, ByVal idReqClienteSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal userState As Object)
            ' The flags work here as in the blocking call. For example, tipoComprobante 1,
            ' puntoEmision 5 and nroComprobante 123, with those three flags True and the others
            ' False, send only those three filters plus authRequest.
            If (Me.consultarRemitoOperationCompleted Is Nothing) Then
                ' Ties consultarRemito replies to OnconsultarRemitoOperationCompleted.
                Me.consultarRemitoOperationCompleted = AddressOf Me.OnconsultarRemitoOperationCompleted
            End If
            ' These are the same thirteen values, in the same order, as in the blocking
            ' consultarRemito. Each flag must stay directly after its value.
            Me.InvokeAsync("consultarRemito", New Object() {authRequest, codRemito, codRemitoSpecified, idReqCliente, idReqClienteSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, cuitEmisor, cuitEmisorSpecified}, Me.consultarRemitoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles one completed consultarRemitoAsync call, whatever filter combination it used.
        ''' </summary>
        Private Sub OnconsultarRemitoOperationCompleted(ByVal arg As Object)
            ' A missing consultarRemitoCompleted handler drops the reply here.
            If (Not (Me.consultarRemitoCompletedEvent) Is Nothing) Then
                ' The base args carry the same Results layout as the blocking consultarRemito.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args expose the outcome. Handlers must check Error before using the
                ' result, because a fault leaves no usable reply.
                RaiseEvent consultarRemitoCompleted(Me, New consultarRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarTiposComprobante",  _
         RequestElementName:="consultarTiposComprobanteRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/",  _
         ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposComprobante(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposComprobanteReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposComprobanteReturnType
            ' This method only needs authRequest. The reply element is
            ' consultarTiposComprobanteReturn.
            Dim results() As Object = Me.Invoke("consultarTiposComprobante", New Object() {authRequest})
            ' Slot 0 is cast to ConsultarTiposComprobanteReturnType, a reply type separate from
            ' the shared code and description lookups.
            Return CType(results(0),ConsultarTiposComprobanteReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposComprobanteAsync(ByVal authRequest As AuthRequestType)
            ' The lookup needs only authRequest, so this overload adds nothing but a Nothing
            ' userState.
            Me.consultarTiposComprobanteAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposComprobanteAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Created on the first asynchronous comprobante-type lookup.
            If (Me.consultarTiposComprobanteOperationCompleted Is Nothing) Then
                ' Binds the reply to OnconsultarTiposComprobanteOperationCompleted.
                Me.consultarTiposComprobanteOperationCompleted = AddressOf Me.OnconsultarTiposComprobanteOperationCompleted
            End If
            ' A one-element array, because the blocking method takes only authRequest.
            Me.InvokeAsync("consultarTiposComprobante", New Object() {authRequest}, Me.consultarTiposComprobanteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles one completed consultarTiposComprobanteAsync call.
        ''' </summary>
        Private Sub OnconsultarTiposComprobanteOperationCompleted(ByVal arg As Object)
            ' Returns at once when nothing is attached to consultarTiposComprobanteCompleted.
            If (Not (Me.consultarTiposComprobanteCompletedEvent) Is Nothing) Then
                ' Recovers the base completion args from the untyped argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event with the base Results, Error, Cancelled and UserState passed on
                ' unchanged.
                RaiseEvent consultarTiposComprobanteCompleted(Me, New consultarTiposComprobanteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarTiposEmbalaje",  _
         RequestElementName:="consultarTiposEmbalajeRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/",  _
         ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposEmbalaje(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' The packaging, unit, goods, contingency, holder-type and customs lookups all share
            ' the reply element codigoDescripcionReturn and the type
            ' ConsultarCodigoDescripcionReturnType. One routine can read any of their replies.
            Dim results() As Object = Me.Invoke("consultarTiposEmbalaje", New Object() {authRequest})
            ' Because the reply type is shared, this line is the same as in the units, goods and
            ' contingency lookups except for the operation name passed to Invoke.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposEmbalajeAsync(ByVal authRequest As AuthRequestType)
            ' Adds a Nothing userState and forwards authRequest.
            Me.consultarTiposEmbalajeAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposEmbalajeAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Filled on the first asynchronous packaging lookup.
            If (Me.consultarTiposEmbalajeOperationCompleted Is Nothing) Then
                ' Even with a shared reply type, packaging replies go only to
                ' OnconsultarTiposEmbalajeOperationCompleted.
                Me.consultarTiposEmbalajeOperationCompleted = AddressOf Me.OnconsultarTiposEmbalajeOperationCompleted
            End If
            ' Only authRequest is sent. The operation name picks both the SOAP action and the
            ' request wrapper declared on the blocking method.
            Me.InvokeAsync("consultarTiposEmbalaje", New Object() {authRequest}, Me.consultarTiposEmbalajeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles one completed consultarTiposEmbalajeAsync call.
        ''' </summary>
        Private Sub OnconsultarTiposEmbalajeOperationCompleted(ByVal arg As Object)
            ' A missing consultarTiposEmbalajeCompleted handler drops the reply here.
            If (Not (Me.consultarTiposEmbalajeCompletedEvent) Is Nothing) Then
                ' Same cast as in every completion routine of this class.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers of this event can share reading code with the other
                ' codigoDescripcionReturn events, since the typed result is the same class.
                RaiseEvent consultarTiposEmbalajeCompleted(Me, New consultarTiposEmbalajeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarCodigosDomicilio",  _
         RequestElementName:="consultarCodigosDomicilioRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/",  _
         ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCodigosDomicilio(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitTitularDomicilio As Long) As <System.Xml.Serialization.XmlElementAttribute("consultarCodigosDomicilioReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigosDomicilioReturnType
            ' cuitTitularDomicilio is a Long with no Specified flag, so it is always sent, with 0
            ' when left unset.
            Dim results() As Object = Me.Invoke("consultarCodigosDomicilio", New Object() {authRequest, cuitTitularDomicilio})
            ' Slot 0 is cast to ConsultarCodigosDomicilioReturnType.
            Return CType(results(0),ConsultarCodigosDomicilioReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarCodigosDomicilioAsync(ByVal authRequest As AuthRequestType, ByVal cuitTitularDomicilio As Long)
            ' Forwards cuitTitularDomicilio unchanged, adding a Nothing userState.
            Me.consultarCodigosDomicilioAsync(authRequest, cuitTitularDomicilio, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarCodigosDomicilioAsync(ByVal authRequest As AuthRequestType, ByVal cuitTitularDomicilio As Long, ByVal userState As Object)
            ' Created on the first asynchronous address-code lookup.
            If (Me.consultarCodigosDomicilioOperationCompleted Is Nothing) Then
                ' Binds to OnconsultarCodigosDomicilioOperationCompleted.
                Me.consultarCodigosDomicilioOperationCompleted = AddressOf Me.OnconsultarCodigosDomicilioOperationCompleted
            End If
            ' The values follow the blocking signature: authRequest, then cuitTitularDomicilio,
            ' which is always sent.
            Me.InvokeAsync("consultarCodigosDomicilio", New Object() {authRequest, cuitTitularDomicilio}, Me.consultarCodigosDomicilioOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles one completed consultarCodigosDomicilioAsync call.
        ''' </summary>
        Private Sub OnconsultarCodigosDomicilioOperationCompleted(ByVal arg As Object)
            ' Nothing is raised if no handler is attached when the reply arrives.
            If (Not (Me.consultarCodigosDomicilioCompletedEvent) Is Nothing) Then
                ' Casts the posted argument to the base completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is the only way for a handler to tell which cuit a reply belongs to
                ' when several lookups are pending.
                RaiseEvent consultarCodigosDomicilioCompleted(Me, New consultarCodigosDomicilioCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarPaises",  _
         RequestElementName:="consultarPaisesRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/",  _
         ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarPaises(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarCodigosPaisReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarPaisesReturnType
            ' The reply element is consultarCodigosPaisReturn, which does not follow the method
            ' name.
            Dim results() As Object = Me.Invoke("consultarPaises", New Object() {authRequest})
            ' Slot 0 is cast to ConsultarPaisesReturnType, although the element it was read from
            ' is named consultarCodigosPaisReturn.
            Return CType(results(0),ConsultarPaisesReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarPaisesAsync(ByVal authRequest As AuthRequestType)
            ' Adds a Nothing userState and forwards authRequest.
            Me.consultarPaisesAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarPaisesAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Filled on the first asynchronous country lookup.
            If (Me.consultarPaisesOperationCompleted Is Nothing) Then
                ' Ties country replies to OnconsultarPaisesOperationCompleted.
                Me.consultarPaisesOperationCompleted = AddressOf Me.OnconsultarPaisesOperationCompleted
            End If
            ' A single-value array holding authRequest.
            Me.InvokeAsync("consultarPaises", New Object() {authRequest}, Me.consultarPaisesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles one completed consultarPaisesAsync call.
        ''' </summary>
        Private Sub OnconsultarPaisesOperationCompleted(ByVal arg As Object)
            ' Returns without raising when consultarPaisesCompleted has no handlers.
            If (Not (Me.consultarPaisesCompletedEvent) Is Nothing) Then
                ' Same base args cast as the other completion routines.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarPaisesCompleted with the unchanged outcome fields.
                RaiseEvent consultarPaisesCompleted(Me, New consultarPaisesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarPuntosEmision",  _
         RequestElementName:="consultarPuntosEmisionRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/",  _
         ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarPuntosEmision(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarPuntosEmisionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarPuntosEmisionReturnType
            ' The reply element is consultarPuntosEmisionReturn, read into
            ' ConsultarPuntosEmisionReturnType.
            Dim results() As Object = Me.Invoke("consultarPuntosEmision", New Object() {authRequest})
            ' Slot 0 is cast to ConsultarPuntosEmisionReturnType.
            Return CType(results(0),ConsultarPuntosEmisionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarPuntosEmisionAsync(ByVal authRequest As AuthRequestType)
            ' Adds a Nothing userState and forwards authRequest.
            Me.consultarPuntosEmisionAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarPuntosEmisionAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Filled on the first asynchronous emission-point lookup.
            If (Me.consultarPuntosEmisionOperationCompleted Is Nothing) Then
                ' Binds to OnconsultarPuntosEmisionOperationCompleted.
                Me.consultarPuntosEmisionOperationCompleted = AddressOf Me.OnconsultarPuntosEmisionOperationCompleted
            End If
            ' Sends authRequest alone, as in the blocking consultarPuntosEmision.
            Me.InvokeAsync("consultarPuntosEmision", New Object() {authRequest}, Me.consultarPuntosEmisionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles one completed consultarPuntosEmisionAsync call.
        ''' </summary>
        Private Sub OnconsultarPuntosEmisionOperationCompleted(ByVal arg As Object)
            ' No handler on consultarPuntosEmisionCompleted means the reply is dropped.
            If (Not (Me.consultarPuntosEmisionCompletedEvent) Is Nothing) Then
                ' Recovers the base completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the outcome on unchanged to the typed event.
                RaiseEvent consultarPuntosEmisionCompleted(Me, New consultarPuntosEmisionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarTiposEstado",  _
         RequestElementName:="consultarTiposEstadoRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/",  _
         ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposEstado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposEstadoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposEstadoReturnType
            ' The reply element is consultarTiposEstadoReturn.
            Dim results() As Object = Me.Invoke("consultarTiposEstado", New Object() {authRequest})
            ' Slot 0 is cast to ConsultarTiposEstadoReturnType.
            Return CType(results(0),ConsultarTiposEstadoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposEstadoAsync(ByVal authRequest As AuthRequestType)
            ' Adds a Nothing userState and forwards authRequest.
            Me.consultarTiposEstadoAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposEstadoAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Filled on the first asynchronous state-type lookup.
            If (Me.consultarTiposEstadoOperationCompleted Is Nothing) Then
                ' Ties replies to OnconsultarTiposEstadoOperationCompleted.
                Me.consultarTiposEstadoOperationCompleted = AddressOf Me.OnconsultarTiposEstadoOperationCompleted
            End If
            ' Sends only authRequest.
            Me.InvokeAsync("consultarTiposEstado", New Object() {authRequest}, Me.consultarTiposEstadoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles one completed consultarTiposEstadoAsync call.
        ''' </summary>
        Private Sub OnconsultarTiposEstadoOperationCompleted(ByVal arg As Object)
            ' Returns at once with no handler attached.
            If (Not (Me.consultarTiposEstadoCompletedEvent) Is Nothing) Then
                ' Same cast as elsewhere, from the untyped callback argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposEstadoCompleted with the outcome fields.
                RaiseEvent consultarTiposEstadoCompleted(Me, New consultarTiposEstadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/convalidarEmisor",  _
         RequestElementName:="convalidarEmisorRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/",  _
         ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function convalidarEmisor(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal convalidaRechazoReceptor As ConvalidaRechazoReceptorType) As <System.Xml.Serialization.XmlElementAttribute("convalidarEmisorReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConvalidarEmisorReturnType
            ' convalidaRechazoReceptor is sent under its own name. The reply type
            ' ConvalidarEmisorReturnType is also used by corregirConvalidacionEmisor.
            Dim results() As Object = Me.Invoke("convalidarEmisor", New Object() {authRequest, convalidaRechazoReceptor})
            ' Slot 0 is cast to ConvalidarEmisorReturnType. corregirConvalidacionEmisor returns
            ' the same type, so one reader serves both.
            Return CType(results(0),ConvalidarEmisorReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub convalidarEmisorAsync(ByVal authRequest As AuthRequestType, ByVal convalidaRechazoReceptor As ConvalidaRechazoReceptorType)
            ' Forwards convalidaRechazoReceptor unchanged, adding a Nothing userState.
            Me.convalidarEmisorAsync(authRequest, convalidaRechazoReceptor, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub convalidarEmisorAsync(ByVal authRequest As AuthRequestType, ByVal convalidaRechazoReceptor As ConvalidaRechazoReceptorType, ByVal userState As Object)
            ' Filled on the first asynchronous convalidarEmisor call, independently of the
            ' corregirConvalidacionEmisor field.
            If (Me.convalidarEmisorOperationCompleted Is Nothing) Then
                ' Binds to OnconvalidarEmisorOperationCompleted, so this reply raises
                ' convalidarEmisorCompleted even though its type matches the correction reply.
                Me.convalidarEmisorOperationCompleted = AddressOf Me.OnconvalidarEmisorOperationCompleted
            End If
            ' The values follow the blocking signature: authRequest, then
            ' convalidaRechazoReceptor.
            Me.InvokeAsync("convalidarEmisor", New Object() {authRequest, convalidaRechazoReceptor}, Me.convalidarEmisorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles one completed convalidarEmisorAsync call.
        ''' </summary>
        Private Sub OnconvalidarEmisorOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing is attached to convalidarEmisorCompleted.
            If (Not (Me.convalidarEmisorCompletedEvent) Is Nothing) Then
                ' Recovers the base completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers of this event and of corregirConvalidacionEmisorCompleted receive the
                ' same result type and can share reading code.
                RaiseEvent convalidarEmisorCompleted(Me, New convalidarEmisorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarUnidadesMedida",  _
         RequestElementName:="consultarUnidadesMedidaRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/",  _
         ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarUnidadesMedida(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' The reply has the shared codigoDescripcionReturn shape used by the other code and
            ' description lookups.
            Dim results() As Object = Me.Invoke("consultarUnidadesMedida", New Object() {authRequest})
            ' Slot 0 is cast to the shared ConsultarCodigoDescripcionReturnType.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarUnidadesMedidaAsync(ByVal authRequest As AuthRequestType)
            ' Adds a Nothing userState and forwards authRequest.
            Me.consultarUnidadesMedidaAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarUnidadesMedidaAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Filled on the first asynchronous unit lookup.
            If (Me.consultarUnidadesMedidaOperationCompleted Is Nothing) Then
                ' Ties unit replies to OnconsultarUnidadesMedidaOperationCompleted.
                Me.consultarUnidadesMedidaOperationCompleted = AddressOf Me.OnconsultarUnidadesMedidaOperationCompleted
            End If
            ' Sends only authRequest, as for the other shared lookups.
            Me.InvokeAsync("consultarUnidadesMedida", New Object() {authRequest}, Me.consultarUnidadesMedidaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles one completed consultarUnidadesMedidaAsync call.
        ''' </summary>
        Private Sub OnconsultarUnidadesMedidaOperationCompleted(ByVal arg As Object)
            ' No handler attached means the reply is dropped.
            If (Not (Me.consultarUnidadesMedidaCompletedEvent) Is Nothing) Then
                ' Same base args cast as elsewhere.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarUnidadesMedidaCompleted only. Packaging or goods handlers never
                ' see this reply.
                RaiseEvent consultarUnidadesMedidaCompleted(Me, New consultarUnidadesMedidaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarTiposMercaderia",  _
         RequestElementName:="consultarTiposMercaderiaRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/",  _
         ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposMercaderia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' The reply has the shared codigoDescripcionReturn shape.
            Dim results() As Object = Me.Invoke("consultarTiposMercaderia", New Object() {authRequest})
            ' Slot 0 is cast to the shared code and description type.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposMercaderiaAsync(ByVal authRequest As AuthRequestType)
            ' Adds a Nothing userState and forwards authRequest.
            Me.consultarTiposMercaderiaAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposMercaderiaAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Filled on the first asynchronous goods-type lookup.
            If (Me.consultarTiposMercaderiaOperationCompleted Is Nothing) Then
                ' Binds to OnconsultarTiposMercaderiaOperationCompleted.
                Me.consultarTiposMercaderiaOperationCompleted = AddressOf Me.OnconsultarTiposMercaderiaOperationCompleted
            End If
            ' A one-element array with authRequest.
            Me.InvokeAsync("consultarTiposMercaderia", New Object() {authRequest}, Me.consultarTiposMercaderiaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles one completed consultarTiposMercaderiaAsync call.
        ''' </summary>
        Private Sub OnconsultarTiposMercaderiaOperationCompleted(ByVal arg As Object)
            ' Returns with no handler attached.
            If (Not (Me.consultarTiposMercaderiaCompletedEvent) Is Nothing) Then
                ' Recovers the base completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposMercaderiaCompleted with the outcome passed on unchanged.
                RaiseEvent consultarTiposMercaderiaCompleted(Me, New consultarTiposMercaderiaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarRemitosEmisor",  _
         RequestElementName:="consultarRemitosEmisorRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/",  _
         ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemitosEmisor(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaDesde As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaHasta As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estado As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitTitular As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitTitularSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitReceptor As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitReceptorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal numeroPagina As Short, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal numeroPaginaSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitosEmisorReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitosReturnType
            ' fechaDesde and fechaHasta are sent as xs:date, so only the calendar day goes out.
            ' The time part is dropped; a value at 18:30 is sent as that day alone. estado is a
            ' String with no flag, so Nothing leaves it out. numeroPagina is a Short and cannot
            ' ask for a page above 32767.
            Dim results() As Object = Me.Invoke("consultarRemitosEmisor", New Object() {authRequest, fechaDesde, fechaHasta, estado, cuitTitular, cuitTitularSpecified, cuitReceptor, cuitReceptorSpecified, tipoComprobante, tipoComprobanteSpecified, numeroPagina, numeroPaginaSpecified})
            ' Slot 0 is cast to ConsultarRemitosReturnType, which the titular and receptor queries
            ' also return.
            Return CType(results(0),ConsultarRemitosReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarRemitosEmisorAsync(ByVal authRequest As AuthRequestType, ByVal fechaDesde As Date, ByVal fechaHasta As Date, ByVal estado As String, ByVal cuitTitular As Long, ByVal cuitTitularSpecified As Boolean, ByVal cuitReceptor As Long, ByVal cuitReceptorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal numeroPagina As Short, ByVal numeroPaginaSpecified As Boolean)
            ' fechaDesde and fechaHasta have no Specified flag, so they are always sent. A Date
            ' left at its default goes out as 0001-01-01.
            Me.consultarRemitosEmisorAsync(authRequest, fechaDesde, fechaHasta, estado, cuitTitular, cuitTitularSpecified, cuitReceptor, cuitReceptorSpecified, tipoComprobante, tipoComprobanteSpecified, numeroPagina, numeroPaginaSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarRemitosEmisorAsync(ByVal authRequest As AuthRequestType, ByVal fechaDesde As Date, ByVal fechaHasta As Date, ByVal estado As String, ByVal cuitTitular As Long, ByVal cuitTitularSpecified As Boolean, ByVal cuitReceptor As Long, ByVal cuitReceptorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal numeroPagina As Short, ByVal numeroPaginaSpecified As Boolean, ByVal userState As Object)
            ' Filled on the first asynchronous emisor query.
            If (Me.consultarRemitosEmisorOperationCompleted Is Nothing) Then
                ' Ties emisor query replies to OnconsultarRemitosEmisorOperationCompleted.
                Me.consultarRemitosEmisorOperationCompleted = AddressOf Me.OnconsultarRemitosEmisorOperationCompleted
            End If
            ' These are the twelve values of the blocking consultarRemitosEmisor, with each flag
            ' directly after its value.
            Me.InvokeAsync("consultarRemitosEmisor", New Object() {authRequest, fechaDesde, fechaHasta, estado, cuitTitular, cuitTitularSpecified, cuitReceptor, cuitReceptorSpecified, tipoComprobante, tipoComprobanteSpecified, numeroPagina, numeroPaginaSpecified}, Me.consultarRemitosEmisorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles one completed consultarRemitosEmisorAsync call, for whatever page was asked for.
        ''' </summary>
        Private Sub OnconsultarRemitosEmisorOperationCompleted(ByVal arg As Object)
            ' Drops the reply when consultarRemitosEmisorCompleted has no handlers.
            If (Not (Me.consultarRemitosEmisorCompletedEvent) Is Nothing) Then
                ' Same base args cast as elsewhere.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' When several pages are requested at once, UserState is what lets handlers put
                ' the replies back in page order.
                RaiseEvent consultarRemitosEmisorCompleted(Me, New consultarRemitosEmisorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarRemitosTitular",  _
         RequestElementName:="consultarRemitosTitularRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/",  _
         ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemitosTitular(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaDesde As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaHasta As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estado As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitReceptor As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitReceptorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal numeroPagina As Short, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal numeroPaginaSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitosTitularReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitosReturnType
            ' This query has the same shape as consultarRemitosEmisor, but it filters on
            ' cuitEmisor instead of cuitTitular. Dates are again sent as day only.
            Dim results() As Object = Me.Invoke("consultarRemitosTitular", New Object() {authRequest, fechaDesde, fechaHasta, estado, cuitEmisor, cuitEmisorSpecified, cuitReceptor, cuitReceptorSpecified, tipoComprobante, tipoComprobanteSpecified, numeroPagina, numeroPaginaSpecified})
            ' Slot 0 is cast to ConsultarRemitosReturnType, as in the other two delivery note
            ' queries.
            Return CType(results(0),ConsultarRemitosReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarRemitosTitularAsync(ByVal authRequest As AuthRequestType, ByVal fechaDesde As Date, ByVal fechaHasta As Date, ByVal estado As String, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal cuitReceptor As Long, ByVal cuitReceptorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal numeroPagina As Short, ByVal numeroPaginaSpecified As Boolean)
            ' Forwards all twelve values and adds a Nothing userState. Unset dates still go out as
            ' 0001-01-01.
            Me.consultarRemitosTitularAsync(authRequest, fechaDesde, fechaHasta, estado, cuitEmisor, cuitEmisorSpecified, cuitReceptor, cuitReceptorSpecified, tipoComprobante, tipoComprobanteSpecified, numeroPagina, numeroPaginaSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarRemitosTitularAsync(ByVal authRequest As AuthRequestType, ByVal fechaDesde As Date, ByVal fechaHasta As Date, ByVal estado As String, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal cuitReceptor As Long, ByVal cuitReceptorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal numeroPagina As Short, ByVal numeroPaginaSpecified As Boolean, ByVal userState As Object)
            ' Filled on the first asynchronous titular query.
            If (Me.consultarRemitosTitularOperationCompleted Is Nothing) Then
                ' Binds to OnconsultarRemitosTitularOperationCompleted.
                Me.consultarRemitosTitularOperationCompleted = AddressOf Me.OnconsultarRemitosTitularOperationCompleted
            End If
            ' The values keep the blocking order, with cuitEmisor and its flag in fifth and sixth
            ' place and each flag directly after its value.
            Me.InvokeAsync("consultarRemitosTitular", New Object() {authRequest, fechaDesde, fechaHasta, estado, cuitEmisor, cuitEmisorSpecified, cuitReceptor, cuitReceptorSpecified, tipoComprobante, tipoComprobanteSpecified, numeroPagina, numeroPaginaSpecified}, Me.consultarRemitosTitularOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles one completed consultarRemitosTitularAsync call.
        ''' </summary>
        Private Sub OnconsultarRemitosTitularOperationCompleted(ByVal arg As Object)
            ' Returns with no handler attached.
            If (Not (Me.consultarRemitosTitularCompletedEvent) Is Nothing) Then
                ' Recovers the base completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarRemitosTitularCompleted, separate from the emisor and receptor
                ' events.
                RaiseEvent consultarRemitosTitularCompleted(Me, New consultarRemitosTitularCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarRemitosReceptor",  _
         RequestElementName:="consultarRemitosReceptorRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/",  _
         ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemitosReceptor(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaDesde As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaHasta As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estado As EstadoRemReceptorSimpleType, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estadoSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                    System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitEmisorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal numeroPagina As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                    System.Xml.Serialization.XmlIgnoreAttribute()> ByVal numeroPaginaSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitosReceptorReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitosReturnType
            ' Here estado is an enumeration and is sent only when estadoSpecified is True. In the
            ' emisor and titular queries it is free text. There is no cuitReceptor filter, so the
            ' array has eleven values.
            Dim results() As Object = Me.Invoke("consultarRemitosReceptor", New Object() {authRequest, fechaDesde, fechaHasta, estado, estadoSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, numeroPagina, numeroPaginaSpecified})
            ' Slot 0 is cast to the same ConsultarRemitosReturnType as the emisor and titular
            ' queries.
            Return CType(results(0),ConsultarRemitosReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarRemitosReceptorAsync(ByVal authRequest As AuthRequestType, ByVal fechaDesde As Date, ByVal fechaHasta As Date, ByVal estado As EstadoRemReceptorSimpleType, ByVal estadoSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal numeroPagina As Short, ByVal numeroPaginaSpecified As Boolean)
            ' Forwards the eleven values and adds a Nothing userState. An estado left at its
            ' default is not sent unless estadoSpecified is True.
            Me.consultarRemitosReceptorAsync(authRequest, fechaDesde, fechaHasta, estado, estadoSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, numeroPagina, numeroPaginaSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarRemitosReceptorAsync(ByVal authRequest As AuthRequestType, ByVal fechaDesde As Date, ByVal fechaHasta As Date, ByVal estado As EstadoRemReceptorSimpleType, ByVal estadoSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal numeroPagina As Short, ByVal numeroPaginaSpecified As Boolean, ByVal userState As Object)
            ' Filled on the first asynchronous receptor query.
            If (Me.consultarRemitosReceptorOperationCompleted Is Nothing) Then
                ' Ties receptor replies to OnconsultarRemitosReceptorOperationCompleted.
                Me.consultarRemitosReceptorOperationCompleted = AddressOf Me.OnconsultarRemitosReceptorOperationCompleted
            End If
            ' The eleven values follow the blocking consultarRemitosReceptor signature, including
            ' estadoSpecified.
            Me.InvokeAsync("consultarRemitosReceptor", New Object() {authRequest, fechaDesde, fechaHasta, estado, estadoSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, numeroPagina, numeroPaginaSpecified}, Me.consultarRemitosReceptorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles one completed consultarRemitosReceptorAsync call.
        ''' </summary>
        Private Sub OnconsultarRemitosReceptorOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing is attached to consultarRemitosReceptorCompleted.
            If (Not (Me.consultarRemitosReceptorCompletedEvent) Is Nothing) Then
                ' Same cast as in the other completion routines.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarRemitosReceptorCompleted with the outcome passed on unchanged.
                RaiseEvent consultarRemitosReceptorCompleted(Me, New consultarRemitosReceptorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarTiposContingencia",  _
         RequestElementName:="consultarTiposContingenciaRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/",  _
         ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposContingencia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' The reply has the shared codigoDescripcionReturn shape.
            Dim results() As Object = Me.Invoke("consultarTiposContingencia", New Object() {authRequest})
            ' Slot 0 is cast to the shared code and description type.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposContingenciaAsync(ByVal authRequest As AuthRequestType)
            ' Adds a Nothing userState and forwards authRequest.
            Me.consultarTiposContingenciaAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposContingenciaAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Filled on the first asynchronous contingency-type lookup.
            If (Me.consultarTiposContingenciaOperationCompleted Is Nothing) Then
                ' Binds to OnconsultarTiposContingenciaOperationCompleted.
                Me.consultarTiposContingenciaOperationCompleted = AddressOf Me.OnconsultarTiposContingenciaOperationCompleted
            End If
            ' Sends authRequest alone.
            Me.InvokeAsync("consultarTiposContingencia", New Object() {authRequest}, Me.consultarTiposContingenciaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles one completed consultarTiposContingenciaAsync call.
        ''' </summary>
        Private Sub OnconsultarTiposContingenciaOperationCompleted(ByVal arg As Object)
            ' Returns with no handler attached.
            If (Not (Me.consultarTiposContingenciaCompletedEvent) Is Nothing) Then
                ' Recovers the base completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposContingenciaCompleted only.
                RaiseEvent consultarTiposContingenciaCompleted(Me, New consultarTiposContingenciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarTiposTitular",  _
         RequestElementName:="consultarTiposTitularRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/",  _
         ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposTitular(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal token As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal sign As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitRepresentada As Long) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' token, sign and cuitRepresentada go out as three separate elements instead of one
            ' AuthRequestType.
            Dim results() As Object = Me.Invoke("consultarTiposTitular", New Object() {token, sign, cuitRepresentada})
            ' Slot 0 is cast to the shared code and description type, even though the request side
            ' differs from the other lookups.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposTitularAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long)
            ' token and sign are Strings. Passing Nothing for either leaves that element out of
            ' the request rather than sending it empty. cuitRepresentada, a Long, is always sent.
            Me.consultarTiposTitularAsync(token, sign, cuitRepresentada, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposTitularAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal userState As Object)
            ' Filled on the first asynchronous holder-type lookup.
            If (Me.consultarTiposTitularOperationCompleted Is Nothing) Then
                ' Binds to OnconsultarTiposTitularOperationCompleted.
                Me.consultarTiposTitularOperationCompleted = AddressOf Me.OnconsultarTiposTitularOperationCompleted
            End If
            ' The three values keep the order token, sign, cuitRepresentada of the blocking
            ' method.
            Me.InvokeAsync("consultarTiposTitular", New Object() {token, sign, cuitRepresentada}, Me.consultarTiposTitularOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles one completed consultarTiposTitularAsync call.
        ''' </summary>
        Private Sub OnconsultarTiposTitularOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing is attached to consultarTiposTitularCompleted.
            If (Not (Me.consultarTiposTitularCompletedEvent) Is Nothing) Then
                ' Same base args cast.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposTitularCompleted with the outcome fields unchanged.
                RaiseEvent consultarTiposTitularCompleted(Me, New consultarTiposTitularCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarEstadosRemito",  _
         RequestElementName:="consultarEstadosRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/",  _
         ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarEstadosRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long) As <System.Xml.Serialization.XmlElementAttribute("consultarEstadosRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarEstadosRemitoReturnType
            ' The only filter is codRemito, which is always sent. The reply element is
            ' consultarEstadosRemitoReturn.
            Dim results() As Object = Me.Invoke("consultarEstadosRemito", New Object() {authRequest, codRemito})
            ' Slot 0 is cast to ConsultarEstadosRemitoReturnType.
            Return CType(results(0),ConsultarEstadosRemitoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarEstadosRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long)
            ' Forwards codRemito unchanged. Because it is a Long with no flag, 0 goes out when it
            ' is left unset.
            Me.consultarEstadosRemitoAsync(authRequest, codRemito, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarEstadosRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal userState As Object)
            ' Filled on the first asynchronous state-history query.
            If (Me.consultarEstadosRemitoOperationCompleted Is Nothing) Then
                ' Ties replies to OnconsultarEstadosRemitoOperationCompleted.
                Me.consultarEstadosRemitoOperationCompleted = AddressOf Me.OnconsultarEstadosRemitoOperationCompleted
            End If
            ' The values follow the blocking order: authRequest, then codRemito.
            Me.InvokeAsync("consultarEstadosRemito", New Object() {authRequest, codRemito}, Me.consultarEstadosRemitoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles one completed consultarEstadosRemitoAsync call.
        ''' </summary>
        Private Sub OnconsultarEstadosRemitoOperationCompleted(ByVal arg As Object)
            ' Returns with no handler attached.
            If (Not (Me.consultarEstadosRemitoCompletedEvent) Is Nothing) Then
                ' Recovers the base completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarEstadosRemitoCompleted. UserState can carry the codRemito asked
                ' for if the caller passed it.
                RaiseEvent consultarEstadosRemitoCompleted(Me, New consultarEstadosRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/corregirConvalidacionEmisor",  _
         RequestElementName:="CorregirConvalidacionEmisorRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/",  _
         ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function corregirConvalidacionEmisor(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long) As <System.Xml.Serialization.XmlElementAttribute("convalidarEmisorReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConvalidarEmisorReturnType
            ' The request wrapper CorregirConvalidacionEmisorRequest starts with a capital C,
            ' unlike the others. XML names are case-sensitive, so it must stay as written. The
            ' reply reuses convalidarEmisorReturn and ConvalidarEmisorReturnType.
            Dim results() As Object = Me.Invoke("corregirConvalidacionEmisor", New Object() {authRequest, codRemito})
            ' Slot 0 is cast to ConvalidarEmisorReturnType, shared with convalidarEmisor.
            Return CType(results(0),ConvalidarEmisorReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub corregirConvalidacionEmisorAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long)
            ' Forwards codRemito and adds a Nothing userState.
            Me.corregirConvalidacionEmisorAsync(authRequest, codRemito, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub corregirConvalidacionEmisorAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal userState As Object)
            ' Filled on the first asynchronous correction, independently of the convalidarEmisor
            ' field.
            If (Me.corregirConvalidacionEmisorOperationCompleted Is Nothing) Then
                ' Binds to OncorregirConvalidacionEmisorOperationCompleted, so corrections raise
                ' their own event despite the shared reply type.
                Me.corregirConvalidacionEmisorOperationCompleted = AddressOf Me.OncorregirConvalidacionEmisorOperationCompleted
            End If
            ' Sends authRequest and codRemito. The capitalized request wrapper comes from the
            ' blocking method's attribute, which InvokeAsync finds by this name.
            Me.InvokeAsync("corregirConvalidacionEmisor", New Object() {authRequest, codRemito}, Me.corregirConvalidacionEmisorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles one completed corregirConvalidacionEmisorAsync call.
        ''' </summary>
        Private Sub OncorregirConvalidacionEmisorOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing is attached to corregirConvalidacionEmisorCompleted.
            If (Not (Me.corregirConvalidacionEmisorCompletedEvent) Is Nothing) Then
                ' Same base args cast.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises corregirConvalidacionEmisorCompleted with the outcome fields.
                RaiseEvent corregirConvalidacionEmisorCompleted(Me, New corregirConvalidacionEmisorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/confirmarExportacionMercaderia", RequestElementName:="confirmarExportacionMercaderiaRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function confirmarExportacionMercaderia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codigoRemito As Long, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlArrayItemAttribute("mercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)> ByVal arrayMercaderiaRecibida() As MercaderiaOrdenCantidadType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal aceptaRecepcion As SiNoSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal numeroDespacho As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal observacion As String) As <System.Xml.Serialization.XmlElementAttribute("confirmarRecepcionMercaderiaReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConfirmarRecepcionMercaderiaReturnType
            ' Compared with confirmarRecepcionMercaderia, numeroDespacho sits between
            ' aceptaRecepcion and observacion. The reply reuses the
            ' confirmarRecepcionMercaderiaReturn element and type.
            Dim results() As Object = Me.Invoke("confirmarExportacionMercaderia", New Object() {authRequest, codigoRemito, arrayMercaderiaRecibida, aceptaRecepcion, numeroDespacho, observacion})
            ' Slot 0 is read as ConfirmarRecepcionMercaderiaReturnType, so the receipt and export
            ' confirmations can share one reader.
            Return CType(results(0), ConfirmarRecepcionMercaderiaReturnType)
        End Function

        '''<remarks/>
        Public Overloads Sub confirmarExportacionMercaderiaAsync(ByVal authRequest As AuthRequestType, ByVal codigoRemito As Long, ByVal arrayMercaderiaRecibida() As MercaderiaOrdenCantidadType, ByVal aceptaRecepcion As SiNoSimpleType, ByVal numeroDespacho As String, ByVal observacion As String)
            ' Forwards the six values and adds a Nothing userState. numeroDespacho, a String, is
            ' left out of the request when Nothing.
            Me.confirmarExportacionMercaderiaAsync(authRequest, codigoRemito, arrayMercaderiaRecibida, aceptaRecepcion, numeroDespacho, observacion, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub confirmarExportacionMercaderiaAsync(ByVal authRequest As AuthRequestType, ByVal codigoRemito As Long, ByVal arrayMercaderiaRecibida() As MercaderiaOrdenCantidadType, ByVal aceptaRecepcion As SiNoSimpleType, ByVal numeroDespacho As String, ByVal observacion As String, ByVal userState As Object)
            ' Filled on the first asynchronous export confirmation.
            If (Me.confirmarExportacionMercaderiaOperationCompleted Is Nothing) Then
                ' Binds to OnconfirmarExportacionMercaderiaOperationCompleted, keeping export
                ' replies off the receipt event.
                Me.confirmarExportacionMercaderiaOperationCompleted = AddressOf Me.OnconfirmarExportacionMercaderiaOperationCompleted
            End If
            ' The six values follow the blocking signature, with numeroDespacho fifth.
            Me.InvokeAsync("confirmarExportacionMercaderia", New Object() {authRequest, codigoRemito, arrayMercaderiaRecibida, aceptaRecepcion, numeroDespacho, observacion}, Me.confirmarExportacionMercaderiaOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Handles one completed confirmarExportacionMercaderiaAsync call.
        ''' </summary>
        Private Sub OnconfirmarExportacionMercaderiaOperationCompleted(ByVal arg As Object)
            ' Returns with no handler attached.
            If (Not (Me.confirmarExportacionMercaderiaCompletedEvent) Is Nothing) Then
                ' Recovers the base completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises confirmarExportacionMercaderiaCompleted with the outcome passed on
                ' unchanged.
                RaiseEvent confirmarExportacionMercaderiaCompleted(Me, New confirmarExportacionMercaderiaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarAduanas",  _
         RequestElementName:="consultarAduanasRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/",  _
         ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarAduanas(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal token As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal sign As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitRepresentada As Long) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' As in consultarTiposTitular, credentials go out as separate token and sign elements.
            ' The reply has the shared codigoDescripcionReturn shape.
            Dim results() As Object = Me.Invoke("consultarAduanas", New Object() {token, sign, cuitRepresentada})
            ' Slot 0 is cast to the shared code and description type.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarAduanasAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long)
            ' Forwards token, sign and cuitRepresentada and adds a Nothing userState.
            Me.consultarAduanasAsync(token, sign, cuitRepresentada, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarAduanasAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal userState As Object)
            ' Filled on the first asynchronous customs lookup.
            If (Me.consultarAduanasOperationCompleted Is Nothing) Then
                ' Binds to OnconsultarAduanasOperationCompleted.
                Me.consultarAduanasOperationCompleted = AddressOf Me.OnconsultarAduanasOperationCompleted
            End If
            ' The values keep the order token, sign, cuitRepresentada of the blocking
            ' consultarAduanas.
            Me.InvokeAsync("consultarAduanas", New Object() {token, sign, cuitRepresentada}, Me.consultarAduanasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles one completed consultarAduanasAsync call.
        ''' </summary>
        Private Sub OnconsultarAduanasOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing is attached to consultarAduanasCompleted.
            If (Not (Me.consultarAduanasCompletedEvent) Is Nothing) Then
                ' Same base args cast.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarAduanasCompleted with the outcome fields.
                RaiseEvent consultarAduanasCompleted(Me, New consultarAduanasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremazucar/RemAzucarService/consultarRedesOperativasTrenes",  _
         RequestElementName:="consultarRedesOperativasTrenesRequest", RequestNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/",  _
         ResponseNamespace:="http://ar.gob.afip.wsremazucar/RemAzucarService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRedesOperativasTrenes(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal token As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal sign As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitRepresentada As Long) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType2
            ' The reply uses the same element name as the other lookups but is read into
            ' ConsultarCodigoDescripcionReturnType2. Code that treats all codigoDescripcionReturn
            ' replies alike has to handle this type separately.
            Dim results() As Object = Me.Invoke("consultarRedesOperativasTrenes", New Object() {token, sign, cuitRepresentada})
            ' Casting to ConsultarCodigoDescripcionReturnType here would throw
            ' InvalidCastException.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarRedesOperativasTrenesAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long)
            ' Forwards the three loose credential values and adds a Nothing userState.
            Me.consultarRedesOperativasTrenesAsync(token, sign, cuitRepresentada, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarRedesOperativasTrenesAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal userState As Object)
            ' Filled on the first asynchronous rail-network lookup.
            If (Me.consultarRedesOperativasTrenesOperationCompleted Is Nothing) Then
                ' Binds to OnconsultarRedesOperativasTrenesOperationCompleted.
                Me.consultarRedesOperativasTrenesOperationCompleted = AddressOf Me.OnconsultarRedesOperativasTrenesOperationCompleted
            End If
            ' The values keep the order token, sign, cuitRepresentada, as in the blocking method.
            Me.InvokeAsync("consultarRedesOperativasTrenes", New Object() {token, sign, cuitRepresentada}, Me.consultarRedesOperativasTrenesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles one completed consultarRedesOperativasTrenesAsync call.
        ''' </summary>
        Private Sub OnconsultarRedesOperativasTrenesOperationCompleted(ByVal arg As Object)
            ' Returns with no handler attached.
            If (Not (Me.consultarRedesOperativasTrenesCompletedEvent) Is Nothing) Then
                ' Recovers the base completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args here belong to this operation. Its result is not the
                ' ConsultarCodigoDescripcionReturnType used by the other lookup events.
                RaiseEvent consultarRedesOperativasTrenesCompleted(Me, New consultarRedesOperativasTrenesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' This cancels the pending call started with this userState. Calls started through the
            ' overloads that pass Nothing have no state to cancel by.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint is a local development address. The Url setter and the
        ''' constructor base their choice about default credentials on this result.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' With no address there is nothing to inspect, so a null url counts as not local and
            ' is never parsed.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' The constructor takes this branch when the settings value is Nothing and so ends
                ' up in its Else path, marking the credential choice as made.
                Return false
            End If
            ' A relative or malformed url makes the Uri constructor throw UriFormatException here.
            ' Callers in the constructor and the Url setter then get that exception instead of a
            ' False result.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' True only for the host name localhost on a port of 1024 or higher. Loopback
                ' written as an IP address never gets here.
                Return true
            End If
            ' Every other host ends here, as does localhost on ports 0 to 1023. So does a file
            ' address, whose Uri.Port is -1.
            Return false
        End Function
    End Class
    
End Namespace
