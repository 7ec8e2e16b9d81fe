Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace g4AFIP
    
    ''' <summary>
    ''' Proxy for the CTG SOAP service. Every operation comes in three forms: a blocking call, an
    ''' async call without state, and an async call with a userState. All of them go through the
    ''' base SoapHttpClientProtocol Invoke or InvokeAsync. The binding namespace here must stay
    ''' identical to the namespace used in each method's SOAP action and request and response
    ''' namespaces. DebuggerStepThrough makes stepping into a call pass over the proxy members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CTGServiceBinding", [Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class CTGService_v40
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One completion callback per operation. Each is created on the first async call of that
        ''' operation and reused for every later one. All pending calls of one operation report
        ''' through the same delegate and are told apart only by their userState.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Filled by the two-argument solicitarCTGInicialAsync and pointed at
        ''' OnsolicitarCTGInicialOperationCompleted. It stays Nothing on a proxy that only uses the
        ''' blocking solicitarCTGInicial.
        ''' </summary>
        Private solicitarCTGInicialOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves every solicitarCTGDatoPendienteAsync call. Its reply type is the same as
        ''' solicitarCTGInicial's, but the two operations keep separate callbacks, so each raises
        ''' only its own event.
        ''' </summary>
        Private solicitarCTGDatoPendienteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for anularCTGAsync. Once built it is never reset, so it lives as
        ''' long as this proxy.
        ''' </summary>
        Private anularCTGOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for confirmarArriboAsync, bound to this instance through AddressOf when it is
        ''' first needed.
        ''' </summary>
        Private confirmarArriboOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for desviarCTGAOtroEstablecimientoAsync. Every pending call of that
        ''' operation shares it.
        ''' </summary>
        Private desviarCTGAOtroEstablecimientoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for desviarCTGAOtroDestinoAsync. It is kept apart from the
        ''' establecimiento variant even though both reply with operacionCTGReturnType, so the two
        ''' raise different events.
        ''' </summary>
        Private desviarCTGAOtroDestinoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for rechazarCTGAsync. Its handler raises rechazarCTGCompleted.
        ''' </summary>
        Private rechazarCTGOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for confirmarDefinitivoAsync. Its handler wraps results that carry
        ''' confirmarDefinitivoReturnType rather than the shared operacionCTGReturnType.
        ''' </summary>
        Private confirmarDefinitivoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarCTGAsync only. consultarCTGExcelAsync takes the same request type
        ''' but has its own field further down.
        ''' </summary>
        Private consultarCTGOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarCTGRechazadosAsync, built on the first async call of that
        ''' operation.
        ''' </summary>
        Private consultarCTGRechazadosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for consultarCTGActivosPorPatenteAsync.
        ''' </summary>
        Private consultarCTGActivosPorPatenteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarConstanciaCTGPDFAsync. Its handler raises
        ''' consultarConstanciaCTGPDFCompleted.
        ''' </summary>
        Private consultarConstanciaCTGPDFOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate shared by all consultarEstablecimientosAsync calls.
        ''' </summary>
        Private consultarEstablecimientosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarCosechasAsync, created lazily like the others.
        ''' </summary>
        Private consultarCosechasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarProvinciasAsync. The async path looks up the same method metadata
        ''' by name as the blocking call, so it also expects the consultarProvinciasResponse
        ''' element.
        ''' </summary>
        Private consultarProvinciasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarLocalidadesPorProvinciaAsync.
        ''' </summary>
        Private consultarLocalidadesPorProvinciaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarEspeciesAsync.
        ''' </summary>
        Private consultarEspeciesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarDetalleCTGAsync.
        ''' </summary>
        Private consultarDetalleCTGOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for consultarCTGExcelAsync. It is separate from consultarCTGOperationCompleted,
        ''' so Excel replies never reach consultarCTGCompleted even though both operations take the
        ''' same request type.
        ''' </summary>
        Private consultarCTGExcelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for regresarAOrigenCTGRechazadoAsync.
        ''' </summary>
        Private regresarAOrigenCTGRechazadoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for cambiarDestinoDestinatarioCTGRechazadoAsync.
        ''' </summary>
        Private cambiarDestinoDestinatarioCTGRechazadoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for CTGsPendientesResolucionAsync. Its handler raises
        ''' CTGsPendientesResolucionCompleted.
        ''' </summary>
        Private CTGsPendientesResolucionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for modificarRemitenteComercialAsync, the last of the per-operation delegates.
        ''' </summary>
        Private modificarRemitenteComercialOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has assigned UseDefaultCredentials, or when the starting URL was not
        ''' a localhost address. While it is False, the Url setter may turn default credentials back
        ''' off by itself.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Starts from the URL in the application settings. For a localhost address on a port of
        ''' 1024 or more, the proxy sends the current Windows credentials by default. For any other
        ''' address the base default is left as it is.
        ''' </summary>
        Public Sub New()
            ' Runs the SoapHttpClientProtocol constructor first, so the base property defaults
            ' exist before the Url and credential logic below reads or overwrites them.
            MyBase.New
            ' Goes through the shadowed Url setter, so the configured address is already in place
            ' when IsLocalFileSystemWebService reads Me.Url on the next line.
            Me.Url = My.MySettings.Default.WSAFIPFE_g4AFIPTest_CTGService_v4_0
            ' Three worked cases. An address on localhost port 8080 gives True and turns Windows
            ' credentials on. Localhost with no explicit http port reports port 80, which is below
            ' 1024, so it gives False. Any host other than localhost gives False whatever its
            ' port.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This passes through the shadowed setter, which also sets
                ' useDefaultCredentialsSetExplicitly to True.
                Me.UseDefaultCredentials = true
                ' Must come after the line above. It clears the flag again so this automatic
                ' choice is not taken for a caller's. With the two lines swapped, the Url setter
                ' would never turn the credentials back off.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local address nothing was switched on here. The flag is set as if a
                ' caller had decided, so later Url changes never touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides. The credential handling runs only when the proxy is used through
        ''' a CTGService_v40 reference. Setting Url through a SoapHttpClientProtocol or
        ''' WebClientProtocol reference goes straight to the base property and skips it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads the base value directly. A read through a base-class reference returns the
                ' same string, because only the setter adds behaviour.
                Return MyBase.Url
            End Get
            Set
                ' Turns default credentials off only when three things hold. The current address
                ' is localhost on a port of 1024 or more, the current setting came from the
                ' constructor rather than a caller, and the new address is not such a localhost
                ' address. Moving from localhost on port 8080 to a remote host drops the Windows
                ' credentials. Moving from localhost on port 8080 to localhost on port 9090 keeps
                ' them. AndAlso stops early, so the new value is parsed only when the first two
                ' conditions hold. In that case a relative or malformed string throws
                ' UriFormatException here, before the base Url changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so useDefaultCredentialsSetExplicitly
                    ' stays False. Going through Me.UseDefaultCredentials would record this as a
                    ' caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Replaced only after the old address was tested above. Moving this line earlier
                ' would test the new address twice and never see the old one.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also Shadows, so only assignments through a CTGService_v40 reference are tracked.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Plain pass-through read. The tracking flag plays no part when the value is read.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is written before the flag. Both steps run on every assignment,
                ' with no comparison against the old value.
                MyBase.UseDefaultCredentials = value
                ' Any assignment counts, even one that repeats the value already in effect. After
                ' it, the Url setter never changes credentials again for the life of this
                ' instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event is raised once per async call of the matching operation. The args carry the
        ''' results together with Error, Cancelled and the caller's userState.
        ''' </summary>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        ''' <summary>
        ''' The handler list is checked only when the call completes. A handler attached after
        ''' solicitarCTGInicialAsync starts, but before its reply arrives, is still invoked. On
        ''' success, the results array in the args holds the solicitarCTGReturnType that the
        ''' blocking call would return.
        ''' </summary>
        Public Event solicitarCTGInicialCompleted As solicitarCTGInicialCompletedEventHandler
        
        ''' <summary>
        ''' Raised for solicitarCTGDatoPendienteAsync only. A solicitarCTGInicialAsync call never
        ''' raises it, even though the reply types match.
        ''' </summary>
        Public Event solicitarCTGDatoPendienteCompleted As solicitarCTGDatoPendienteCompletedEventHandler
        
        ''' <summary>
        ''' Raised once per anularCTGAsync call. On success, the results in the args carry an
        ''' operacionCTGReturnType.
        ''' </summary>
        Public Event anularCTGCompleted As anularCTGCompletedEventHandler
        
        ''' <summary>
        ''' Raised for confirmarArriboAsync. Handlers run through the SynchronizationContext that
        ''' InvokeAsync captured when the call started, so in a UI application they run on the
        ''' thread that started the call.
        ''' </summary>
        Public Event confirmarArriboCompleted As confirmarArriboCompletedEventHandler
        
        ''' <summary>
        ''' Raised for desviarCTGAOtroEstablecimientoAsync completions, including failed and
        ''' cancelled ones.
        ''' </summary>
        Public Event desviarCTGAOtroEstablecimientoCompleted As desviarCTGAOtroEstablecimientoCompletedEventHandler
        
        ''' <summary>
        ''' Raised for desviarCTGAOtroDestinoAsync completions. It is distinct from the
        ''' establecimiento event, so a handler on one never sees the other's replies.
        ''' </summary>
        Public Event desviarCTGAOtroDestinoCompleted As desviarCTGAOtroDestinoCompletedEventHandler
        
        ''' <summary>
        ''' Raised for rechazarCTGAsync completions.
        ''' </summary>
        Public Event rechazarCTGCompleted As rechazarCTGCompletedEventHandler
        
        ''' <summary>
        ''' Raised for confirmarDefinitivoAsync. On success its results carry
        ''' confirmarDefinitivoReturnType.
        ''' </summary>
        Public Event confirmarDefinitivoCompleted As confirmarDefinitivoCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by consultarCTGAsync. consultarCTGExcelAsync reports through its own event
        ''' despite taking the same request.
        ''' </summary>
        Public Event consultarCTGCompleted As consultarCTGCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarCTGRechazadosAsync completions.
        ''' </summary>
        Public Event consultarCTGRechazadosCompleted As consultarCTGRechazadosCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarCTGActivosPorPatenteAsync completions.
        ''' </summary>
        Public Event consultarCTGActivosPorPatenteCompleted As consultarCTGActivosPorPatenteCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarConstanciaCTGPDFAsync. On success its results carry
        ''' consultarConstanciaCTGPDFReturnType.
        ''' </summary>
        Public Event consultarConstanciaCTGPDFCompleted As consultarConstanciaCTGPDFCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarEstablecimientosAsync completions.
        ''' </summary>
        Public Event consultarEstablecimientosCompleted As consultarEstablecimientosCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarCosechasAsync completions.
        ''' </summary>
        Public Event consultarCosechasCompleted As consultarCosechasCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarProvinciasAsync completions.
        ''' </summary>
        Public Event consultarProvinciasCompleted As consultarProvinciasCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarLocalidadesPorProvinciaAsync completions.
        ''' </summary>
        Public Event consultarLocalidadesPorProvinciaCompleted As consultarLocalidadesPorProvinciaCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarEspeciesAsync completions.
        ''' </summary>
        Public Event consultarEspeciesCompleted As consultarEspeciesCompletedEventHandler
        
        ''' <summary>
        ''' Raised for consultarDetalleCTGAsync completions.
        ''' </summary>
        Public Event consultarDetalleCTGCompleted As consultarDetalleCTGCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by consultarCTGExcelAsync. On success its results carry
        ''' consultarCTGExcelReturnType, not consultarCTGReturnType.
        ''' </summary>
        Public Event consultarCTGExcelCompleted As consultarCTGExcelCompletedEventHandler
        
        ''' <summary>
        ''' Raised for regresarAOrigenCTGRechazadoAsync completions.
        ''' </summary>
        Public Event regresarAOrigenCTGRechazadoCompleted As regresarAOrigenCTGRechazadoCompletedEventHandler
        
        ''' <summary>
        ''' Raised for cambiarDestinoDestinatarioCTGRechazadoAsync completions.
        ''' </summary>
        Public Event cambiarDestinoDestinatarioCTGRechazadoCompleted As cambiarDestinoDestinatarioCTGRechazadoCompletedEventHandler
        
        ''' <summary>
        ''' Raised for CTGsPendientesResolutionAsync completions; on success its results carry
        ''' CTGsPendientesResolucionReturnType.
        ''' </summary>
        Public Event CTGsPendientesResolucionCompleted As CTGsPendientesResolucionCompletedEventHandler
        
        ''' <summary>
        ''' Raised for modificarRemitenteComercialAsync completions.
        ''' </summary>
        Public Event modificarRemitenteComercialCompleted As modificarRemitenteComercialCompletedEventHandler
        
        ''' <summary>
        ''' The only operation with Bare parameter style. No request wrapper element is sent, and
        ''' the reply is read from a dummyResponse element qualified with the service namespace. The
        ''' other operations read an unqualified element instead.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/dummy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("dummyResponse", [Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")> dummyResponseType
            ' Invoke looks up this method's SOAP metadata by name. The string must stay equal to
            ' the function name, or the call fails at run time. New Object(-1) {} is an array of
            ' length 0, matching the zero parameters.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' results(0) holds the deserialized return value. A SOAP fault never reaches this
            ' line, because Invoke throws it as a SoapException.
            Return CType(results(0),dummyResponseType)
        End Function
        
        ''' <summary>
        ''' Starts the call with userState Nothing, so its completion carries no state to tell it
        ''' apart from other calls.
        ''' </summary>
        Public Overloads Sub dummyAsync()
            ' All three dummy entry points share one path. This overload ends in the one below,
            ' which ends in InvokeAsync.
            Me.dummyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once. The outcome arrives later only through dummyCompleted, never as a
        ''' return value or exception here.
        ''' </summary>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' The delegate is built on the first async call and cached in the field for every
            ' later call of this operation.
            If (Me.dummyOperationCompleted Is Nothing) Then
                ' AddressOf binds the delegate to this instance, so every completion of this
                ' operation is routed to this proxy's event.
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' userState comes back in the completed event args. CancelAsync uses it to find this
            ' pending call.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the call ends, whether it succeeded, failed or was cancelled. The error and
        ''' cancel flag are passed on in the args, not thrown.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' dummyCompletedEvent is the backing field Visual Basic creates for the event. With no
            ' handler attached, nothing is raised and the outcome, including any error, is
            ' discarded.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                ' The base class always passes InvokeCompletedEventArgs for InvokeAsync callbacks.
                ' Any other argument would make this cast throw.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is handed to the args, together with the other three
                ' InvokeCompletedEventArgs values, not just its first item.
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped style: the request is sent inside an element named after the operation in the
        ''' service namespace, with an unqualified request child. The reply is read from an
        ''' unqualified element named response. Changing an element name or Form here breaks
        ''' matching with what the service sends and expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/solicitarCTGInicial", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function solicitarCTGInicial(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As solicitarCTGInicialRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> solicitarCTGReturnType
            ' The order of the parameter array must match the function's parameter list. Here
            ' there is only the request object.
            Dim results() As Object = Me.Invoke("solicitarCTGInicial", New Object() {request})
            ' solicitarCTGInicial and solicitarCTGDatoPendiente both return
            ' solicitarCTGReturnType.
            Return CType(results(0),solicitarCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Convenience overload. Every call funnels through the two-argument form, so the delegate
        ''' caching lives in one place.
        ''' </summary>
        Public Overloads Sub solicitarCTGInicialAsync(ByVal request As solicitarCTGInicialRequestType)
            ' Supplies Nothing as the state. Completions of calls started this way can only be
            ' told apart by order or by other means outside the args.
            Me.solicitarCTGInicialAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub solicitarCTGInicialAsync(ByVal request As solicitarCTGInicialRequestType, ByVal userState As Object)
            ' The check and the assignment are not locked. If two threads start this operation at
            ' once, each may build a delegate, and either works because both target the same
            ' handler.
            If (Me.solicitarCTGInicialOperationCompleted Is Nothing) Then
                ' From here on, every solicitarCTGInicialAsync call reuses this delegate, whatever
                ' userState it carries.
                Me.solicitarCTGInicialOperationCompleted = AddressOf Me.OnsolicitarCTGInicialOperationCompleted
            End If
            ' The request travels in a one-element array. It is serialized by the same SOAP action
            ' and element rules as the blocking solicitarCTGInicial, because both look up the
            ' metadata under this name.
            Me.InvokeAsync("solicitarCTGInicial", New Object() {request}, Me.solicitarCTGInicialOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion posted for a solicitarCTGInicialAsync call and turns it into
        ''' solicitarCTGInicialCompleted.
        ''' </summary>
        Private Sub OnsolicitarCTGInicialOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing field, so no args object is built when nobody is
            ' listening.
            If (Not (Me.solicitarCTGInicialCompletedEvent) Is Nothing) Then
                ' invokeArgs supplies the four values that the specific args constructor below
                ' takes.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Sender is this proxy. The userState given to solicitarCTGInicialAsync comes back
                ' unchanged in the args.
                RaiseEvent solicitarCTGInicialCompleted(Me, New solicitarCTGInicialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Replies with the same type as solicitarCTGInicial. The return type alone does not show
        ''' which operation produced it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/solicitarCTGDatoPendiente", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function solicitarCTGDatoPendiente(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As solicitarCTGDatoPendienteRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> solicitarCTGReturnType
            ' The one-element array matches the single request parameter. Adding a parameter to
            ' the function would also mean adding it here, in the same position.
            Dim results() As Object = Me.Invoke("solicitarCTGDatoPendiente", New Object() {request})
            ' The return attribute maps the unqualified response element to
            ' solicitarCTGReturnType, so the deserialized first result already has that type when
            ' it is cast.
            Return CType(results(0),solicitarCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards to the two-argument overload, which owns the delegate caching.
        ''' </summary>
        Public Overloads Sub solicitarCTGDatoPendienteAsync(ByVal request As solicitarCTGDatoPendienteRequestType)
            ' Passes Nothing as the state, so completions of calls started here carry no
            ' distinguishing token.
            Me.solicitarCTGDatoPendienteAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns as soon as the call is queued. Failures surface later in the Error of
        ''' solicitarCTGDatoPendienteCompleted, not as an exception here.
        ''' </summary>
        Public Overloads Sub solicitarCTGDatoPendienteAsync(ByVal request As solicitarCTGDatoPendienteRequestType, ByVal userState As Object)
            ' Lazily builds the callback the first time this operation runs asynchronously.
            If (Me.solicitarCTGDatoPendienteOperationCompleted Is Nothing) Then
                ' Points the cached delegate at this operation's own handler, not at the one for
                ' solicitarCTGInicial.
                Me.solicitarCTGDatoPendienteOperationCompleted = AddressOf Me.OnsolicitarCTGDatoPendienteOperationCompleted
            End If
            ' The operation name string selects the metadata for solicitarCTGDatoPendiente. It
            ' must match the function name exactly, as in the blocking call.
            Me.InvokeAsync("solicitarCTGDatoPendiente", New Object() {request}, Me.solicitarCTGDatoPendienteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for solicitarCTGDatoPendienteAsync. It runs once per call, whether
        ''' the call succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnsolicitarCTGDatoPendienteOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the completion is dropped here, including any Error it holds.
            If (Not (Me.solicitarCTGDatoPendienteCompletedEvent) Is Nothing) Then
                ' The argument is the InvokeCompletedEventArgs built by the base class for this
                ' call.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Repackages Results, Error, Cancelled and UserState into the operation's own args
                ' type.
                RaiseEvent solicitarCTGDatoPendienteCompleted(Me, New solicitarCTGDatoPendienteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' anularCTG, confirmarArribo, both desviar operations, rechazarCTG,
        ''' regresarAOrigenCTGRechazado and cambiarDestinoDestinatarioCTGRechazado all reply with
        ''' operacionCTGReturnType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/anularCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function anularCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As anularCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' Blocks until the reply arrives. A SOAP fault comes back as SoapException, and an
            ' HTTP or network failure as WebException, from this line.
            Dim results() As Object = Me.Invoke("anularCTG", New Object() {request})
            ' The same cast appears in every operation that replies with operacionCTGReturnType.
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub anularCTGAsync(ByVal request As anularCTGRequestType)
            ' Every anularCTGAsync call ends in the two-argument overload below.
            Me.anularCTGAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns at once. The reply arrives only through anularCTGCompleted.
        ''' </summary>
        Public Overloads Sub anularCTGAsync(ByVal request As anularCTGRequestType, ByVal userState As Object)
            ' Nothing until the first asynchronous anularCTG call on this proxy.
            If (Me.anularCTGOperationCompleted Is Nothing) Then
                ' Cached here and reused for every later call.
                Me.anularCTGOperationCompleted = AddressOf Me.OnanularCTGOperationCompleted
            End If
            ' Queues the call under the anularCTG name, so it uses the same SOAP action and
            ' wrapper as the blocking form.
            Me.InvokeAsync("anularCTG", New Object() {request}, Me.anularCTGOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base completion into anularCTGCompleted.
        ''' </summary>
        Private Sub OnanularCTGOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is attached.
            If (Not (Me.anularCTGCompletedEvent) Is Nothing) Then
                ' Cast of the completion argument supplied by the base class.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with this proxy as sender and the caller's userState in the args.
                RaiseEvent anularCTGCompleted(Me, New anularCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped call that replies with the shared operacionCTGReturnType. As with anularCTG, the
        ''' request goes out as one unqualified request child inside the operation's wrapper
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/confirmarArribo", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function confirmarArribo(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As confirmarArriboRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' Sends confirmarArriboRequestType as the only element of the parameter array.
            Dim results() As Object = Me.Invoke("confirmarArribo", New Object() {request})
            ' The reply is deserialized into operacionCTGReturnType before this cast.
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub confirmarArriboAsync(ByVal request As confirmarArriboRequestType)
            ' Passes through to the overload that caches the delegate.
            Me.confirmarArriboAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns without waiting. The outcome arrives through confirmarArriboCompleted.
        ''' </summary>
        Public Overloads Sub confirmarArriboAsync(ByVal request As confirmarArriboRequestType, ByVal userState As Object)
            ' Lazy creation on the first asynchronous confirmarArribo call.
            If (Me.confirmarArriboOperationCompleted Is Nothing) Then
                ' Binds the delegate to this proxy's handler.
                Me.confirmarArriboOperationCompleted = AddressOf Me.OnconfirmarArriboOperationCompleted
            End If
            ' The name given here decides which SOAP action the queued call uses.
            Me.InvokeAsync("confirmarArribo", New Object() {request}, Me.confirmarArriboOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for confirmarArriboAsync.
        ''' </summary>
        Private Sub OnconfirmarArriboOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event and no args object.
            If (Not (Me.confirmarArriboCompletedEvent) Is Nothing) Then
                ' Cast of the base completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Error and Cancelled on inside the args instead of throwing them.
                RaiseEvent confirmarArriboCompleted(Me, New confirmarArriboCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped call with the shared operacionCTGReturnType reply. Its SOAP action differs from
        ''' desviarCTGAOtroDestino's only in the last path segment.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/desviarCTGAOtroEstablecimiento", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function desviarCTGAOtroEstablecimiento(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As desviarCTGAOtroEstablecimientoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' One request object, sent inside the desviarCTGAOtroEstablecimiento wrapper.
            Dim results() As Object = Me.Invoke("desviarCTGAOtroEstablecimiento", New Object() {request})
            ' Cast to the shared reply type.
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub desviarCTGAOtroEstablecimientoAsync(ByVal request As desviarCTGAOtroEstablecimientoRequestType)
            ' Funnels into the two-argument overload.
            Me.desviarCTGAOtroEstablecimientoAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the call and returns. The reply arrives through
        ''' desviarCTGAOtroEstablecimientoCompleted.
        ''' </summary>
        Public Overloads Sub desviarCTGAOtroEstablecimientoAsync(ByVal request As desviarCTGAOtroEstablecimientoRequestType, ByVal userState As Object)
            ' Checked on every call, but the delegate is built only the first time.
            If (Me.desviarCTGAOtroEstablecimientoOperationCompleted Is Nothing) Then
                ' Delegate bound to this instance's handler.
                Me.desviarCTGAOtroEstablecimientoOperationCompleted = AddressOf Me.OndesviarCTGAOtroEstablecimientoOperationCompleted
            End If
            ' Queued under the desviarCTGAOtroEstablecimiento name.
            Me.InvokeAsync("desviarCTGAOtroEstablecimiento", New Object() {request}, Me.desviarCTGAOtroEstablecimientoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for desviarCTGAOtroEstablecimientoAsync.
        ''' </summary>
        Private Sub OndesviarCTGAOtroEstablecimientoOperationCompleted(ByVal arg As Object)
            ' Returns quietly when no handler is attached.
            If (Not (Me.desviarCTGAOtroEstablecimientoCompletedEvent) Is Nothing) Then
                ' Cast of the base completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event with this proxy as sender.
                RaiseEvent desviarCTGAOtroEstablecimientoCompleted(Me, New desviarCTGAOtroEstablecimientoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same reply type and wrapper rules as desviarCTGAOtroEstablecimiento, but a different
        ''' SOAP action and request type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/desviarCTGAOtroDestino", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function desviarCTGAOtroDestino(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As desviarCTGAOtroDestinoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' Blocks until the service replies or an exception is thrown.
            Dim results() As Object = Me.Invoke("desviarCTGAOtroDestino", New Object() {request})
            ' Cast to operacionCTGReturnType.
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub desviarCTGAOtroDestinoAsync(ByVal request As desviarCTGAOtroDestinoRequestType)
            ' Funnels into the two-argument overload.
            Me.desviarCTGAOtroDestinoAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the call and returns at once.
        ''' </summary>
        Public Overloads Sub desviarCTGAOtroDestinoAsync(ByVal request As desviarCTGAOtroDestinoRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.desviarCTGAOtroDestinoOperationCompleted Is Nothing) Then
                ' Bound to OndesviarCTGAOtroDestinoOperationCompleted.
                Me.desviarCTGAOtroDestinoOperationCompleted = AddressOf Me.OndesviarCTGAOtroDestinoOperationCompleted
            End If
            ' Queued under the desviarCTGAOtroDestino name.
            Me.InvokeAsync("desviarCTGAOtroDestino", New Object() {request}, Me.desviarCTGAOtroDestinoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for desviarCTGAOtroDestinoAsync.
        ''' </summary>
        Private Sub OndesviarCTGAOtroDestinoOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event.
            If (Not (Me.desviarCTGAOtroDestinoCompletedEvent) Is Nothing) Then
                ' Cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The caller's userState comes back in the args.
                RaiseEvent desviarCTGAOtroDestinoCompleted(Me, New desviarCTGAOtroDestinoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped call with the shared operacionCTGReturnType reply. The request type is
        ''' rechazarCTGRequestType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/rechazarCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rechazarCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As rechazarCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' The request is the only element of the array.
            Dim results() As Object = Me.Invoke("rechazarCTG", New Object() {request})
            ' Cast to the shared reply type.
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub rechazarCTGAsync(ByVal request As rechazarCTGRequestType)
            ' Funnels into the two-argument overload.
            Me.rechazarCTGAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once. Results arrive through rechazarCTGCompleted.
        ''' </summary>
        Public Overloads Sub rechazarCTGAsync(ByVal request As rechazarCTGRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.rechazarCTGOperationCompleted Is Nothing) Then
                ' Bound to OnrechazarCTGOperationCompleted.
                Me.rechazarCTGOperationCompleted = AddressOf Me.OnrechazarCTGOperationCompleted
            End If
            ' Queued under the rechazarCTG name.
            Me.InvokeAsync("rechazarCTG", New Object() {request}, Me.rechazarCTGOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for rechazarCTGAsync.
        ''' </summary>
        Private Sub OnrechazarCTGOperationCompleted(ByVal arg As Object)
            ' No work without a subscriber.
            If (Not (Me.rechazarCTGCompletedEvent) Is Nothing) Then
                ' Cast of the base completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event with the four completion values.
                RaiseEvent rechazarCTGCompleted(Me, New rechazarCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other state-changing operations, this one has its own reply type,
        ''' confirmarDefinitivoReturnType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/confirmarDefinitivo", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function confirmarDefinitivo(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As confirmarDefinitivoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> confirmarDefinitivoReturnType
            ' Sends confirmarDefinitivoRequestType and blocks until the reply or an exception.
            Dim results() As Object = Me.Invoke("confirmarDefinitivo", New Object() {request})
            ' The cast targets confirmarDefinitivoReturnType. Swapping in operacionCTGReturnType
            ' would throw InvalidCastException, because the deserializer builds the declared type.
            Return CType(results(0),confirmarDefinitivoReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub confirmarDefinitivoAsync(ByVal request As confirmarDefinitivoRequestType)
            ' Funnels into the two-argument overload.
            Me.confirmarDefinitivoAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the call and returns.
        ''' </summary>
        Public Overloads Sub confirmarDefinitivoAsync(ByVal request As confirmarDefinitivoRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.confirmarDefinitivoOperationCompleted Is Nothing) Then
                ' Bound to OnconfirmarDefinitivoOperationCompleted.
                Me.confirmarDefinitivoOperationCompleted = AddressOf Me.OnconfirmarDefinitivoOperationCompleted
            End If
            ' Queued under the confirmarDefinitivo name.
            Me.InvokeAsync("confirmarDefinitivo", New Object() {request}, Me.confirmarDefinitivoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for confirmarDefinitivoAsync.
        ''' </summary>
        Private Sub OnconfirmarDefinitivoOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event.
            If (Not (Me.confirmarDefinitivoCompletedEvent) Is Nothing) Then
                ' Cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises confirmarDefinitivoCompleted with this proxy as sender.
                RaiseEvent confirmarDefinitivoCompleted(Me, New confirmarDefinitivoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped query that takes consultarCTGRequestType and replies with
        ''' consultarCTGReturnType. consultarCTGExcel takes the same request type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/consultarCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGReturnType
            ' The name consultarCTG, not the request type, selects the SOAP action.
            Dim results() As Object = Me.Invoke("consultarCTG", New Object() {request})
            ' Cast to consultarCTGReturnType.
            Return CType(results(0),consultarCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub consultarCTGAsync(ByVal request As consultarCTGRequestType)
            ' Funnels into the two-argument overload.
            Me.consultarCTGAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the call and returns at once.
        ''' </summary>
        Public Overloads Sub consultarCTGAsync(ByVal request As consultarCTGRequestType, ByVal userState As Object)
            ' Lazy delegate creation for consultarCTG only.
            If (Me.consultarCTGOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarCTGOperationCompleted.
                Me.consultarCTGOperationCompleted = AddressOf Me.OnconsultarCTGOperationCompleted
            End If
            ' Queued under the consultarCTG name. A consultarCTGRequestType sent here never
            ' reaches the Excel operation.
            Me.InvokeAsync("consultarCTG", New Object() {request}, Me.consultarCTGOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarCTGAsync.
        ''' </summary>
        Private Sub OnconsultarCTGOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event.
            If (Not (Me.consultarCTGCompletedEvent) Is Nothing) Then
                ' Cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarCTGCompleted.
                RaiseEvent consultarCTGCompleted(Me, New consultarCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped query with its own request and reply types.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/consultarCTGRechazados", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTGRechazados(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGRechazadosRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGRechazadosReturnType
            ' Blocks until the reply or an exception.
            Dim results() As Object = Me.Invoke("consultarCTGRechazados", New Object() {request})
            ' Cast to consultarCTGRechazadosReturnType.
            Return CType(results(0),consultarCTGRechazadosReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub consultarCTGRechazadosAsync(ByVal request As consultarCTGRechazadosRequestType)
            ' Funnels into the two-argument overload.
            Me.consultarCTGRechazadosAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the call and returns.
        ''' </summary>
        Public Overloads Sub consultarCTGRechazadosAsync(ByVal request As consultarCTGRechazadosRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarCTGRechazadosOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarCTGRechazadosOperationCompleted.
                Me.consultarCTGRechazadosOperationCompleted = AddressOf Me.OnconsultarCTGRechazadosOperationCompleted
            End If
            ' Queued under the consultarCTGRechazados name.
            Me.InvokeAsync("consultarCTGRechazados", New Object() {request}, Me.consultarCTGRechazadosOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarCTGRechazadosAsync.
        ''' </summary>
        Private Sub OnconsultarCTGRechazadosOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event.
            If (Not (Me.consultarCTGRechazadosCompletedEvent) Is Nothing) Then
                ' Cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarCTGRechazadosCompleted.
                RaiseEvent consultarCTGRechazadosCompleted(Me, New consultarCTGRechazadosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped query with its own request and reply types.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/consultarCTGActivosPorPatente", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTGActivosPorPatente(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGActivosPorPatenteRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGActivosPorPatenteReturnType
            ' Blocks until the reply or an exception.
            Dim results() As Object = Me.Invoke("consultarCTGActivosPorPatente", New Object() {request})
            ' Cast to consultarCTGActivosPorPatenteReturnType.
            Return CType(results(0),consultarCTGActivosPorPatenteReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub consultarCTGActivosPorPatenteAsync(ByVal request As consultarCTGActivosPorPatenteRequestType)
            ' Funnels into the two-argument overload.
            Me.consultarCTGActivosPorPatenteAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the call and returns.
        ''' </summary>
        Public Overloads Sub consultarCTGActivosPorPatenteAsync(ByVal request As consultarCTGActivosPorPatenteRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarCTGActivosPorPatenteOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarCTGActivosPorPatenteOperationCompleted.
                Me.consultarCTGActivosPorPatenteOperationCompleted = AddressOf Me.OnconsultarCTGActivosPorPatenteOperationCompleted
            End If
            ' Queued under the consultarCTGActivosPorPatente name.
            Me.InvokeAsync("consultarCTGActivosPorPatente", New Object() {request}, Me.consultarCTGActivosPorPatenteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarCTGActivosPorPatenteAsync.
        ''' </summary>
        Private Sub OnconsultarCTGActivosPorPatenteOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event.
            If (Not (Me.consultarCTGActivosPorPatenteCompletedEvent) Is Nothing) Then
                ' Cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarCTGActivosPorPatenteCompleted.
                RaiseEvent consultarCTGActivosPorPatenteCompleted(Me, New consultarCTGActivosPorPatenteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped query whose reply is deserialized into consultarConstanciaCTGPDFReturnType like
        ''' any other response element. This proxy does no special handling of the content.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/consultarConstanciaCTGPDF", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarConstanciaCTGPDF(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarConstanciaCTGPDFRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarConstanciaCTGPDFReturnType
            ' Blocks until the whole reply has been read and deserialized.
            Dim results() As Object = Me.Invoke("consultarConstanciaCTGPDF", New Object() {request})
            ' Cast to consultarConstanciaCTGPDFReturnType.
            Return CType(results(0),consultarConstanciaCTGPDFReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub consultarConstanciaCTGPDFAsync(ByVal request As consultarConstanciaCTGPDFRequestType)
            ' Funnels into the two-argument overload.
            Me.consultarConstanciaCTGPDFAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the call and returns.
        ''' </summary>
        Public Overloads Sub consultarConstanciaCTGPDFAsync(ByVal request As consultarConstanciaCTGPDFRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarConstanciaCTGPDFOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarConstanciaCTGPDFOperationCompleted.
                Me.consultarConstanciaCTGPDFOperationCompleted = AddressOf Me.OnconsultarConstanciaCTGPDFOperationCompleted
            End If
            ' Queued under the consultarConstanciaCTGPDF name.
            Me.InvokeAsync("consultarConstanciaCTGPDF", New Object() {request}, Me.consultarConstanciaCTGPDFOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarConstanciaCTGPDFAsync.
        ''' </summary>
        Private Sub OnconsultarConstanciaCTGPDFOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event.
            If (Not (Me.consultarConstanciaCTGPDFCompletedEvent) Is Nothing) Then
                ' Cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarConstanciaCTGPDFCompleted.
                RaiseEvent consultarConstanciaCTGPDFCompleted(Me, New consultarConstanciaCTGPDFCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped query with its own request and reply types.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/consultarEstablecimientos", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarEstablecimientos(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarEstablecimientosRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarEstablecimientosReturnType
            ' Blocks until the reply or an exception.
            Dim results() As Object = Me.Invoke("consultarEstablecimientos", New Object() {request})
            ' Cast to consultarEstablecimientosReturnType.
            Return CType(results(0),consultarEstablecimientosReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub consultarEstablecimientosAsync(ByVal request As consultarEstablecimientosRequestType)
            ' Funnels into the two-argument overload.
            Me.consultarEstablecimientosAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the call and returns.
        ''' </summary>
        Public Overloads Sub consultarEstablecimientosAsync(ByVal request As consultarEstablecimientosRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarEstablecimientosOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarEstablecimientosOperationCompleted.
                Me.consultarEstablecimientosOperationCompleted = AddressOf Me.OnconsultarEstablecimientosOperationCompleted
            End If
            ' Queued under the consultarEstablecimientos name.
            Me.InvokeAsync("consultarEstablecimientos", New Object() {request}, Me.consultarEstablecimientosOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarEstablecimientosAsync.
        ''' </summary>
        Private Sub OnconsultarEstablecimientosOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event.
            If (Not (Me.consultarEstablecimientosCompletedEvent) Is Nothing) Then
                ' Cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarEstablecimientosCompleted.
                RaiseEvent consultarEstablecimientosCompleted(Me, New consultarEstablecimientosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped query with its own request and reply types.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/consultarCosechas", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCosechas(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCosechasRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCosechasReturnType
            ' Blocks until the reply or an exception.
            Dim results() As Object = Me.Invoke("consultarCosechas", New Object() {request})
            ' Cast to consultarCosechasReturnType.
            Return CType(results(0),consultarCosechasReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub consultarCosechasAsync(ByVal request As consultarCosechasRequestType)
            ' Funnels into the two-argument overload.
            Me.consultarCosechasAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the call and returns.
        ''' </summary>
        Public Overloads Sub consultarCosechasAsync(ByVal request As consultarCosechasRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarCosechasOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarCosechasOperationCompleted.
                Me.consultarCosechasOperationCompleted = AddressOf Me.OnconsultarCosechasOperationCompleted
            End If
            ' Queued under the consultarCosechas name.
            Me.InvokeAsync("consultarCosechas", New Object() {request}, Me.consultarCosechasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarCosechasAsync.
        ''' </summary>
        Private Sub OnconsultarCosechasOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event.
            If (Not (Me.consultarCosechasCompletedEvent) Is Nothing) Then
                ' Cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarCosechasCompleted.
                RaiseEvent consultarCosechasCompleted(Me, New consultarCosechasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only wrapped operation whose reply element is named consultarProvinciasResponse
        ''' instead of response. Aligning it with the others would leave the reply unread.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/consultarProvincias", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarProvincias(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarProvinciasRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarProvinciasResponse", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarProvinciasReturnType
            ' The request side follows the same wrapped rules as the other queries. Only the reply
            ' element name is different.
            Dim results() As Object = Me.Invoke("consultarProvincias", New Object() {request})
            ' Cast to consultarProvinciasReturnType, read from the consultarProvinciasResponse
            ' element.
            Return CType(results(0),consultarProvinciasReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub consultarProvinciasAsync(ByVal request As consultarProvinciasRequestType)
            ' Funnels into the two-argument overload.
            Me.consultarProvinciasAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the call and returns.
        ''' </summary>
        Public Overloads Sub consultarProvinciasAsync(ByVal request As consultarProvinciasRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarProvinciasOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarProvinciasOperationCompleted.
                Me.consultarProvinciasOperationCompleted = AddressOf Me.OnconsultarProvinciasOperationCompleted
            End If
            ' Queued under the consultarProvincias name, so it uses the same reply element mapping
            ' as the blocking call.
            Me.InvokeAsync("consultarProvincias", New Object() {request}, Me.consultarProvinciasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarProvinciasAsync.
        ''' </summary>
        Private Sub OnconsultarProvinciasOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event.
            If (Not (Me.consultarProvinciasCompletedEvent) Is Nothing) Then
                ' Cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarProvinciasCompleted.
                RaiseEvent consultarProvinciasCompleted(Me, New consultarProvinciasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped query with its own request and reply types.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/consultarLocalidadesPorProvincia", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarLocalidadesPorProvincia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarLocalidadesPorProvinciaRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarLocalidadesPorProvinciaReturnType
            ' Blocks until the reply or an exception.
            Dim results() As Object = Me.Invoke("consultarLocalidadesPorProvincia", New Object() {request})
            ' Cast to consultarLocalidadesPorProvinciaReturnType.
            Return CType(results(0),consultarLocalidadesPorProvinciaReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub consultarLocalidadesPorProvinciaAsync(ByVal request As consultarLocalidadesPorProvinciaRequestType)
            ' Funnels into the two-argument overload.
            Me.consultarLocalidadesPorProvinciaAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the call and returns.
        ''' </summary>
        Public Overloads Sub consultarLocalidadesPorProvinciaAsync(ByVal request As consultarLocalidadesPorProvinciaRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarLocalidadesPorProvinciaOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarLocalidadesPorProvinciaOperationCompleted.
                Me.consultarLocalidadesPorProvinciaOperationCompleted = AddressOf Me.OnconsultarLocalidadesPorProvinciaOperationCompleted
            End If
            ' Queued under the consultarLocalidadesPorProvincia name.
            Me.InvokeAsync("consultarLocalidadesPorProvincia", New Object() {request}, Me.consultarLocalidadesPorProvinciaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarLocalidadesPorProvinciaAsync.
        ''' </summary>
        Private Sub OnconsultarLocalidadesPorProvinciaOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event.
            If (Not (Me.consultarLocalidadesPorProvinciaCompletedEvent) Is Nothing) Then
                ' Cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarLocalidadesPorProvinciaCompleted.
                RaiseEvent consultarLocalidadesPorProvinciaCompleted(Me, New consultarLocalidadesPorProvinciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped query with its own request and reply types.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/consultarEspecies", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarEspecies(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarEspeciesRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarEspeciesReturnType
            ' Blocks until the reply or an exception.
            Dim results() As Object = Me.Invoke("consultarEspecies", New Object() {request})
            ' Cast to consultarEspeciesReturnType.
            Return CType(results(0),consultarEspeciesReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub consultarEspeciesAsync(ByVal request As consultarEspeciesRequestType)
            ' Funnels into the two-argument overload.
            Me.consultarEspeciesAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the call and returns.
        ''' </summary>
        Public Overloads Sub consultarEspeciesAsync(ByVal request As consultarEspeciesRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarEspeciesOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarEspeciesOperationCompleted.
                Me.consultarEspeciesOperationCompleted = AddressOf Me.OnconsultarEspeciesOperationCompleted
            End If
            ' Queued under the consultarEspecies name.
            Me.InvokeAsync("consultarEspecies", New Object() {request}, Me.consultarEspeciesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarEspeciesAsync.
        ''' </summary>
        Private Sub OnconsultarEspeciesOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event.
            If (Not (Me.consultarEspeciesCompletedEvent) Is Nothing) Then
                ' Cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarEspeciesCompleted.
                RaiseEvent consultarEspeciesCompleted(Me, New consultarEspeciesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped query with its own request and reply types.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/consultarDetalleCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarDetalleCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarDetalleCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarDetalleCTGReturnType
            ' Blocks until the reply or an exception.
            Dim results() As Object = Me.Invoke("consultarDetalleCTG", New Object() {request})
            ' Cast to consultarDetalleCTGReturnType.
            Return CType(results(0),consultarDetalleCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub consultarDetalleCTGAsync(ByVal request As consultarDetalleCTGRequestType)
            ' Funnels into the two-argument overload.
            Me.consultarDetalleCTGAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the call and returns.
        ''' </summary>
        Public Overloads Sub consultarDetalleCTGAsync(ByVal request As consultarDetalleCTGRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.consultarDetalleCTGOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarDetalleCTGOperationCompleted.
                Me.consultarDetalleCTGOperationCompleted = AddressOf Me.OnconsultarDetalleCTGOperationCompleted
            End If
            ' Queued under the consultarDetalleCTG name.
            Me.InvokeAsync("consultarDetalleCTG", New Object() {request}, Me.consultarDetalleCTGOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarDetalleCTGAsync.
        ''' </summary>
        Private Sub OnconsultarDetalleCTGOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event.
            If (Not (Me.consultarDetalleCTGCompletedEvent) Is Nothing) Then
                ' Cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarDetalleCTGCompleted.
                RaiseEvent consultarDetalleCTGCompleted(Me, New consultarDetalleCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same consultarCTGRequestType as consultarCTG. Only the SOAP action and the
        ''' wrapper element tell the service which of the two is meant. The replies differ in type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/consultarCTGExcel", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTGExcel(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGExcelReturnType
            ' The string consultarCTGExcel is what routes this request to the Excel operation.
            ' Passing consultarCTG here would send the same object to the other operation.
            Dim results() As Object = Me.Invoke("consultarCTGExcel", New Object() {request})
            ' Cast to consultarCTGExcelReturnType. The consultarCTG reply type would not fit here.
            Return CType(results(0),consultarCTGExcelReturnType)
        End Function
        
        ''' <summary>
        ''' Has the same parameter types as consultarCTGAsync, so only the method name keeps the two
        ''' apart.
        ''' </summary>
        Public Overloads Sub consultarCTGExcelAsync(ByVal request As consultarCTGRequestType)
            ' Forwards with Nothing as the state.
            Me.consultarCTGExcelAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the call and returns. The reply arrives through consultarCTGExcelCompleted.
        ''' </summary>
        Public Overloads Sub consultarCTGExcelAsync(ByVal request As consultarCTGRequestType, ByVal userState As Object)
            ' Lazy creation of the Excel-specific delegate.
            If (Me.consultarCTGExcelOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarCTGExcelOperationCompleted.
                Me.consultarCTGExcelOperationCompleted = AddressOf Me.OnconsultarCTGExcelOperationCompleted
            End If
            ' Queued under the consultarCTGExcel name.
            Me.InvokeAsync("consultarCTGExcel", New Object() {request}, Me.consultarCTGExcelOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarCTGExcelAsync.
        ''' </summary>
        Private Sub OnconsultarCTGExcelOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event.
            If (Not (Me.consultarCTGExcelCompletedEvent) Is Nothing) Then
                ' Cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarCTGExcelCompleted.
                RaiseEvent consultarCTGExcelCompleted(Me, New consultarCTGExcelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped call with the shared operacionCTGReturnType reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/regresarAOrigenCTGRechazado", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function regresarAOrigenCTGRechazado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As regresarAOrigenCTGRechazadoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' Blocks until the reply or an exception.
            Dim results() As Object = Me.Invoke("regresarAOrigenCTGRechazado", New Object() {request})
            ' Cast to the shared reply type.
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub regresarAOrigenCTGRechazadoAsync(ByVal request As regresarAOrigenCTGRechazadoRequestType)
            ' Funnels into the two-argument overload.
            Me.regresarAOrigenCTGRechazadoAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the call and returns.
        ''' </summary>
        Public Overloads Sub regresarAOrigenCTGRechazadoAsync(ByVal request As regresarAOrigenCTGRechazadoRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.regresarAOrigenCTGRechazadoOperationCompleted Is Nothing) Then
                ' Bound to OnregresarAOrigenCTGRechazadoOperationCompleted.
                Me.regresarAOrigenCTGRechazadoOperationCompleted = AddressOf Me.OnregresarAOrigenCTGRechazadoOperationCompleted
            End If
            ' Queued under the regresarAOrigenCTGRechazado name.
            Me.InvokeAsync("regresarAOrigenCTGRechazado", New Object() {request}, Me.regresarAOrigenCTGRechazadoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for regresarAOrigenCTGRechazadoAsync.
        ''' </summary>
        Private Sub OnregresarAOrigenCTGRechazadoOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event.
            If (Not (Me.regresarAOrigenCTGRechazadoCompletedEvent) Is Nothing) Then
                ' Cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises regresarAOrigenCTGRechazadoCompleted.
                RaiseEvent regresarAOrigenCTGRechazadoCompleted(Me, New regresarAOrigenCTGRechazadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped call with the shared operacionCTGReturnType reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/cambiarDestinoDestinatarioCTGRechazado", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cambiarDestinoDestinatarioCTGRechazado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As cambiarDestinoDestinatarioCTGRechazadoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' Blocks until the reply or an exception.
            Dim results() As Object = Me.Invoke("cambiarDestinoDestinatarioCTGRechazado", New Object() {request})
            ' Cast to the shared reply type.
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub cambiarDestinoDestinatarioCTGRechazadoAsync(ByVal request As cambiarDestinoDestinatarioCTGRechazadoRequestType)
            ' Funnels into the two-argument overload.
            Me.cambiarDestinoDestinatarioCTGRechazadoAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the call and returns.
        ''' </summary>
        Public Overloads Sub cambiarDestinoDestinatarioCTGRechazadoAsync(ByVal request As cambiarDestinoDestinatarioCTGRechazadoRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.cambiarDestinoDestinatarioCTGRechazadoOperationCompleted Is Nothing) Then
                ' Bound to OncambiarDestinoDestinatarioCTGRechazadoOperationCompleted.
                Me.cambiarDestinoDestinatarioCTGRechazadoOperationCompleted = AddressOf Me.OncambiarDestinoDestinatarioCTGRechazadoOperationCompleted
            End If
            ' Queued under the cambiarDestinoDestinatarioCTGRechazado name.
            Me.InvokeAsync("cambiarDestinoDestinatarioCTGRechazado", New Object() {request}, Me.cambiarDestinoDestinatarioCTGRechazadoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for cambiarDestinoDestinatarioCTGRechazadoAsync.
        ''' </summary>
        Private Sub OncambiarDestinoDestinatarioCTGRechazadoOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event.
            If (Not (Me.cambiarDestinoDestinatarioCTGRechazadoCompletedEvent) Is Nothing) Then
                ' Cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises cambiarDestinoDestinatarioCTGRechazadoCompleted.
                RaiseEvent cambiarDestinoDestinatarioCTGRechazadoCompleted(Me, New cambiarDestinoDestinatarioCTGRechazadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation name begins with capital CTGs, while the request type name begins with
        ''' lowercase ctgs. The operation string and the SOAP action are case-sensitive and must
        ''' keep this spelling.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/CTGsPendientesResolucion", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CTGsPendientesResolucion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As ctgsPendientesResolucionRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> CTGsPendientesResolucionReturnType
            ' Must match the function name exactly, capital letters included, for Invoke to find
            ' its metadata.
            Dim results() As Object = Me.Invoke("CTGsPendientesResolucion", New Object() {request})
            ' Cast to CTGsPendientesResolucionReturnType.
            Return CType(results(0),CTGsPendientesResolucionReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub CTGsPendientesResolucionAsync(ByVal request As ctgsPendientesResolucionRequestType)
            ' Funnels into the two-argument overload.
            Me.CTGsPendientesResolucionAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the call and returns.
        ''' </summary>
        Public Overloads Sub CTGsPendientesResolucionAsync(ByVal request As ctgsPendientesResolucionRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.CTGsPendientesResolucionOperationCompleted Is Nothing) Then
                ' Bound to OnCTGsPendientesResolucionOperationCompleted.
                Me.CTGsPendientesResolucionOperationCompleted = AddressOf Me.OnCTGsPendientesResolucionOperationCompleted
            End If
            ' The same exact spelling as in the blocking call is needed here, because InvokeAsync
            ' looks up the metadata by this string.
            Me.InvokeAsync("CTGsPendientesResolucion", New Object() {request}, Me.CTGsPendientesResolucionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for CTGsPendientesResolucionAsync.
        ''' </summary>
        Private Sub OnCTGsPendientesResolucionOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event.
            If (Not (Me.CTGsPendientesResolucionCompletedEvent) Is Nothing) Then
                ' Cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises CTGsPendientesResolucionCompleted.
                RaiseEvent CTGsPendientesResolucionCompleted(Me, New CTGsPendientesResolucionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped call with its own request and reply types.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/modificarRemitenteComercial", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function modificarRemitenteComercial(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As modificarRemitenteComercialRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> modificarRemitenteComercialReturnType
            ' Blocks until the reply or an exception.
            Dim results() As Object = Me.Invoke("modificarRemitenteComercial", New Object() {request})
            ' Cast to modificarRemitenteComercialReturnType.
            Return CType(results(0),modificarRemitenteComercialReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub modificarRemitenteComercialAsync(ByVal request As modificarRemitenteComercialRequestType)
            ' Funnels into the two-argument overload.
            Me.modificarRemitenteComercialAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the call and returns.
        ''' </summary>
        Public Overloads Sub modificarRemitenteComercialAsync(ByVal request As modificarRemitenteComercialRequestType, ByVal userState As Object)
            ' Lazy delegate creation.
            If (Me.modificarRemitenteComercialOperationCompleted Is Nothing) Then
                ' Bound to OnmodificarRemitenteComercialOperationCompleted.
                Me.modificarRemitenteComercialOperationCompleted = AddressOf Me.OnmodificarRemitenteComercialOperationCompleted
            End If
            ' Queued under the modificarRemitenteComercial name.
            Me.InvokeAsync("modificarRemitenteComercial", New Object() {request}, Me.modificarRemitenteComercialOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for modificarRemitenteComercialAsync.
        ''' </summary>
        Private Sub OnmodificarRemitenteComercialOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event.
            If (Not (Me.modificarRemitenteComercialCompletedEvent) Is Nothing) Then
                ' Cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises modificarRemitenteComercialCompleted.
                RaiseEvent modificarRemitenteComercialCompleted(Me, New modificarRemitenteComercialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' In HttpWebClientProtocol, CancelAsync is protected; this Shadows member makes it public.
        ''' It stops the pending async call started with this userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' The base call aborts the matching pending request. That request is still reported
            ' through its operation's completion handler, so its Completed event fires with
            ' Cancelled set, provided a handler is attached.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Shared by the constructor and the Url setter. It returns True only for an absolute URI
        ''' whose host equals localhost, in any letter case, and whose port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or an empty value returns False without parsing. This covers a Url that has
            ' not been set yet.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Returns early, so the Uri constructor below never sees Nothing.
                Return false
            End If
            ' Throws UriFormatException for a relative or malformed address. Nothing here catches
            ' it, so a bad URL in the settings makes the constructor throw.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' A file URI reports Port -1, so it returns False even when its host is localhost.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' For example, LocalHost on port 1024 returns True. A numeric loopback address has
                ' a host string other than localhost, so it falls through to False even though it
                ' names the same machine.
                Return true
            End If
            ' Reached for ports below 1024, for port -1, and for any other host.
            Return false
        End Function
    End Class
    
End Namespace
