Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace rcAFIP
    
    ''' <summary>
    ''' Client proxy for the delivery-note SOAP service. Each operation has a blocking call, two
    ''' asynchronous overloads, a completion callback and a completed event. The binding name and
    ''' each method's SOAP action must match the service description exactly, or the service will
    ''' not route the request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="RemCarneServiceSOAP", [Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class RemCarneService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each callback field stays Nothing until the first asynchronous call of its operation,
        ''' and is then reused by every later call.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate that generarRemitoAsync hands to InvokeAsync. It points at
        ''' OngenerarRemitoOperationCompleted on this same instance, so a completed call raises this
        ''' proxy's own generarRemitoCompleted event and no other.
        ''' </summary>
        Private generarRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazily bound pattern, for autorizarRemito. The delegate is only a route back to
        ''' OnautorizarRemitoOperationCompleted and carries no per-call data; that travels in the
        ''' userState given to each call.
        ''' </summary>
        Private autorizarRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for anularRemito completions. It holds no per-call data, so one shared instance
        ''' can serve any number of overlapping anularRemitoAsync calls.
        ''' </summary>
        Private anularRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for emitirRemito completions. It is set on the first emitirRemitoAsync call and
        ''' never cleared, so after that it lasts as long as the proxy.
        ''' </summary>
        Private emitirRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes registrarRecepcion completions to OnregistrarRecepcionOperationCompleted. The
        ''' blocking registrarRecepcion never reads this field.
        ''' </summary>
        Private registrarRecepcionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes modificarViaje completions. Like the other callback fields, it stays Nothing on a
        ''' proxy that is only used through blocking calls.
        ''' </summary>
        Private modificarViajeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for informarContingencia completions, bound the first time
        ''' informarContingenciaAsync runs.
        ''' </summary>
        Private informarContingenciaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for consultarUltimoRemitoEmitido completions. Its name follows the operation,
        ''' not the reply element consultarUltimoRemitoReturn.
        ''' </summary>
        Private consultarUltimoRemitoEmitidoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for consultarRemito completions. It is kept apart from the
        ''' consultarUltimoRemitoEmitido delegate even though both replies share
        ''' ConsultarRemitoReturnType, because each one must raise its own event.
        ''' </summary>
        Private consultarRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for consultarTiposComprobante completions, one of the reference-list lookups
        ''' that send only authRequest.
        ''' </summary>
        Private consultarTiposComprobanteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for consultarTiposEstado completions, another reference list that sends only
        ''' authRequest.
        ''' </summary>
        Private consultarTiposEstadoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for consultarTiposCategoriaReceptor completions. The field and its event follow
        ''' the operation name, while the reply element says CategoriasReceptor.
        ''' </summary>
        Private consultarTiposCategoriaReceptorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for consultarTiposCategoriaEmisor completions, named after the operation like
        ''' its receptor counterpart.
        ''' </summary>
        Private consultarTiposCategoriaEmisorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for consultarTiposContingencia completions.
        ''' </summary>
        Private consultarTiposContingenciaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for consultarCodigosDomicilio completions, the lookup that also sends a
        ''' cuitTitularDomicilio number.
        ''' </summary>
        Private consultarCodigosDomicilioOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for consultarPuntosEmision completions.
        ''' </summary>
        Private consultarPuntosEmisionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for consultarTiposCarne completions, the lookup that takes a codGrupoCarne
        ''' string.
        ''' </summary>
        Private consultarTiposCarneOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for consultarGruposCarne completions.
        ''' </summary>
        Private consultarGruposCarneOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for consultarRemitosEmisor completions. The three listing operations share one
        ''' reply type, but each keeps its own delegate so that a completion raises only the event
        ''' of the listing that was started.
        ''' </summary>
        Private consultarRemitosEmisorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for consultarRemitosAutorizador completions, kept apart from the other two
        ''' listings for the same reason.
        ''' </summary>
        Private consultarRemitosAutorizadorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for consultarRemitosReceptor completions.
        ''' </summary>
        Private consultarRemitosReceptorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for consultarEstadosRemito completions.
        ''' </summary>
        Private consultarEstadosRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for generarRemitoRecNoCateg completions.
        ''' </summary>
        Private generarRemitoRecNoCategOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for consultarProvincias completions.
        ''' </summary>
        Private consultarProvinciasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for generarRemitoRecNoCategImporte completions.
        ''' </summary>
        Private generarRemitoRecNoCategImporteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for generarRemitoImporte completions.
        ''' </summary>
        Private generarRemitoImporteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for consultarRemitoImporte completions. It is separate from the consultarRemito
        ''' one because the two replies have different types.
        ''' </summary>
        Private consultarRemitoImporteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for consultarReceptoresValidos completions, the last of the per-operation
        ''' callback fields.
        ''' </summary>
        Private consultarReceptoresValidosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This flag is False only while default credentials are on solely because the constructor
        ''' saw a local address. Every write through the public UseDefaultCredentials property sets
        ''' it to True, and nothing in this class sets it back to False after construction.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' This parameterless constructor is the only one, so every instance starts from the
        ''' address in application settings. A caller that needs another endpoint assigns Url
        ''' afterwards, and that assignment goes through the reset logic in the shadowing Url
        ''' setter.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs before the address is set, so MyBase.Url has no value when
            ' the shadowing setter first runs.
            MyBase.New
            ' Assigning through Me.Url runs the shadowing setter. MyBase.Url has no value yet, so
            ' the setter's first test fails and it only stores the address.
            Me.Url = My.MySettings.Default.WSAFIPFE_rcAFIP_RemCarneService
            ' The settings value must be an absolute URI, or the parse inside
            ' IsLocalFileSystemWebService throws and no proxy can be built.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowing UseDefaultCredentials property, which
                ' also marks the choice as explicit. The next line clears that mark again, so the
                ' two lines must stay in this order.
                Me.UseDefaultCredentials = true
                ' Clearing the mark records that credentials were turned on only because the
                ' address is local. That is what lets the Url setter turn them off if a remote
                ' address is assigned later. If these two lines were swapped, the mark would stay
                ' set and default credentials would stay on for every later address, remote ones
                ' included.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Marking a remote starting address as explicit means the Url setter never touches
                ' UseDefaultCredentials on this instance, whatever address is assigned later.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base member only for references typed as RemCarneService. Code that
        ''' sets Url through a variable typed as SoapHttpClientProtocol, or another base type, calls
        ''' the base setter directly, and the automatic credentials reset below is then skipped.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' The shadowing exists only for the setter; reading returns the base address
                ' unchanged.
                Return MyBase.Url
            End Get
            Set
                ' The reset needs all three tests to hold: the current address is local, no caller
                ' has set UseDefaultCredentials, and the new address is not local. Example: the
                ' proxy starts at a localhost address on port 8080 and a caller then assigns a
                ' remote address; default credentials go off before the switch. Had the caller set
                ' UseDefaultCredentials at any point, they would stay as set.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly, so the automatic reset does not set
                    ' useDefaultCredentialsSetExplicitly. After this, default credentials stay
                    ' off, because only the constructor ever turns them on by itself.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base address is stored only after the check, because the check reads
                ' MyBase.Url as the old address. Storing first would compare the new address with
                ' itself, and the reset would never happen.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment here, True or False, counts as the caller's decision. From then on the
        ''' Url setter leaves credentials alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' This reads the base value, which may have been turned on by the constructor or
                ' turned off by the Url setter.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' This is also a Shadows member. A write made through a base-typed reference
                ' reaches MyBase.UseDefaultCredentials without setting the mark, so a later Url
                ' assignment through this class may still turn default credentials off.
                MyBase.UseDefaultCredentials = value
                ' This mark is what makes the Url setter skip its automatic reset from now on.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each completed event is raised only by its own asynchronous callback; blocking calls
        ''' never raise it.
        ''' </summary>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OngenerarRemitoOperationCompleted. Its args are built from the call's
        ''' Results array, whose first entry holds the RemitoReturnType reply that the blocking
        ''' generarRemito returns directly.
        ''' </summary>
        Public Event generarRemitoCompleted As generarRemitoCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnautorizarRemitoOperationCompleted. The first entry of the Results array
        ''' it carries holds an AutorizarRemitoReturnType.
        ''' </summary>
        Public Event autorizarRemitoCompleted As autorizarRemitoCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnanularRemitoOperationCompleted. The first result entry is an
        ''' AnularRemitoReturnType.
        ''' </summary>
        Public Event anularRemitoCompleted As anularRemitoCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnemitirRemitoOperationCompleted. The first result entry is a
        ''' RemitoReturnType, the same type the generar operations return.
        ''' </summary>
        Public Event emitirRemitoCompleted As emitirRemitoCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnregistrarRecepcionOperationCompleted. The first result entry is a
        ''' RegistrarRecepcionReturnType.
        ''' </summary>
        Public Event registrarRecepcionCompleted As registrarRecepcionCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnmodificarViajeOperationCompleted. The first result entry is a
        ''' ModificarViajeReturnType.
        ''' </summary>
        Public Event modificarViajeCompleted As modificarViajeCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OninformarContingenciaOperationCompleted. The first result entry is an
        ''' InformarContingenciaReturnType.
        ''' </summary>
        Public Event informarContingenciaCompleted As informarContingenciaCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconsultarUltimoRemitoEmitidoOperationCompleted. The first result entry
        ''' is a ConsultarRemitoReturnType, so a handler can reuse the code written for
        ''' consultarRemitoCompleted.
        ''' </summary>
        Public Event consultarUltimoRemitoEmitidoCompleted As consultarUltimoRemitoEmitidoCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconsultarRemitoOperationCompleted. The first result entry is a
        ''' ConsultarRemitoReturnType.
        ''' </summary>
        Public Event consultarRemitoCompleted As consultarRemitoCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconsultarTiposComprobanteOperationCompleted. The first result entry is
        ''' a ConsultarTiposComprobanteReturnType.
        ''' </summary>
        Public Event consultarTiposComprobanteCompleted As consultarTiposComprobanteCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconsultarTiposEstadoOperationCompleted. The first result entry is a
        ''' ConsultarTiposEstadoReturnType.
        ''' </summary>
        Public Event consultarTiposEstadoCompleted As consultarTiposEstadoCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconsultarTiposCategoriaReceptorOperationCompleted. The first result
        ''' entry is a ConsultarCategoriasReceptorReturnType, whose name does not follow the
        ''' event's.
        ''' </summary>
        Public Event consultarTiposCategoriaReceptorCompleted As consultarTiposCategoriaReceptorCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconsultarTiposCategoriaEmisorOperationCompleted. The first result entry
        ''' is a ConsultarCategoriasEmisorReturnType.
        ''' </summary>
        Public Event consultarTiposCategoriaEmisorCompleted As consultarTiposCategoriaEmisorCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconsultarTiposContingenciaOperationCompleted. The first result entry is
        ''' a ConsultarTiposContingenciaReturnType.
        ''' </summary>
        Public Event consultarTiposContingenciaCompleted As consultarTiposContingenciaCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconsultarCodigosDomicilioOperationCompleted. The first result entry is
        ''' a ConsultarCodigosDomicilioReturnType.
        ''' </summary>
        Public Event consultarCodigosDomicilioCompleted As consultarCodigosDomicilioCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconsultarPuntosEmisionOperationCompleted. The first result entry is a
        ''' ConsultarPuntosEmisionReturnType.
        ''' </summary>
        Public Event consultarPuntosEmisionCompleted As consultarPuntosEmisionCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconsultarTiposCarneOperationCompleted. The first result entry is a
        ''' ConsultarTiposCarneReturnType.
        ''' </summary>
        Public Event consultarTiposCarneCompleted As consultarTiposCarneCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconsultarGruposCarneOperationCompleted. The first result entry is a
        ''' ConsultarGruposCarneReturnType.
        ''' </summary>
        Public Event consultarGruposCarneCompleted As consultarGruposCarneCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconsultarRemitosEmisorOperationCompleted. The result is a
        ''' ConsultarRemitosReturnType, as for the other two listings, so the event a handler is
        ''' attached to is what tells it which listing came back.
        ''' </summary>
        Public Event consultarRemitosEmisorCompleted As consultarRemitosEmisorCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconsultarRemitosAutorizadorOperationCompleted, carrying the shared
        ''' ConsultarRemitosReturnType.
        ''' </summary>
        Public Event consultarRemitosAutorizadorCompleted As consultarRemitosAutorizadorCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconsultarRemitosReceptorOperationCompleted, carrying the shared
        ''' ConsultarRemitosReturnType.
        ''' </summary>
        Public Event consultarRemitosReceptorCompleted As consultarRemitosReceptorCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconsultarEstadosRemitoOperationCompleted. The first result entry is a
        ''' ConsultarEstadosRemitoReturnType.
        ''' </summary>
        Public Event consultarEstadosRemitoCompleted As consultarEstadosRemitoCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OngenerarRemitoRecNoCategOperationCompleted. The first result entry is a
        ''' RemitoReturnType.
        ''' </summary>
        Public Event generarRemitoRecNoCategCompleted As generarRemitoRecNoCategCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconsultarProvinciasOperationCompleted. The first result entry is a
        ''' ConsultarProvinciasReturnType.
        ''' </summary>
        Public Event consultarProvinciasCompleted As consultarProvinciasCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OngenerarRemitoRecNoCategImporteOperationCompleted. The first result
        ''' entry is a RemitoReturnType.
        ''' </summary>
        Public Event generarRemitoRecNoCategImporteCompleted As generarRemitoRecNoCategImporteCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OngenerarRemitoImporteOperationCompleted. The first result entry is a
        ''' RemitoReturnType.
        ''' </summary>
        Public Event generarRemitoImporteCompleted As generarRemitoImporteCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconsultarRemitoImporteOperationCompleted. The first result entry is a
        ''' ConsultarRemitoImporteReturnType, not the consultarRemito reply type.
        ''' </summary>
        Public Event consultarRemitoImporteCompleted As consultarRemitoImporteCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconsultarReceptoresValidosOperationCompleted. The first result entry is
        ''' a consultarReceptoresValidosReturnType, spelled with a lower-case initial.
        ''' </summary>
        Public Event consultarReceptoresValidosCompleted As consultarReceptoresValidosCompletedEventHandler
        
        ''' <summary>
        ''' dummy takes no authRequest. It uses Bare style, so there is no request wrapper and the
        ''' reply element dummyResponse is read directly as DummyResponseType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/dummy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("dummyResponse", [Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")> DummyResponseType
            ' New Object(-1) {} is a zero-length array, so no parameters are sent. The name string
            ' must equal this method's name, because Invoke looks up the method's SOAP attributes
            ' by that name.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' Invoke puts the return value at index 0. A SOAP fault reply is thrown as
            ' SoapException, and a transport failure as WebException, before this line runs.
            Return CType(results(0),DummyResponseType)
        End Function
        
        ''' <summary>
        ''' Starts dummy with Nothing as userState. It suits a caller that never has two dummy calls
        ''' in flight at once, because the caller gets no object of its own to match in
        ''' dummyCompleted or to pass to CancelAsync.
        ''' </summary>
        Public Overloads Sub dummyAsync()
            ' Forwards to the one-argument form, so the callback binding and the InvokeAsync call
            ' live in one place.
            Me.dummyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Two calls running at the same time on this instance need distinct userState values,
        ''' because the base class rejects a state that is already in use. CancelAsync can single
        ''' out a call only by that same object.
        ''' </summary>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' The callback is bound once; later calls reuse the same delegate.
            If (Me.dummyOperationCompleted Is Nothing) Then
                ' AddressOf builds a SendOrPostCallback aimed at this instance. That delegate type
                ' takes a single Object, which is why OndummyOperationCompleted declares arg As
                ' Object and casts it itself.
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' This returns at once. The result or error arrives later through
            ' OndummyOperationCompleted.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for dummy. The base class runs it through the asynchronous operation
        ''' it set up when the call started, so in an application with a synchronization context,
        ''' such as a UI thread, the handler runs on that context.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' VB keeps an event's handlers in a hidden field named after the event with Event
            ' appended. When it is Nothing, no handler is attached, and the result, including any
            ' error, is discarded.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                ' The base class always passes InvokeCompletedEventArgs to this callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' An error from the call arrives in the Error argument instead of being thrown, so
                ' a handler must check Error and Cancelled before using the result.
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' generarRemito, generarRemitoRecNoCateg, generarRemitoRecNoCategImporte and
        ''' generarRemitoImporte all read generarRemitoReturn into RemitoReturnType, and differ only
        ''' in the type of remito. idReq has no flag and is always sent. All child elements are
        ''' unqualified: only the request wrapper carries the service namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/generarRemito", RequestElementName:="generarRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReq As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal remito As RemitoType) As <System.Xml.Serialization.XmlElementAttribute("generarRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RemitoReturnType
            ' The order of authRequest, idReq and remito must match the declared parameters.
            Dim results() As Object = Me.Invoke("generarRemito", New Object() {authRequest, idReq, remito})
            ' Invoke has already read the generarRemitoReturn element into a RemitoReturnType, so
            ' CType only narrows the static type and converts nothing. If results(0) is Nothing,
            ' CType passes Nothing through instead of throwing, and the caller receives Nothing.
            Return CType(results(0),RemitoReturnType)
        End Function
        
        ''' <summary>
        ''' Starts generarRemito without a caller state. Calls started here carry no distinguishing
        ''' object, so a caller running several at once cannot tell their completions apart by
        ''' UserState.
        ''' </summary>
        Public Overloads Sub generarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal idReq As Long, ByVal remito As RemitoType)
            ' Fills in Nothing, so the binding and the dispatch happen only in the four-argument
            ' overload.
            Me.generarRemitoAsync(authRequest, idReq, remito, Nothing)
        End Sub
        
        ''' <summary>
        ''' Overlapping generarRemito calls need distinct userState objects; the overload above
        ''' passes Nothing.
        ''' </summary>
        Public Overloads Sub generarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal idReq As Long, ByVal remito As RemitoType, ByVal userState As Object)
            ' On the first asynchronous generarRemito for this instance the field is still
            ' Nothing. The delegate is created then and kept for every later call.
            If (Me.generarRemitoOperationCompleted Is Nothing) Then
                ' The bound method is private, so the base class can reach it only through this
                ' delegate.
                Me.generarRemitoOperationCompleted = AddressOf Me.OngenerarRemitoOperationCompleted
            End If
            ' The arguments are positional and must match the order of the blocking generarRemito.
            Me.InvokeAsync("generarRemito", New Object() {authRequest, idReq, remito}, Me.generarRemitoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' When no handler is attached, the outcome of an asynchronous generarRemito is lost,
        ''' including a failure.
        ''' </summary>
        Private Sub OngenerarRemitoOperationCompleted(ByVal arg As Object)
            ' VB's RaiseEvent already does nothing when no handler is attached. Testing the hidden
            ' field first also skips building the event args in that case.
            If (Not (Me.generarRemitoCompletedEvent) Is Nothing) Then
                ' SendOrPostCallback hands the argument over as Object. The cast recovers Results,
                ' Error, Cancelled and UserState, which the next line passes on in that order to
                ' the typed args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler sees any fault in Error, not as an exception.
                RaiseEvent generarRemitoCompleted(Me, New generarRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' codRemito and estado have no flags and are always sent. The reply is read from
        ''' autorizarRemitoReturn.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/autorizarRemito", RequestElementName:="autorizarRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function autorizarRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estado As AutorizacionSimpleType) As <System.Xml.Serialization.XmlElementAttribute("autorizarRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> AutorizarRemitoReturnType
            ' Three entries in declared order: authRequest, the Long codRemito, and estado.
            ' codRemito is boxed at this point, so changing the caller's variable afterwards
            ' cannot alter the request.
            Dim results() As Object = Me.Invoke("autorizarRemito", New Object() {authRequest, codRemito, estado})
            ' The autorizarRemitoReturn element maps to its own type, AutorizarRemitoReturnType,
            ' unlike the generar and emitir operations, which share RemitoReturnType.
            Return CType(results(0),AutorizarRemitoReturnType)
        End Function
        
        ''' <summary>
        ''' Convenience form of the asynchronous autorizarRemito with no caller state.
        ''' </summary>
        Public Overloads Sub autorizarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal estado As AutorizacionSimpleType)
            ' Appends Nothing as userState and leaves all the work to the four-argument overload.
            Me.autorizarRemitoAsync(authRequest, codRemito, estado, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the call has been started. The outcome comes back only through
        ''' autorizarRemitoCompleted, and only if a handler is attached by then.
        ''' </summary>
        Public Overloads Sub autorizarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal estado As AutorizacionSimpleType, ByVal userState As Object)
            ' Binds the callback lazily, the same way every asynchronous overload in this class
            ' does.
            If (Me.autorizarRemitoOperationCompleted Is Nothing) Then
                ' The delegate targets OnautorizarRemitoOperationCompleted on this instance, so
                ' completions raise this proxy's event and not another's.
                Me.autorizarRemitoOperationCompleted = AddressOf Me.OnautorizarRemitoOperationCompleted
            End If
            ' Uses the same positional array as the blocking autorizarRemito. The method name
            ' string must also stay identical, because the base class finds this method's SOAP
            ' attributes by it.
            Me.InvokeAsync("autorizarRemito", New Object() {authRequest, codRemito, estado}, Me.autorizarRemitoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished autorizarRemitoAsync call, after success, failure or
        ''' cancellation alike.
        ''' </summary>
        Private Sub OnautorizarRemitoOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the reply or the error is dropped here.
            If (Not (Me.autorizarRemitoCompletedEvent) Is Nothing) Then
                ' The cast matches the argument the base class passes for any InvokeAsync
                ' completion.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The UserState given to autorizarRemitoAsync comes back in the args, which lets a
                ' handler match this completion to the call that started it.
                RaiseEvent autorizarRemitoCompleted(Me, New autorizarRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Only authRequest and codRemito are sent. The reply is read from anularRemitoReturn.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/anularRemito", RequestElementName:="anularRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function anularRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long) As <System.Xml.Serialization.XmlElementAttribute("anularRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> AnularRemitoReturnType
            ' Two entries only, authRequest and codRemito, matching the two declared parameters.
            Dim results() As Object = Me.Invoke("anularRemito", New Object() {authRequest, codRemito})
            ' Reads AnularRemitoReturnType from anularRemitoReturn. A Nothing at index 0 is
            ' returned as Nothing rather than raising an exception.
            Return CType(results(0),AnularRemitoReturnType)
        End Function
        
        ''' <summary>
        ''' Starts anularRemito with no caller state.
        ''' </summary>
        Public Overloads Sub anularRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long)
            ' Supplies Nothing for userState.
            Me.anularRemitoAsync(authRequest, codRemito, Nothing)
        End Sub
        
        ''' <summary>
        ''' codRemito is boxed into the array when this runs, so the value sent is the one the
        ''' caller had at the moment of the call.
        ''' </summary>
        Public Overloads Sub anularRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal userState As Object)
            ' The delegate is created only on the first asynchronous anularRemito for this
            ' instance.
            If (Me.anularRemitoOperationCompleted Is Nothing) Then
                ' Points the shared delegate at OnanularRemitoOperationCompleted.
                Me.anularRemitoOperationCompleted = AddressOf Me.OnanularRemitoOperationCompleted
            End If
            ' The array has the same two entries in the same order as the blocking call.
            Me.InvokeAsync("anularRemito", New Object() {authRequest, codRemito}, Me.anularRemitoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for anularRemito. It converts the untyped base-class argument into
        ''' anularRemitoCompletedEventArgs.
        ''' </summary>
        Private Sub OnanularRemitoOperationCompleted(ByVal arg As Object)
            ' Skips all work when anularRemitoCompleted has no subscribers.
            If (Not (Me.anularRemitoCompletedEvent) Is Nothing) Then
                ' The argument is always the InvokeCompletedEventArgs built by the base class for
                ' this operation.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, Error, Cancelled and UserState on in the order the args
                ' constructor takes them.
                RaiseEvent anularRemitoCompleted(Me, New anularRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' emitirRemito returns RemitoReturnType like the generar operations, but reads its own
        ''' element, emitirRemitoReturn.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/emitirRemito", RequestElementName:="emitirRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function emitirRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal viaje As ViajeType) As <System.Xml.Serialization.XmlElementAttribute("emitirRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RemitoReturnType
            ' Entries are authRequest, codRemito and viaje. The order must match the declared
            ' parameters, because Invoke pairs entries with parameters by position.
            Dim results() As Object = Me.Invoke("emitirRemito", New Object() {authRequest, codRemito, viaje})
            ' Returns the same RemitoReturnType as the generar operations, here read from
            ' emitirRemitoReturn.
            Return CType(results(0),RemitoReturnType)
        End Function
        
        ''' <summary>
        ''' Starts emitirRemito without a caller state.
        ''' </summary>
        Public Overloads Sub emitirRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal viaje As ViajeType)
            ' Forwards with Nothing for userState.
            Me.emitirRemitoAsync(authRequest, codRemito, viaje, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the call has been started; the RemitoReturnType arrives later through
        ''' emitirRemitoCompleted.
        ''' </summary>
        Public Overloads Sub emitirRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal viaje As ViajeType, ByVal userState As Object)
            ' Lazy, one-time creation of the emitirRemito completion delegate.
            If (Me.emitirRemitoOperationCompleted Is Nothing) Then
                ' Targets OnemitirRemitoOperationCompleted on this instance.
                Me.emitirRemitoOperationCompleted = AddressOf Me.OnemitirRemitoOperationCompleted
            End If
            ' Same three entries, in the same order, as the blocking emitirRemito.
            Me.InvokeAsync("emitirRemito", New Object() {authRequest, codRemito, viaje}, Me.emitirRemitoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for emitirRemito; it turns the base-class argument into
        ''' emitirRemitoCompletedEventArgs.
        ''' </summary>
        Private Sub OnemitirRemitoOperationCompleted(ByVal arg As Object)
            ' No work is done when nothing has subscribed to emitirRemitoCompleted.
            If (Not (Me.emitirRemitoCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data from the Object the delegate receives.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event with the four completion values in constructor order.
                RaiseEvent emitirRemitoCompleted(Me, New emitirRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The array parameter is sent as a wrapper element named arrayRecepcionMercaderia, with
        ''' one recepcionMercaderia element per entry. categoriaReceptor has no flag and is always
        ''' sent, zero included.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/registrarRecepcion", RequestElementName:="registrarRecepcionRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function registrarRecepcion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estado As EstadoRecepcionSimpleType, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlArrayItemAttribute("recepcionMercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal arrayRecepcionMercaderia() As RecepcionMercaderiaType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal categoriaReceptor As Short) As <System.Xml.Serialization.XmlElementAttribute("registrarRecepcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RegistrarRecepcionReturnType
            ' The five entries must stay in the declared order. The array goes in as a single
            ' entry, not spread out.
            Dim results() As Object = Me.Invoke("registrarRecepcion", New Object() {authRequest, codRemito, estado, arrayRecepcionMercaderia, categoriaReceptor})
            ' Reads RegistrarRecepcionReturnType from registrarRecepcionReturn. When index 0 is
            ' Nothing, CType returns Nothing without raising an exception.
            Return CType(results(0),RegistrarRecepcionReturnType)
        End Function
        
        ''' <summary>
        ''' categoriaReceptor is a Short, so whatever the caller passes has to fit the range -32768
        ''' to 32767 before the call is made.
        ''' </summary>
        Public Overloads Sub registrarRecepcionAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal estado As EstadoRecepcionSimpleType, ByVal arrayRecepcionMercaderia() As RecepcionMercaderiaType, ByVal categoriaReceptor As Short)
            ' Adds Nothing as userState; the array reference is passed through unchanged.
            Me.registrarRecepcionAsync(authRequest, codRemito, estado, arrayRecepcionMercaderia, categoriaReceptor, Nothing)
        End Sub
        
        ''' <summary>
        ''' The array reference is handed to the base class as is and is serialized when the request
        ''' is written. Changing its entries before the call completes can change what is sent.
        ''' </summary>
        Public Overloads Sub registrarRecepcionAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal estado As EstadoRecepcionSimpleType, ByVal arrayRecepcionMercaderia() As RecepcionMercaderiaType, ByVal categoriaReceptor As Short, ByVal userState As Object)
            ' The delegate is created on the first asynchronous registrarRecepcion and reused
            ' afterwards.
            If (Me.registrarRecepcionOperationCompleted Is Nothing) Then
                ' Targets OnregistrarRecepcionOperationCompleted on this instance.
                Me.registrarRecepcionOperationCompleted = AddressOf Me.OnregistrarRecepcionOperationCompleted
            End If
            ' Same positional order as the blocking registrarRecepcion.
            Me.InvokeAsync("registrarRecepcion", New Object() {authRequest, codRemito, estado, arrayRecepcionMercaderia, categoriaReceptor}, Me.registrarRecepcionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for registrarRecepcion.
        ''' </summary>
        Private Sub OnregistrarRecepcionOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the reply is dropped here.
            If (Not (Me.registrarRecepcionCompletedEvent) Is Nothing) Then
                ' Unwraps the Object argument into the base-class completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Rewraps those values as registrarRecepcionCompletedEventArgs for subscribers.
                RaiseEvent registrarRecepcionCompleted(Me, New registrarRecepcionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' cuitTransportista has no flag and is always sent. cuitConductor is sent only when
        ''' cuitConductorSpecified is True. Example: with the flag False, no cuitConductor element
        ''' goes out even if the number is non-zero.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/modificarViaje", RequestElementName:="modificarViajeRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function modificarViaje(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitTransportista As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
                    ByVal cuitConductor As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitConductorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal vehiculo As VehiculoType) As <System.Xml.Serialization.XmlElementAttribute("modificarViajeReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ModificarViajeReturnType
            ' Keep cuitConductorSpecified directly after cuitConductor, matching the declared
            ' parameter order; Invoke pairs entries with parameters by position.
            Dim results() As Object = Me.Invoke("modificarViaje", New Object() {authRequest, codRemito, cuitTransportista, cuitConductor, cuitConductorSpecified, vehiculo})
            ' Reads ModificarViajeReturnType from modificarViajeReturn. A Nothing at index 0 is
            ' handed back as Nothing.
            Return CType(results(0),ModificarViajeReturnType)
        End Function
        
        ''' <summary>
        ''' Takes the same six values as the blocking call, including cuitConductorSpecified, and
        ''' adds no caller state.
        ''' </summary>
        Public Overloads Sub modificarViajeAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal cuitTransportista As Long, ByVal cuitConductor As Long, ByVal cuitConductorSpecified As Boolean, ByVal vehiculo As VehiculoType)
            ' Forwards with Nothing as userState.
            Me.modificarViajeAsync(authRequest, codRemito, cuitTransportista, cuitConductor, cuitConductorSpecified, vehiculo, Nothing)
        End Sub
        
        ''' <summary>
        ''' cuitConductorSpecified still decides whether cuitConductor is sent, as in the blocking
        ''' call.
        ''' </summary>
        Public Overloads Sub modificarViajeAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal cuitTransportista As Long, ByVal cuitConductor As Long, ByVal cuitConductorSpecified As Boolean, ByVal vehiculo As VehiculoType, ByVal userState As Object)
            ' Lazy, one-time creation of the modificarViaje completion delegate.
            If (Me.modificarViajeOperationCompleted Is Nothing) Then
                ' Targets OnmodificarViajeOperationCompleted on this instance.
                Me.modificarViajeOperationCompleted = AddressOf Me.OnmodificarViajeOperationCompleted
            End If
            ' Six entries in the declared order, with the flag right after cuitConductor as in the
            ' blocking call. Example: cuitConductor 0 with its flag False sends only
            ' cuitTransportista and vehiculo after codRemito.
            Me.InvokeAsync("modificarViaje", New Object() {authRequest, codRemito, cuitTransportista, cuitConductor, cuitConductorSpecified, vehiculo}, Me.modificarViajeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for modificarViaje.
        ''' </summary>
        Private Sub OnmodificarViajeOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the outcome is discarded.
            If (Not (Me.modificarViajeCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises modificarViajeCompleted with the results, error, cancel flag and user
                ' state.
                RaiseEvent modificarViajeCompleted(Me, New modificarViajeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' codRemito and contingencia are always sent. The reply is read from
        ''' informarContingenciaReturn.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/informarContingencia", RequestElementName:="informarContingenciaRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function informarContingencia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal contingencia As ContingenciaType) As <System.Xml.Serialization.XmlElementAttribute("informarContingenciaReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> InformarContingenciaReturnType
            ' Three entries: authRequest, codRemito, contingencia. They are positional and must
            ' follow the declared order.
            Dim results() As Object = Me.Invoke("informarContingencia", New Object() {authRequest, codRemito, contingencia})
            ' Reads InformarContingenciaReturnType. CType lets a Nothing result through unchanged.
            Return CType(results(0),InformarContingenciaReturnType)
        End Function
        
        ''' <summary>
        ''' Starts informarContingencia without a caller state.
        ''' </summary>
        Public Overloads Sub informarContingenciaAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal contingencia As ContingenciaType)
            ' Forwards with Nothing as userState.
            Me.informarContingenciaAsync(authRequest, codRemito, contingencia, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the call has been started; the result arrives later through
        ''' informarContingenciaCompleted.
        ''' </summary>
        Public Overloads Sub informarContingenciaAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal contingencia As ContingenciaType, ByVal userState As Object)
            ' The delegate is created only on first use.
            If (Me.informarContingenciaOperationCompleted Is Nothing) Then
                ' Targets OninformarContingenciaOperationCompleted on this instance.
                Me.informarContingenciaOperationCompleted = AddressOf Me.OninformarContingenciaOperationCompleted
            End If
            ' Same entries, in the same order, as the blocking informarContingencia.
            Me.InvokeAsync("informarContingencia", New Object() {authRequest, codRemito, contingencia}, Me.informarContingenciaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for informarContingencia.
        ''' </summary>
        Private Sub OninformarContingenciaOperationCompleted(ByVal arg As Object)
            ' Skips building args when no handler is attached.
            If (Not (Me.informarContingenciaCompletedEvent) Is Nothing) Then
                ' Casts the delegate's Object argument back to the completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises informarContingenciaCompleted with the four completion values.
                RaiseEvent informarContingenciaCompleted(Me, New informarContingenciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This reads the element consultarUltimoRemitoReturn and shares ConsultarRemitoReturnType
        ''' with consultarRemito, so the same result handling serves both. tipoComprobante and
        ''' puntoEmision have no flags, so both are always sent, including when they are zero.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarUltimoRemitoEmitido", RequestElementName:="consultarUltimoRemitoEmitidoRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarUltimoRemitoEmitido(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal puntoEmision As Integer) As <System.Xml.Serialization.XmlElementAttribute("consultarUltimoRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitoReturnType
            ' tipoComprobante is a Short and puntoEmision an Integer. Both are boxed into the
            ' array in that order after authRequest.
            Dim results() As Object = Me.Invoke("consultarUltimoRemitoEmitido", New Object() {authRequest, tipoComprobante, puntoEmision})
            ' The reply element consultarUltimoRemitoReturn is read into the same
            ' ConsultarRemitoReturnType that consultarRemito returns.
            Return CType(results(0),ConsultarRemitoReturnType)
        End Function
        
        ''' <summary>
        ''' Starts consultarUltimoRemitoEmitido without a caller state.
        ''' </summary>
        Public Overloads Sub consultarUltimoRemitoEmitidoAsync(ByVal authRequest As AuthRequestType, ByVal tipoComprobante As Short, ByVal puntoEmision As Integer)
            ' Forwards with Nothing as userState.
            Me.consultarUltimoRemitoEmitidoAsync(authRequest, tipoComprobante, puntoEmision, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the call has been started; the result arrives through
        ''' consultarUltimoRemitoEmitidoCompleted.
        ''' </summary>
        Public Overloads Sub consultarUltimoRemitoEmitidoAsync(ByVal authRequest As AuthRequestType, ByVal tipoComprobante As Short, ByVal puntoEmision As Integer, ByVal userState As Object)
            ' Lazy creation of this operation's completion delegate.
            If (Me.consultarUltimoRemitoEmitidoOperationCompleted Is Nothing) Then
                ' Targets OnconsultarUltimoRemitoEmitidoOperationCompleted on this instance.
                Me.consultarUltimoRemitoEmitidoOperationCompleted = AddressOf Me.OnconsultarUltimoRemitoEmitidoOperationCompleted
            End If
            ' The three entries match the blocking call's order.
            Me.InvokeAsync("consultarUltimoRemitoEmitido", New Object() {authRequest, tipoComprobante, puntoEmision}, Me.consultarUltimoRemitoEmitidoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarUltimoRemitoEmitido.
        ''' </summary>
        Private Sub OnconsultarUltimoRemitoEmitidoOperationCompleted(ByVal arg As Object)
            ' No handler means the reply is dropped.
            If (Not (Me.consultarUltimoRemitoEmitidoCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data from the Object argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarUltimoRemitoEmitidoCompleted with the completion values.
                RaiseEvent consultarUltimoRemitoEmitidoCompleted(Me, New consultarUltimoRemitoEmitidoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Each lookup value is followed by its own ...Specified flag. When a flag is False, that
        ''' element is left out of the request whatever the value holds, so a zero in an unused
        ''' field is never sent. Example: to look up by codRemito alone, pass codRemitoSpecified
        ''' True and every other flag False; the request then carries only authRequest and
        ''' codRemito. Which combinations the service accepts is decided by the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarRemito", RequestElementName:="consultarRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemitoSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReq As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReqSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal puntoEmision As Integer, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal puntoEmisionSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroComprobante As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroComprobanteSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitoReturnType
            ' Invoke matches array entries to parameters by position. The array must list every
            ' value immediately before its flag, in the declared order; moving one entry shifts
            ' every later element of the request.
            Dim results() As Object = Me.Invoke("consultarRemito", New Object() {authRequest, codRemito, codRemitoSpecified, idReq, idReqSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified})
            ' Reads ConsultarRemitoReturnType from consultarRemitoReturn. If every flag is False,
            ' the request holds only authRequest, and the service alone decides the reply.
            Return CType(results(0),ConsultarRemitoReturnType)
        End Function
        
        ''' <summary>
        ''' All thirteen values, flags included, are passed straight through; only userState is
        ''' missing.
        ''' </summary>
        Public Overloads Sub consultarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReq As Long, ByVal idReqSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean)
            ' Forwards with Nothing as the fourteenth argument.
            Me.consultarRemitoAsync(authRequest, codRemito, codRemitoSpecified, idReq, idReqSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' The flags work as in the blocking call: each False flag omits its value from the
        ''' request.
        ''' </summary>
        Public Overloads Sub consultarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReq As Long, ByVal idReqSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean, ByVal userState As Object)
            ' Lazy, one-time creation of the consultarRemito completion delegate.
            If (Me.consultarRemitoOperationCompleted Is Nothing) Then
                ' Targets OnconsultarRemitoOperationCompleted on this instance.
                Me.consultarRemitoOperationCompleted = AddressOf Me.OnconsultarRemitoOperationCompleted
            End If
            ' The same thirteen entries, in the same value-then-flag order, as the blocking
            ' consultarRemito.
            Me.InvokeAsync("consultarRemito", New Object() {authRequest, codRemito, codRemitoSpecified, idReq, idReqSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified}, Me.consultarRemitoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarRemito.
        ''' </summary>
        Private Sub OnconsultarRemitoOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the reply is discarded.
            If (Not (Me.consultarRemitoCompletedEvent) Is Nothing) Then
                ' Casts the delegate argument back to InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarRemitoCompleted with the completion values.
                RaiseEvent consultarRemitoCompleted(Me, New consultarRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This reference list and the others that take only authRequest (estados, contingencias,
        ''' puntos de emisión, grupos de carne, provincias) send nothing else. Each reads a reply
        ''' element named after its operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarTiposComprobante", RequestElementName:="consultarTiposComprobanteRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposComprobante(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposComprobanteReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposComprobanteReturnType
            ' A single entry, authRequest. The Wrapped style still wraps it in
            ' consultarTiposComprobanteRequest.
            Dim results() As Object = Me.Invoke("consultarTiposComprobante", New Object() {authRequest})
            ' Reads ConsultarTiposComprobanteReturnType from consultarTiposComprobanteReturn.
            Return CType(results(0),ConsultarTiposComprobanteReturnType)
        End Function
        
        ''' <summary>
        ''' Starts consultarTiposComprobante without a caller state.
        ''' </summary>
        Public Overloads Sub consultarTiposComprobanteAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarTiposComprobanteAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the call has been started; the list arrives through
        ''' consultarTiposComprobanteCompleted.
        ''' </summary>
        Public Overloads Sub consultarTiposComprobanteAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' The delegate is created on first use only.
            If (Me.consultarTiposComprobanteOperationCompleted Is Nothing) Then
                ' Targets OnconsultarTiposComprobanteOperationCompleted on this instance.
                Me.consultarTiposComprobanteOperationCompleted = AddressOf Me.OnconsultarTiposComprobanteOperationCompleted
            End If
            ' One entry, as in the blocking call.
            Me.InvokeAsync("consultarTiposComprobante", New Object() {authRequest}, Me.consultarTiposComprobanteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarTiposComprobante.
        ''' </summary>
        Private Sub OnconsultarTiposComprobanteOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is attached.
            If (Not (Me.consultarTiposComprobanteCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposComprobanteCompleted with the four completion values.
                RaiseEvent consultarTiposComprobanteCompleted(Me, New consultarTiposComprobanteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only authRequest, like consultarTiposComprobante, under the consultarTiposEstado
        ''' action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarTiposEstado", RequestElementName:="consultarTiposEstadoRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposEstado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposEstadoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposEstadoReturnType
            ' One entry, authRequest, wrapped in consultarTiposEstadoRequest.
            Dim results() As Object = Me.Invoke("consultarTiposEstado", New Object() {authRequest})
            ' Reads ConsultarTiposEstadoReturnType; a Nothing result passes through CType
            ' unchanged.
            Return CType(results(0),ConsultarTiposEstadoReturnType)
        End Function
        
        ''' <summary>
        ''' Starts consultarTiposEstado without a caller state.
        ''' </summary>
        Public Overloads Sub consultarTiposEstadoAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarTiposEstadoAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the call has been started; the result arrives through
        ''' consultarTiposEstadoCompleted.
        ''' </summary>
        Public Overloads Sub consultarTiposEstadoAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Lazy, one-time creation of the delegate.
            If (Me.consultarTiposEstadoOperationCompleted Is Nothing) Then
                ' Targets OnconsultarTiposEstadoOperationCompleted on this instance.
                Me.consultarTiposEstadoOperationCompleted = AddressOf Me.OnconsultarTiposEstadoOperationCompleted
            End If
            ' One entry, matching the blocking call.
            Me.InvokeAsync("consultarTiposEstado", New Object() {authRequest}, Me.consultarTiposEstadoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarTiposEstado.
        ''' </summary>
        Private Sub OnconsultarTiposEstadoOperationCompleted(ByVal arg As Object)
            ' No subscribers means nothing is raised.
            If (Not (Me.consultarTiposEstadoCompletedEvent) Is Nothing) Then
                ' Casts the Object argument back to the completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposEstadoCompleted.
                RaiseEvent consultarTiposEstadoCompleted(Me, New consultarTiposEstadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation is called TiposCategoriaReceptor, but the reply element is
        ''' consultarCategoriasReceptorReturn. The element name has to match the reply as written;
        ''' renaming it to follow the operation would stop the result from mapping to this return
        ''' value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarTiposCategoriaReceptor", RequestElementName:="consultarTiposCategoriaReceptorRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposCategoriaReceptor(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarCategoriasReceptorReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCategoriasReceptorReturnType
            ' The operation name passed here is consultarTiposCategoriaReceptor, matching the
            ' method, even though the reply element uses another name.
            Dim results() As Object = Me.Invoke("consultarTiposCategoriaReceptor", New Object() {authRequest})
            ' Casts to ConsultarCategoriasReceptorReturnType, the type bound to the reply element
            ' in the return attribute.
            Return CType(results(0),ConsultarCategoriasReceptorReturnType)
        End Function
        
        ''' <summary>
        ''' Starts consultarTiposCategoriaReceptor without a caller state.
        ''' </summary>
        Public Overloads Sub consultarTiposCategoriaReceptorAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarTiposCategoriaReceptorAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the call has been started; the reply arrives through
        ''' consultarTiposCategoriaReceptorCompleted.
        ''' </summary>
        Public Overloads Sub consultarTiposCategoriaReceptorAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' The delegate is created on first use only.
            If (Me.consultarTiposCategoriaReceptorOperationCompleted Is Nothing) Then
                ' Targets OnconsultarTiposCategoriaReceptorOperationCompleted on this instance.
                Me.consultarTiposCategoriaReceptorOperationCompleted = AddressOf Me.OnconsultarTiposCategoriaReceptorOperationCompleted
            End If
            ' One entry, authRequest, as in the blocking call.
            Me.InvokeAsync("consultarTiposCategoriaReceptor", New Object() {authRequest}, Me.consultarTiposCategoriaReceptorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarTiposCategoriaReceptor.
        ''' </summary>
        Private Sub OnconsultarTiposCategoriaReceptorOperationCompleted(ByVal arg As Object)
            ' Skips all work when nothing is subscribed.
            If (Not (Me.consultarTiposCategoriaReceptorCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposCategoriaReceptorCompleted with the completion values.
                RaiseEvent consultarTiposCategoriaReceptorCompleted(Me, New consultarTiposCategoriaReceptorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' As with the receptor list, the reply element says CategoriasEmisor while the operation
        ''' says TiposCategoriaEmisor. The element name must stay exactly as written.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarTiposCategoriaEmisor", RequestElementName:="consultarTiposCategoriaEmisorRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposCategoriaEmisor(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarCategoriasEmisorReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCategoriasEmisorReturnType
            ' Operation name consultarTiposCategoriaEmisor; only authRequest is sent.
            Dim results() As Object = Me.Invoke("consultarTiposCategoriaEmisor", New Object() {authRequest})
            ' Casts to ConsultarCategoriasEmisorReturnType, bound to the
            ' consultarCategoriasEmisorReturn element.
            Return CType(results(0),ConsultarCategoriasEmisorReturnType)
        End Function
        
        ''' <summary>
        ''' Starts consultarTiposCategoriaEmisor without a caller state.
        ''' </summary>
        Public Overloads Sub consultarTiposCategoriaEmisorAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarTiposCategoriaEmisorAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the call has been started; the reply arrives through
        ''' consultarTiposCategoriaEmisorCompleted.
        ''' </summary>
        Public Overloads Sub consultarTiposCategoriaEmisorAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Lazy creation of the delegate.
            If (Me.consultarTiposCategoriaEmisorOperationCompleted Is Nothing) Then
                ' Targets OnconsultarTiposCategoriaEmisorOperationCompleted on this instance.
                Me.consultarTiposCategoriaEmisorOperationCompleted = AddressOf Me.OnconsultarTiposCategoriaEmisorOperationCompleted
            End If
            ' One entry, as in the blocking call.
            Me.InvokeAsync("consultarTiposCategoriaEmisor", New Object() {authRequest}, Me.consultarTiposCategoriaEmisorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarTiposCategoriaEmisor.
        ''' </summary>
        Private Sub OnconsultarTiposCategoriaEmisorOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the reply is dropped.
            If (Not (Me.consultarTiposCategoriaEmisorCompletedEvent) Is Nothing) Then
                ' Casts the Object argument back to the completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposCategoriaEmisorCompleted.
                RaiseEvent consultarTiposCategoriaEmisorCompleted(Me, New consultarTiposCategoriaEmisorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another authRequest-only reference list, under the consultarTiposContingencia action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarTiposContingencia", RequestElementName:="consultarTiposContingenciaRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposContingencia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposContingenciaReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposContingenciaReturnType
            ' One entry, authRequest.
            Dim results() As Object = Me.Invoke("consultarTiposContingencia", New Object() {authRequest})
            ' Reads ConsultarTiposContingenciaReturnType from consultarTiposContingenciaReturn.
            Return CType(results(0),ConsultarTiposContingenciaReturnType)
        End Function
        
        ''' <summary>
        ''' Starts consultarTiposContingencia without a caller state.
        ''' </summary>
        Public Overloads Sub consultarTiposContingenciaAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarTiposContingenciaAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the call has been started; the list arrives through
        ''' consultarTiposContingenciaCompleted.
        ''' </summary>
        Public Overloads Sub consultarTiposContingenciaAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Lazy, one-time creation of the delegate.
            If (Me.consultarTiposContingenciaOperationCompleted Is Nothing) Then
                ' Targets OnconsultarTiposContingenciaOperationCompleted on this instance.
                Me.consultarTiposContingenciaOperationCompleted = AddressOf Me.OnconsultarTiposContingenciaOperationCompleted
            End If
            ' One entry, matching the blocking call.
            Me.InvokeAsync("consultarTiposContingencia", New Object() {authRequest}, Me.consultarTiposContingenciaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarTiposContingencia.
        ''' </summary>
        Private Sub OnconsultarTiposContingenciaOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler is attached.
            If (Not (Me.consultarTiposContingenciaCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposContingenciaCompleted.
                RaiseEvent consultarTiposContingenciaCompleted(Me, New consultarTiposContingenciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' cuitTitularDomicilio has no flag and is always sent, zero included.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarCodigosDomicilio", RequestElementName:="consultarCodigosDomicilioRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCodigosDomicilio(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitTitularDomicilio As Long) As <System.Xml.Serialization.XmlElementAttribute("consultarCodigosDomicilioReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigosDomicilioReturnType
            ' Two entries: authRequest, then the Long cuitTitularDomicilio, boxed at this point.
            Dim results() As Object = Me.Invoke("consultarCodigosDomicilio", New Object() {authRequest, cuitTitularDomicilio})
            ' Reads ConsultarCodigosDomicilioReturnType; a Nothing result is returned as Nothing.
            Return CType(results(0),ConsultarCodigosDomicilioReturnType)
        End Function
        
        ''' <summary>
        ''' Starts consultarCodigosDomicilio without a caller state.
        ''' </summary>
        Public Overloads Sub consultarCodigosDomicilioAsync(ByVal authRequest As AuthRequestType, ByVal cuitTitularDomicilio As Long)
            ' Forwards with Nothing as userState.
            Me.consultarCodigosDomicilioAsync(authRequest, cuitTitularDomicilio, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the call has been started; the codes arrive through
        ''' consultarCodigosDomicilioCompleted.
        ''' </summary>
        Public Overloads Sub consultarCodigosDomicilioAsync(ByVal authRequest As AuthRequestType, ByVal cuitTitularDomicilio As Long, ByVal userState As Object)
            ' The delegate is created on first use only.
            If (Me.consultarCodigosDomicilioOperationCompleted Is Nothing) Then
                ' Targets OnconsultarCodigosDomicilioOperationCompleted on this instance.
                Me.consultarCodigosDomicilioOperationCompleted = AddressOf Me.OnconsultarCodigosDomicilioOperationCompleted
            End If
            ' Same two entries, in the same order, as the blocking call.
            Me.InvokeAsync("consultarCodigosDomicilio", New Object() {authRequest, cuitTitularDomicilio}, Me.consultarCodigosDomicilioOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarCodigosDomicilio.
        ''' </summary>
        Private Sub OnconsultarCodigosDomicilioOperationCompleted(ByVal arg As Object)
            ' Skips work when nothing is subscribed.
            If (Not (Me.consultarCodigosDomicilioCompletedEvent) Is Nothing) Then
                ' Casts the Object argument back to the completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarCodigosDomicilioCompleted with the completion values.
                RaiseEvent consultarCodigosDomicilioCompleted(Me, New consultarCodigosDomicilioCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only authRequest, under the consultarPuntosEmision action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarPuntosEmision", RequestElementName:="consultarPuntosEmisionRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarPuntosEmision(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarPuntosEmisionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarPuntosEmisionReturnType
            ' One entry, authRequest.
            Dim results() As Object = Me.Invoke("consultarPuntosEmision", New Object() {authRequest})
            ' Reads ConsultarPuntosEmisionReturnType from consultarPuntosEmisionReturn.
            Return CType(results(0),ConsultarPuntosEmisionReturnType)
        End Function
        
        ''' <summary>
        ''' Starts consultarPuntosEmision without a caller state.
        ''' </summary>
        Public Overloads Sub consultarPuntosEmisionAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarPuntosEmisionAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the call has been started; the result arrives through
        ''' consultarPuntosEmisionCompleted.
        ''' </summary>
        Public Overloads Sub consultarPuntosEmisionAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Lazy creation of the delegate.
            If (Me.consultarPuntosEmisionOperationCompleted Is Nothing) Then
                ' Targets OnconsultarPuntosEmisionOperationCompleted on this instance.
                Me.consultarPuntosEmisionOperationCompleted = AddressOf Me.OnconsultarPuntosEmisionOperationCompleted
            End If
            ' One entry, as in the blocking call.
            Me.InvokeAsync("consultarPuntosEmision", New Object() {authRequest}, Me.consultarPuntosEmisionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarPuntosEmision.
        ''' </summary>
        Private Sub OnconsultarPuntosEmisionOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the reply is dropped.
            If (Not (Me.consultarPuntosEmisionCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarPuntosEmisionCompleted.
                RaiseEvent consultarPuntosEmisionCompleted(Me, New consultarPuntosEmisionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' codGrupoCarne is a string with no flag; passing Nothing leaves the element out of the
        ''' request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarTiposCarne", RequestElementName:="consultarTiposCarneRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposCarne(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codGrupoCarne As String) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposCarneReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposCarneReturnType
            ' Two entries, authRequest and codGrupoCarne. The string goes in as a reference, and a
            ' Nothing in this slot is what leaves the element out.
            Dim results() As Object = Me.Invoke("consultarTiposCarne", New Object() {authRequest, codGrupoCarne})
            ' Reads ConsultarTiposCarneReturnType from consultarTiposCarneReturn.
            Return CType(results(0),ConsultarTiposCarneReturnType)
        End Function
        
        ''' <summary>
        ''' Starts consultarTiposCarne without a caller state; codGrupoCarne may be Nothing here as
        ''' well.
        ''' </summary>
        Public Overloads Sub consultarTiposCarneAsync(ByVal authRequest As AuthRequestType, ByVal codGrupoCarne As String)
            ' Forwards with Nothing as userState.
            Me.consultarTiposCarneAsync(authRequest, codGrupoCarne, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the call has been started; the result arrives through
        ''' consultarTiposCarneCompleted.
        ''' </summary>
        Public Overloads Sub consultarTiposCarneAsync(ByVal authRequest As AuthRequestType, ByVal codGrupoCarne As String, ByVal userState As Object)
            ' The delegate is created on first use only.
            If (Me.consultarTiposCarneOperationCompleted Is Nothing) Then
                ' Targets OnconsultarTiposCarneOperationCompleted on this instance.
                Me.consultarTiposCarneOperationCompleted = AddressOf Me.OnconsultarTiposCarneOperationCompleted
            End If
            ' Same two entries as the blocking call.
            Me.InvokeAsync("consultarTiposCarne", New Object() {authRequest, codGrupoCarne}, Me.consultarTiposCarneOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarTiposCarne.
        ''' </summary>
        Private Sub OnconsultarTiposCarneOperationCompleted(ByVal arg As Object)
            ' Skips all work when nothing is subscribed.
            If (Not (Me.consultarTiposCarneCompletedEvent) Is Nothing) Then
                ' Casts the Object argument back to the completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposCarneCompleted.
                RaiseEvent consultarTiposCarneCompleted(Me, New consultarTiposCarneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only authRequest, under the consultarGruposCarne action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarGruposCarne", RequestElementName:="consultarGruposCarneRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarGruposCarne(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarGruposCarneReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarGruposCarneReturnType
            ' One entry, authRequest.
            Dim results() As Object = Me.Invoke("consultarGruposCarne", New Object() {authRequest})
            ' Reads ConsultarGruposCarneReturnType from consultarGruposCarneReturn.
            Return CType(results(0),ConsultarGruposCarneReturnType)
        End Function
        
        ''' <summary>
        ''' Starts consultarGruposCarne without a caller state.
        ''' </summary>
        Public Overloads Sub consultarGruposCarneAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarGruposCarneAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the call has been started; the groups arrive through
        ''' consultarGruposCarneCompleted.
        ''' </summary>
        Public Overloads Sub consultarGruposCarneAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Lazy, one-time creation of the delegate.
            If (Me.consultarGruposCarneOperationCompleted Is Nothing) Then
                ' Targets OnconsultarGruposCarneOperationCompleted on this instance.
                Me.consultarGruposCarneOperationCompleted = AddressOf Me.OnconsultarGruposCarneOperationCompleted
            End If
            ' One entry, matching the blocking call.
            Me.InvokeAsync("consultarGruposCarne", New Object() {authRequest}, Me.consultarGruposCarneOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarGruposCarne.
        ''' </summary>
        Private Sub OnconsultarGruposCarneOperationCompleted(ByVal arg As Object)
            ' No handler means nothing is raised.
            If (Not (Me.consultarGruposCarneCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarGruposCarneCompleted.
                RaiseEvent consultarGruposCarneCompleted(Me, New consultarGruposCarneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' puntoEmision is always sent. tipoComprobante and nroPagina go out only when their flags
        ''' are True. The estado string has no flag; passing Nothing leaves that element out. The
        ''' reply shares ConsultarRemitosReturnType and the element consultarRemitosReturn with the
        ''' autorizador and receptor listings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarRemitosEmisor", RequestElementName:="consultarRemitosEmisorRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemitosEmisor(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rangoFechas As RangoFechasType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal puntoEmision As Integer, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
                    ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estado As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
                    ByVal nroPagina As Short, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroPaginaSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitosReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitosReturnType
            ' The array order must follow the declared parameters exactly, flags included. This
            ' order differs from the other two listing operations.
            Dim results() As Object = Me.Invoke("consultarRemitosEmisor", New Object() {authRequest, rangoFechas, puntoEmision, tipoComprobante, tipoComprobanteSpecified, estado, nroPagina, nroPaginaSpecified})
            ' Example: tipoComprobanteSpecified False, estado Nothing and nroPaginaSpecified True
            ' produce a request carrying authRequest, rangoFechas, puntoEmision and nroPagina, in
            ' that order.
            Return CType(results(0),ConsultarRemitosReturnType)
        End Function
        
        ''' <summary>
        ''' Eight values including both flags, with no caller state.
        ''' </summary>
        Public Overloads Sub consultarRemitosEmisorAsync(ByVal authRequest As AuthRequestType, ByVal rangoFechas As RangoFechasType, ByVal puntoEmision As Integer, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal estado As String, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean)
            ' Forwards with Nothing as the ninth argument.
            Me.consultarRemitosEmisorAsync(authRequest, rangoFechas, puntoEmision, tipoComprobante, tipoComprobanteSpecified, estado, nroPagina, nroPaginaSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' estado set to Nothing omits that element here too.
        ''' </summary>
        Public Overloads Sub consultarRemitosEmisorAsync(ByVal authRequest As AuthRequestType, ByVal rangoFechas As RangoFechasType, ByVal puntoEmision As Integer, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal estado As String, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean, ByVal userState As Object)
            ' Lazy creation of the consultarRemitosEmisor delegate.
            If (Me.consultarRemitosEmisorOperationCompleted Is Nothing) Then
                ' Targets OnconsultarRemitosEmisorOperationCompleted on this instance.
                Me.consultarRemitosEmisorOperationCompleted = AddressOf Me.OnconsultarRemitosEmisorOperationCompleted
            End If
            ' Same eight entries, in the same order, as the blocking consultarRemitosEmisor.
            Me.InvokeAsync("consultarRemitosEmisor", New Object() {authRequest, rangoFechas, puntoEmision, tipoComprobante, tipoComprobanteSpecified, estado, nroPagina, nroPaginaSpecified}, Me.consultarRemitosEmisorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarRemitosEmisor.
        ''' </summary>
        Private Sub OnconsultarRemitosEmisorOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the listing is dropped.
            If (Not (Me.consultarRemitosEmisorCompletedEvent) Is Nothing) Then
                ' Casts the Object argument back to the completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarRemitosEmisorCompleted, the only event that reports this
                ' listing.
                RaiseEvent consultarRemitosEmisorCompleted(Me, New consultarRemitosEmisorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' rolAutorizador, estadoAutorizacion and rangoFechas are always sent. cuitEmisor and
        ''' nroPagina are optional through their flags. The reply type and element are the same as
        ''' for consultarRemitosEmisor.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarRemitosAutorizador", RequestElementName:="consultarRemitosAutorizadorRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemitosAutorizador(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rolAutorizador As RolAutorizadorSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estadoAutorizacion As EstadoAutorizacionSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
                    ByVal rangoFechas As RangoFechasType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroPagina As Short, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroPaginaSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitosReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitosReturnType
            ' The entries follow the declared order: role, authorization state, dates, then each
            ' optional value next to its flag.
            Dim results() As Object = Me.Invoke("consultarRemitosAutorizador", New Object() {authRequest, rolAutorizador, estadoAutorizacion, rangoFechas, cuitEmisor, cuitEmisorSpecified, nroPagina, nroPaginaSpecified})
            ' Example: with cuitEmisorSpecified and nroPaginaSpecified both False, the request
            ' carries only authRequest, rolAutorizador, estadoAutorizacion and rangoFechas. The
            ' reply is read into ConsultarRemitosReturnType.
            Return CType(results(0),ConsultarRemitosReturnType)
        End Function
        
        ''' <summary>
        ''' Eight values including both flags, with no caller state.
        ''' </summary>
        Public Overloads Sub consultarRemitosAutorizadorAsync(ByVal authRequest As AuthRequestType, ByVal rolAutorizador As RolAutorizadorSimpleType, ByVal estadoAutorizacion As EstadoAutorizacionSimpleType, ByVal rangoFechas As RangoFechasType, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean)
            ' Forwards with Nothing as userState.
            Me.consultarRemitosAutorizadorAsync(authRequest, rolAutorizador, estadoAutorizacion, rangoFechas, cuitEmisor, cuitEmisorSpecified, nroPagina, nroPaginaSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the call has been started; the listing arrives through
        ''' consultarRemitosAutorizadorCompleted.
        ''' </summary>
        Public Overloads Sub consultarRemitosAutorizadorAsync(ByVal authRequest As AuthRequestType, ByVal rolAutorizador As RolAutorizadorSimpleType, ByVal estadoAutorizacion As EstadoAutorizacionSimpleType, ByVal rangoFechas As RangoFechasType, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean, ByVal userState As Object)
            ' The delegate is created on first use only.
            If (Me.consultarRemitosAutorizadorOperationCompleted Is Nothing) Then
                ' Targets OnconsultarRemitosAutorizadorOperationCompleted on this instance.
                Me.consultarRemitosAutorizadorOperationCompleted = AddressOf Me.OnconsultarRemitosAutorizadorOperationCompleted
            End If
            ' Same eight entries, in the same order, as the blocking call.
            Me.InvokeAsync("consultarRemitosAutorizador", New Object() {authRequest, rolAutorizador, estadoAutorizacion, rangoFechas, cuitEmisor, cuitEmisorSpecified, nroPagina, nroPaginaSpecified}, Me.consultarRemitosAutorizadorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarRemitosAutorizador.
        ''' </summary>
        Private Sub OnconsultarRemitosAutorizadorOperationCompleted(ByVal arg As Object)
            ' Skips work when nothing is subscribed.
            If (Not (Me.consultarRemitosAutorizadorCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarRemitosAutorizadorCompleted.
                RaiseEvent consultarRemitosAutorizadorCompleted(Me, New consultarRemitosAutorizadorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here estadoRecepcion comes before the optional cuitEmisor, and rangoFechas comes after
        ''' it. Only cuitEmisor and nroPagina have flags. The reply has the same shape as the other
        ''' listings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarRemitosReceptor", RequestElementName:="consultarRemitosReceptorRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemitosReceptor(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estadoRecepcion As EstadoRecepcionSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
                    ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rangoFechas As RangoFechasType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
                    ByVal nroPagina As Short, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroPaginaSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitosReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitosReturnType
            ' The entries are positional and must match the declared order, which differs from
            ' both other listing operations.
            Dim results() As Object = Me.Invoke("consultarRemitosReceptor", New Object() {authRequest, estadoRecepcion, cuitEmisor, cuitEmisorSpecified, rangoFechas, nroPagina, nroPaginaSpecified})
            ' Example: with both flags True, the request carries authRequest, estadoRecepcion,
            ' cuitEmisor, rangoFechas and nroPagina in that order. With cuitEmisorSpecified False,
            ' rangoFechas follows estadoRecepcion directly.
            Return CType(results(0),ConsultarRemitosReturnType)
        End Function
        
        ''' <summary>
        ''' Seven values including both flags, with no caller state.
        ''' </summary>
        Public Overloads Sub consultarRemitosReceptorAsync(ByVal authRequest As AuthRequestType, ByVal estadoRecepcion As EstadoRecepcionSimpleType, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal rangoFechas As RangoFechasType, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean)
            ' Forwards with Nothing as userState.
            Me.consultarRemitosReceptorAsync(authRequest, estadoRecepcion, cuitEmisor, cuitEmisorSpecified, rangoFechas, nroPagina, nroPaginaSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the call has been started; the listing arrives through
        ''' consultarRemitosReceptorCompleted.
        ''' </summary>
        Public Overloads Sub consultarRemitosReceptorAsync(ByVal authRequest As AuthRequestType, ByVal estadoRecepcion As EstadoRecepcionSimpleType, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal rangoFechas As RangoFechasType, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean, ByVal userState As Object)
            ' Lazy, one-time creation of the delegate.
            If (Me.consultarRemitosReceptorOperationCompleted Is Nothing) Then
                ' Targets OnconsultarRemitosReceptorOperationCompleted on this instance.
                Me.consultarRemitosReceptorOperationCompleted = AddressOf Me.OnconsultarRemitosReceptorOperationCompleted
            End If
            ' Same seven entries as the blocking consultarRemitosReceptor.
            Me.InvokeAsync("consultarRemitosReceptor", New Object() {authRequest, estadoRecepcion, cuitEmisor, cuitEmisorSpecified, rangoFechas, nroPagina, nroPaginaSpecified}, Me.consultarRemitosReceptorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarRemitosReceptor.
        ''' </summary>
        Private Sub OnconsultarRemitosReceptorOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the listing is dropped.
            If (Not (Me.consultarRemitosReceptorCompletedEvent) Is Nothing) Then
                ' Casts the Object argument back to the completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarRemitosReceptorCompleted.
                RaiseEvent consultarRemitosReceptorCompleted(Me, New consultarRemitosReceptorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The reply element is estadosRemitosReturn, which does not follow the operation name. The
        ''' lookup fields use the same value-then-flag pairs as consultarRemito, and a False flag
        ''' leaves its value out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarEstadosRemito", RequestElementName:="consultarEstadosRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarEstadosRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemitoSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReq As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReqSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal puntoEmision As Integer, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal puntoEmisionSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroComprobante As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroComprobanteSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("estadosRemitosReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarEstadosRemitoReturnType
            ' Same thirteen entries in the same order as consultarRemito; only the operation name
            ' and the reply differ.
            Dim results() As Object = Me.Invoke("consultarEstadosRemito", New Object() {authRequest, codRemito, codRemitoSpecified, idReq, idReqSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified})
            ' The estadosRemitosReturn element is read into ConsultarEstadosRemitoReturnType. A
            ' Nothing result passes through CType unchanged.
            Return CType(results(0),ConsultarEstadosRemitoReturnType)
        End Function
        
        ''' <summary>
        ''' Thirteen values with their flags, and no caller state.
        ''' </summary>
        Public Overloads Sub consultarEstadosRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReq As Long, ByVal idReqSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean)
            ' Forwards with Nothing as the fourteenth argument.
            Me.consultarEstadosRemitoAsync(authRequest, codRemito, codRemitoSpecified, idReq, idReqSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the call has been started; the states arrive through
        ''' consultarEstadosRemitoCompleted.
        ''' </summary>
        Public Overloads Sub consultarEstadosRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReq As Long, ByVal idReqSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean, ByVal userState As Object)
            ' The delegate is created on first use only.
            If (Me.consultarEstadosRemitoOperationCompleted Is Nothing) Then
                ' Targets OnconsultarEstadosRemitoOperationCompleted on this instance.
                Me.consultarEstadosRemitoOperationCompleted = AddressOf Me.OnconsultarEstadosRemitoOperationCompleted
            End If
            ' Same thirteen entries, in the same value-then-flag order, as the blocking call.
            Me.InvokeAsync("consultarEstadosRemito", New Object() {authRequest, codRemito, codRemitoSpecified, idReq, idReqSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified}, Me.consultarEstadosRemitoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarEstadosRemito.
        ''' </summary>
        Private Sub OnconsultarEstadosRemitoOperationCompleted(ByVal arg As Object)
            ' Skips work when nothing is subscribed.
            If (Not (Me.consultarEstadosRemitoCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarEstadosRemitoCompleted with the completion values.
                RaiseEvent consultarEstadosRemitoCompleted(Me, New consultarEstadosRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The other wrapped operations use the default reply wrapper, which is the operation name
        ''' followed by Response. This one names its wrapper explicitly, with a capital G. XML names
        ''' are case-sensitive, so the name has to match the reply exactly. The return element is
        ''' generarRemitoReturn, the same as generarRemito, and is read into RemitoReturnType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/generarRemitoRecNoCateg", RequestElementName:="generarRemitoRecNoCategRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseElementName:="GenerarRemitoRecNoCategResponse", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarRemitoRecNoCateg(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReq As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal remito As RemitoNoCategType) As <System.Xml.Serialization.XmlElementAttribute("generarRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RemitoReturnType
            ' Three entries: authRequest, idReq and a RemitoNoCategType remito, in declared order.
            Dim results() As Object = Me.Invoke("generarRemitoRecNoCateg", New Object() {authRequest, idReq, remito})
            ' Reads the shared RemitoReturnType from generarRemitoReturn inside the
            ' GenerarRemitoRecNoCategResponse wrapper.
            Return CType(results(0),RemitoReturnType)
        End Function
        
        ''' <summary>
        ''' Starts generarRemitoRecNoCateg without a caller state.
        ''' </summary>
        Public Overloads Sub generarRemitoRecNoCategAsync(ByVal authRequest As AuthRequestType, ByVal idReq As Long, ByVal remito As RemitoNoCategType)
            ' Forwards with Nothing as userState.
            Me.generarRemitoRecNoCategAsync(authRequest, idReq, remito, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the call has been started. The explicit wrapper name from the method
        ''' attribute applies to this path as well, because the same method is looked up by name.
        ''' </summary>
        Public Overloads Sub generarRemitoRecNoCategAsync(ByVal authRequest As AuthRequestType, ByVal idReq As Long, ByVal remito As RemitoNoCategType, ByVal userState As Object)
            ' Lazy creation of the delegate.
            If (Me.generarRemitoRecNoCategOperationCompleted Is Nothing) Then
                ' Targets OngenerarRemitoRecNoCategOperationCompleted on this instance.
                Me.generarRemitoRecNoCategOperationCompleted = AddressOf Me.OngenerarRemitoRecNoCategOperationCompleted
            End If
            ' Same three entries as the blocking call.
            Me.InvokeAsync("generarRemitoRecNoCateg", New Object() {authRequest, idReq, remito}, Me.generarRemitoRecNoCategOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for generarRemitoRecNoCateg.
        ''' </summary>
        Private Sub OngenerarRemitoRecNoCategOperationCompleted(ByVal arg As Object)
            ' No handler means the reply is dropped.
            If (Not (Me.generarRemitoRecNoCategCompletedEvent) Is Nothing) Then
                ' Casts the Object argument back to the completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises generarRemitoRecNoCategCompleted.
                RaiseEvent generarRemitoRecNoCategCompleted(Me, New generarRemitoRecNoCategCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only authRequest, under the consultarProvincias action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarProvincias", RequestElementName:="consultarProvinciasRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarProvincias(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarProvinciasReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarProvinciasReturnType
            ' One entry, authRequest.
            Dim results() As Object = Me.Invoke("consultarProvincias", New Object() {authRequest})
            ' Reads ConsultarProvinciasReturnType from consultarProvinciasReturn.
            Return CType(results(0),ConsultarProvinciasReturnType)
        End Function
        
        ''' <summary>
        ''' Starts consultarProvincias without a caller state.
        ''' </summary>
        Public Overloads Sub consultarProvinciasAsync(ByVal authRequest As AuthRequestType)
            ' Forwards with Nothing as userState.
            Me.consultarProvinciasAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the call has been started; the list arrives through
        ''' consultarProvinciasCompleted.
        ''' </summary>
        Public Overloads Sub consultarProvinciasAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' The delegate is created on first use only.
            If (Me.consultarProvinciasOperationCompleted Is Nothing) Then
                ' Targets OnconsultarProvinciasOperationCompleted on this instance.
                Me.consultarProvinciasOperationCompleted = AddressOf Me.OnconsultarProvinciasOperationCompleted
            End If
            ' One entry, as in the blocking call.
            Me.InvokeAsync("consultarProvincias", New Object() {authRequest}, Me.consultarProvinciasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarProvincias.
        ''' </summary>
        Private Sub OnconsultarProvinciasOperationCompleted(ByVal arg As Object)
            ' Skips all work when nothing is subscribed.
            If (Not (Me.consultarProvinciasCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarProvinciasCompleted.
                RaiseEvent consultarProvinciasCompleted(Me, New consultarProvinciasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Only the remito type differs from generarRemitoRecNoCateg. This operation uses the
        ''' default reply wrapper name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/generarRemitoRecNoCategImporte", RequestElementName:="generarRemitoRecNoCategImporteRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarRemitoRecNoCategImporte(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReq As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal remito As RemitoNoCategImporteType) As <System.Xml.Serialization.XmlElementAttribute("generarRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RemitoReturnType
            ' Three entries, with a RemitoNoCategImporteType as remito.
            Dim results() As Object = Me.Invoke("generarRemitoRecNoCategImporte", New Object() {authRequest, idReq, remito})
            ' Reads the shared RemitoReturnType from generarRemitoReturn inside the default reply
            ' wrapper.
            Return CType(results(0),RemitoReturnType)
        End Function
        
        ''' <summary>
        ''' Starts generarRemitoRecNoCategImporte without a caller state.
        ''' </summary>
        Public Overloads Sub generarRemitoRecNoCategImporteAsync(ByVal authRequest As AuthRequestType, ByVal idReq As Long, ByVal remito As RemitoNoCategImporteType)
            ' Forwards with Nothing as userState.
            Me.generarRemitoRecNoCategImporteAsync(authRequest, idReq, remito, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the call has been started; the reply arrives through
        ''' generarRemitoRecNoCategImporteCompleted.
        ''' </summary>
        Public Overloads Sub generarRemitoRecNoCategImporteAsync(ByVal authRequest As AuthRequestType, ByVal idReq As Long, ByVal remito As RemitoNoCategImporteType, ByVal userState As Object)
            ' Lazy, one-time creation of the delegate.
            If (Me.generarRemitoRecNoCategImporteOperationCompleted Is Nothing) Then
                ' Targets OngenerarRemitoRecNoCategImporteOperationCompleted on this instance.
                Me.generarRemitoRecNoCategImporteOperationCompleted = AddressOf Me.OngenerarRemitoRecNoCategImporteOperationCompleted
            End If
            ' Same three entries as the blocking call.
            Me.InvokeAsync("generarRemitoRecNoCategImporte", New Object() {authRequest, idReq, remito}, Me.generarRemitoRecNoCategImporteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for generarRemitoRecNoCategImporte.
        ''' </summary>
        Private Sub OngenerarRemitoRecNoCategImporteOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the reply is dropped.
            If (Not (Me.generarRemitoRecNoCategImporteCompletedEvent) Is Nothing) Then
                ' Casts the Object argument back to the completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises generarRemitoRecNoCategImporteCompleted.
                RaiseEvent generarRemitoRecNoCategImporteCompleted(Me, New generarRemitoRecNoCategImporteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Only the remito type differs from generarRemito. The reply element and type are shared
        ''' with it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/generarRemitoImporte", RequestElementName:="generarRemitoImporteRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarRemitoImporte(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReq As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal remito As RemitoImporteType) As <System.Xml.Serialization.XmlElementAttribute("generarRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RemitoReturnType
            ' Three entries, with a RemitoImporteType as remito; idReq is boxed at this point.
            Dim results() As Object = Me.Invoke("generarRemitoImporte", New Object() {authRequest, idReq, remito})
            ' Reads the shared RemitoReturnType from generarRemitoReturn.
            Return CType(results(0),RemitoReturnType)
        End Function
        
        ''' <summary>
        ''' Starts generarRemitoImporte without a caller state.
        ''' </summary>
        Public Overloads Sub generarRemitoImporteAsync(ByVal authRequest As AuthRequestType, ByVal idReq As Long, ByVal remito As RemitoImporteType)
            ' Forwards with Nothing as userState.
            Me.generarRemitoImporteAsync(authRequest, idReq, remito, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the call has been started; the reply arrives through
        ''' generarRemitoImporteCompleted.
        ''' </summary>
        Public Overloads Sub generarRemitoImporteAsync(ByVal authRequest As AuthRequestType, ByVal idReq As Long, ByVal remito As RemitoImporteType, ByVal userState As Object)
            ' The delegate is created on first use only.
            If (Me.generarRemitoImporteOperationCompleted Is Nothing) Then
                ' Targets OngenerarRemitoImporteOperationCompleted on this instance.
                Me.generarRemitoImporteOperationCompleted = AddressOf Me.OngenerarRemitoImporteOperationCompleted
            End If
            ' Same three entries as the blocking call.
            Me.InvokeAsync("generarRemitoImporte", New Object() {authRequest, idReq, remito}, Me.generarRemitoImporteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for generarRemitoImporte.
        ''' </summary>
        Private Sub OngenerarRemitoImporteOperationCompleted(ByVal arg As Object)
            ' Skips work when nothing is subscribed.
            If (Not (Me.generarRemitoImporteCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises generarRemitoImporteCompleted.
                RaiseEvent generarRemitoImporteCompleted(Me, New generarRemitoImporteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same lookup shape as consultarRemito, value-then-flag pairs where a False
        ''' flag omits the value. The reply is read from consultarRemitoImporteReturn into its own
        ''' type, not ConsultarRemitoReturnType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarRemitoImporte", RequestElementName:="consultarRemitoImporteRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemitoImporte(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemitoSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReq As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReqSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal puntoEmision As Integer, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal puntoEmisionSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroComprobante As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroComprobanteSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitoImporteReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitoImporteReturnType
            ' As in consultarRemito, each value sits immediately before its flag, in declared
            ' order.
            Dim results() As Object = Me.Invoke("consultarRemitoImporte", New Object() {authRequest, codRemito, codRemitoSpecified, idReq, idReqSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified})
            ' Casts to ConsultarRemitoImporteReturnType. Code written for
            ' ConsultarRemitoReturnType cannot take this result directly.
            Return CType(results(0),ConsultarRemitoImporteReturnType)
        End Function
        
        ''' <summary>
        ''' Thirteen values with their flags, and no caller state.
        ''' </summary>
        Public Overloads Sub consultarRemitoImporteAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReq As Long, ByVal idReqSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean)
            ' Forwards with Nothing as the fourteenth argument.
            Me.consultarRemitoImporteAsync(authRequest, codRemito, codRemitoSpecified, idReq, idReqSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the call has been started; the result arrives through
        ''' consultarRemitoImporteCompleted.
        ''' </summary>
        Public Overloads Sub consultarRemitoImporteAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReq As Long, ByVal idReqSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean, ByVal userState As Object)
            ' Lazy creation of the delegate.
            If (Me.consultarRemitoImporteOperationCompleted Is Nothing) Then
                ' Targets OnconsultarRemitoImporteOperationCompleted on this instance.
                Me.consultarRemitoImporteOperationCompleted = AddressOf Me.OnconsultarRemitoImporteOperationCompleted
            End If
            ' Same thirteen entries, in the same order, as the blocking consultarRemitoImporte.
            Me.InvokeAsync("consultarRemitoImporte", New Object() {authRequest, codRemito, codRemitoSpecified, idReq, idReqSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified}, Me.consultarRemitoImporteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarRemitoImporte.
        ''' </summary>
        Private Sub OnconsultarRemitoImporteOperationCompleted(ByVal arg As Object)
            ' No handler means nothing is raised.
            If (Not (Me.consultarRemitoImporteCompletedEvent) Is Nothing) Then
                ' Casts the Object argument back to the completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarRemitoImporteCompleted.
                RaiseEvent consultarRemitoImporteCompleted(Me, New consultarRemitoImporteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The array is sent as an arrayReceptores wrapper holding one receptores element per
        ''' entry. The return type's name starts in lower case and has to be used exactly as
        ''' spelled.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarReceptoresValidos", RequestElementName:="consultarReceptoresValidosRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarReceptoresValidos(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlArrayItemAttribute("receptores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal arrayReceptores() As ReceptoresType) As <System.Xml.Serialization.XmlElementAttribute("consultarReceptoresValidosReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarReceptoresValidosReturnType
            ' Two entries: authRequest and the array as one object. The serializer writes a
            ' receptores element for each item in it.
            Dim results() As Object = Me.Invoke("consultarReceptoresValidos", New Object() {authRequest, arrayReceptores})
            ' Casts to consultarReceptoresValidosReturnType; a Nothing result passes through
            ' unchanged.
            Return CType(results(0),consultarReceptoresValidosReturnType)
        End Function
        
        ''' <summary>
        ''' Starts consultarReceptoresValidos without a caller state.
        ''' </summary>
        Public Overloads Sub consultarReceptoresValidosAsync(ByVal authRequest As AuthRequestType, ByVal arrayReceptores() As ReceptoresType)
            ' Forwards with Nothing as userState; the array reference is passed on as given.
            Me.consultarReceptoresValidosAsync(authRequest, arrayReceptores, Nothing)
        End Sub
        
        ''' <summary>
        ''' The array goes in as one entry and is written as the arrayReceptores wrapper.
        ''' </summary>
        Public Overloads Sub consultarReceptoresValidosAsync(ByVal authRequest As AuthRequestType, ByVal arrayReceptores() As ReceptoresType, ByVal userState As Object)
            ' The delegate is created on first use only.
            If (Me.consultarReceptoresValidosOperationCompleted Is Nothing) Then
                ' Targets OnconsultarReceptoresValidosOperationCompleted on this instance.
                Me.consultarReceptoresValidosOperationCompleted = AddressOf Me.OnconsultarReceptoresValidosOperationCompleted
            End If
            ' Same two entries as the blocking call.
            Me.InvokeAsync("consultarReceptoresValidos", New Object() {authRequest, arrayReceptores}, Me.consultarReceptoresValidosOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for consultarReceptoresValidos.
        ''' </summary>
        Private Sub OnconsultarReceptoresValidosOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the reply is dropped.
            If (Not (Me.consultarReceptoresValidosCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarReceptoresValidosCompleted.
                RaiseEvent consultarReceptoresValidosCompleted(Me, New consultarReceptoresValidosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This cancels the pending call started with this userState. That call's completed event
        ''' then reports Cancelled as True. Passing an object no running call used has no effect on
        ''' other calls.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' CancelAsync is protected on the base class, so this Public Shadows wrapper exists
            ' only to let callers of the proxy reach it; the lookup by userState happens in the
            ' base class.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A null address counts as not local and is never parsed.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' In the Url setter, a Nothing old address makes the first test fail, so no reset
                ' happens. A Nothing new address counts as not local and can trigger the reset
                ' when the old address was local.
                Return false
            End If
            ' A string that is not null must be an absolute URI here, or this constructor throws
            ' UriFormatException. The exception reaches whoever called the proxy constructor or
            ' the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The port test comes first, so a localhost address below 1024 fails without the host
            ' name being compared.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' When the address names no port, Uri.Port gives the scheme's default, 80 for http
                ' and 443 for https. For those schemes, only an explicit port of 1024 or more can
                ' reach this line.
                Return true
            End If
            ' Every other host, and any localhost address on a port below 1024, ends here.
            Return false
        End Function
    End Class
    
End Namespace
