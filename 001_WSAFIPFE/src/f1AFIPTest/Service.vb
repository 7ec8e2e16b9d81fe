Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace f1AFIPTest
    
    ''' <summary>
    ''' This is the SOAP client for the ServiceSoap binding. Each operation has a blocking method
    ''' and an event-based asynchronous pair. The XmlInclude list makes XmlSerializer aware of
    ''' FECabRequest, FEDetRequest, FECabResponse and FEDetResponse, so those types can be written
    ''' and read where another declared type is expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://ar.gov.afip.dif.FEV1/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FECabRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FEDetRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FECabResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FEDetResponse))>  _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' There is one cached completion callback per operation. Each stays Nothing until the
        ''' first asynchronous call of that operation, then is reused.
        ''' </summary>
        Private FECAESolicitarOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Filled the first time FECompTotXRequestAsync runs with a userState argument. The shorter
        ''' overload always forwards there. Nothing in the class sets the field back to Nothing
        ''' afterwards.
        ''' </summary>
        Private FECompTotXRequestOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set by the userState overload of FEDummyAsync, then handed unchanged to InvokeAsync on
        ''' every later FEDummy call made through this client.
        ''' </summary>
        Private FEDummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the callback for FECompUltimoAutorizadoAsync, whose requests carry the two Integer
        ''' values PtoVta and CbteTipo besides Auth.
        ''' </summary>
        Private FECompUltimoAutorizadoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for FECompConsultarAsync. It routes completions to
        ''' FECompConsultarCompleted and to no other event.
        ''' </summary>
        Private FECompConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion target for FECAEARegInformativoAsync, created lazily on first use like the
        ''' fields above it.
        ''' </summary>
        Private FECAEARegInformativoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' FECAEASolicitar and FECAEAConsultar take the same arguments but do not share this field.
        ''' Each keeps its own cached callback and raises its own event, so handlers for one never
        ''' see results of the other.
        ''' </summary>
        Private FECAEASolicitarOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for FECAEASinMovimientoConsultarAsync. It is kept apart from the
        ''' FECAEASinMovimientoInformar field below even though both operations send a CAEA string
        ''' and a PtoVta.
        ''' </summary>
        Private FECAEASinMovimientoConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion target for FECAEASinMovimientoInformarAsync, whose argument order is PtoVta
        ''' then CAEA.
        ''' </summary>
        Private FECAEASinMovimientoInformarOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Paired with FECAEAConsultarAsync. See the note on the FECAEASolicitar field above about
        ''' the two operations sharing an argument shape.
        ''' </summary>
        Private FECAEAConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for FEParamGetCotizacionAsync, the lookup that sends two strings after
        ''' Auth.
        ''' </summary>
        Private FEParamGetCotizacionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for FEParamGetTiposTributosAsync, an operation that sends Auth alone.
        ''' </summary>
        Private FEParamGetTiposTributosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion target for FEParamGetTiposMonedasAsync, which also sends only Auth.
        ''' </summary>
        Private FEParamGetTiposMonedasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion target for FEParamGetTiposIvaAsync.
        ''' </summary>
        Private FEParamGetTiposIvaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion target for FEParamGetTiposOpcionalAsync.
        ''' </summary>
        Private FEParamGetTiposOpcionalOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion target for FEParamGetTiposConceptoAsync.
        ''' </summary>
        Private FEParamGetTiposConceptoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion target for FEParamGetPtosVentaAsync.
        ''' </summary>
        Private FEParamGetPtosVentaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion target for FEParamGetTiposCbteAsync.
        ''' </summary>
        Private FEParamGetTiposCbteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for FEParamGetCondicionIvaReceptorAsync, whose requests add a ClaseCmp
        ''' string after Auth.
        ''' </summary>
        Private FEParamGetCondicionIvaReceptorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion target for FEParamGetTiposDocAsync.
        ''' </summary>
        Private FEParamGetTiposDocOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion target for FEParamGetTiposPaisesAsync.
        ''' </summary>
        Private FEParamGetTiposPaisesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion target for FEParamGetActividadesAsync, the last operation in this client.
        ''' </summary>
        Private FEParamGetActividadesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This flag is False only while the constructor itself turned default credentials on for a
        ''' local endpoint. It becomes True on any assignment through UseDefaultCredentials, or when
        ''' the starting URL is non-local.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint comes from application settings. A local endpoint, meaning localhost on
        ''' port 1024 or above, starts with the process's default credentials.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs first, so the base class's defaults are in place before
            ' the lines below overwrite Url and possibly UseDefaultCredentials.
            MyBase.New
            ' This goes through the shadowed Url setter, not straight to the base property. The
            ' flag is still False at this point, so whether that setter clears default credentials
            ' depends only on whether the base Url already counts as local. The value is the
            ' application-settings default, which the application's config file can override.
            Me.Url = Global.WSAFIPFE.My.MySettings.Default.WSAFIPFE_f1AFIPTest_Service
            ' The settings value is parsed here. A relative or malformed URL makes
            ' IsLocalFileSystemWebService throw, so construction fails.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' When this is True, the base class offers the credentials of the account the
                ' process runs under if the local server asks for Windows authentication.
                Me.UseDefaultCredentials = true
                ' This must follow the line above. The shadowed UseDefaultCredentials setter has
                ' just set the flag to True, and resetting it to False lets a later move to a
                ' non-local Url clear these credentials again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' With a non-local start, the credential choice is treated as the caller's. No
                ' later Url change turns default credentials off.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' This uses Shadows, not Overrides. Code that holds this object as SoapHttpClientProtocol
        ''' or another base type reaches the base Url directly and skips the credential handling
        ''' below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reading never parses or checks the URL. Locality is examined only in the setter.
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are cleared only when the endpoint moves from local to
                ' non-local and the caller never assigned UseDefaultCredentials. For example, if
                ' the client is built on localhost:8080 and Url is then set to a remote host,
                ' credentials go off; setting Url back to localhost leaves them off. AndAlso
                ' short-circuits, so the new value is parsed only when the first two conditions
                ' hold, and a malformed value throws only in that case.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly so the flag stays False. Going
                    ' through the shadowed setter would mark the choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base Url is replaced only after the check above, so that check compares the
                ' old endpoint with the new one. If this line ran first, both
                ' IsLocalFileSystemWebService calls would see the new value, and a local-to-remote
                ' move would no longer clear the credentials.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment here, even of the current value, marks the choice as explicit. After that
        ''' the Url setter never changes it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' This can report False even though the caller never set it. After a local start,
                ' the Url setter may have cleared the base value directly, leaving the explicit
                ' flag untouched.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is written before the flag. If the base setter threw, the next
                ' line would not run and the flag would keep its previous state.
                MyBase.UseDefaultCredentials = value
                ' Once True, the flag is never reset outside the constructor. For example, setting
                ' False on a client built for localhost:8080 and then moving Url to a remote host
                ' leaves credentials exactly as the caller chose.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' This is raised once for each finished asynchronous call of its operation, including
        ''' failed and cancelled ones, but only if a handler is attached at completion.
        ''' </summary>
        Public Event FECAESolicitarCompleted As FECAESolicitarCompletedEventHandler
        
        ''' <summary>
        ''' Raised only from OnFECompTotXRequestOperationCompleted, with this client instance as the
        ''' sender.
        ''' </summary>
        Public Event FECompTotXRequestCompleted As FECompTotXRequestCompletedEventHandler
        
        ''' <summary>
        ''' Raised when an FEDummyAsync call finishes. Its args carry no request data because the
        ''' call sends none.
        ''' </summary>
        Public Event FEDummyCompleted As FEDummyCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnFECompUltimoAutorizadoOperationCompleted. UserState in its args is
        ''' whatever the caller passed, or Nothing from the shorter overload.
        ''' </summary>
        Public Event FECompUltimoAutorizadoCompleted As FECompUltimoAutorizadoCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnFECompConsultarOperationCompleted with a FECompConsultarCompletedEventArgs
        ''' built from the base completion data.
        ''' </summary>
        Public Event FECompConsultarCompleted As FECompConsultarCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnFECAEARegInformativoOperationCompleted.
        ''' </summary>
        Public Event FECAEARegInformativoCompleted As FECAEARegInformativoCompletedEventHandler
        
        ''' <summary>
        ''' Raised for FECAEASolicitarAsync only. FECAEAConsultarAsync completions go to
        ''' FECAEAConsultarCompleted even though both return the same response type.
        ''' </summary>
        Public Event FECAEASolicitarCompleted As FECAEASolicitarCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnFECAEASinMovimientoConsultarOperationCompleted.
        ''' </summary>
        Public Event FECAEASinMovimientoConsultarCompleted As FECAEASinMovimientoConsultarCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnFECAEASinMovimientoInformarOperationCompleted.
        ''' </summary>
        Public Event FECAEASinMovimientoInformarCompleted As FECAEASinMovimientoInformarCompletedEventHandler
        
        ''' <summary>
        ''' Raised for FECAEAConsultarAsync only. See FECAEASolicitarCompleted for the twin
        ''' operation.
        ''' </summary>
        Public Event FECAEAConsultarCompleted As FECAEAConsultarCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnFEParamGetCotizacionOperationCompleted.
        ''' </summary>
        Public Event FEParamGetCotizacionCompleted As FEParamGetCotizacionCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnFEParamGetTiposTributosOperationCompleted.
        ''' </summary>
        Public Event FEParamGetTiposTributosCompleted As FEParamGetTiposTributosCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnFEParamGetTiposMonedasOperationCompleted.
        ''' </summary>
        Public Event FEParamGetTiposMonedasCompleted As FEParamGetTiposMonedasCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnFEParamGetTiposIvaOperationCompleted.
        ''' </summary>
        Public Event FEParamGetTiposIvaCompleted As FEParamGetTiposIvaCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnFEParamGetTiposOpcionalOperationCompleted.
        ''' </summary>
        Public Event FEParamGetTiposOpcionalCompleted As FEParamGetTiposOpcionalCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnFEParamGetTiposConceptoOperationCompleted.
        ''' </summary>
        Public Event FEParamGetTiposConceptoCompleted As FEParamGetTiposConceptoCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnFEParamGetPtosVentaOperationCompleted.
        ''' </summary>
        Public Event FEParamGetPtosVentaCompleted As FEParamGetPtosVentaCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnFEParamGetTiposCbteOperationCompleted.
        ''' </summary>
        Public Event FEParamGetTiposCbteCompleted As FEParamGetTiposCbteCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnFEParamGetCondicionIvaReceptorOperationCompleted.
        ''' </summary>
        Public Event FEParamGetCondicionIvaReceptorCompleted As FEParamGetCondicionIvaReceptorCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnFEParamGetTiposDocOperationCompleted.
        ''' </summary>
        Public Event FEParamGetTiposDocCompleted As FEParamGetTiposDocCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnFEParamGetTiposPaisesOperationCompleted.
        ''' </summary>
        Public Event FEParamGetTiposPaisesCompleted As FEParamGetTiposPaisesCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnFEParamGetActividadesOperationCompleted.
        ''' </summary>
        Public Event FEParamGetActividadesCompleted As FEParamGetActividadesCompletedEventHandler
        
        ''' <summary>
        ''' The call is document/literal and wrapped. The request element is named FECAESolicitar in
        ''' this namespace, and each parameter name becomes a child element name, so renaming Auth
        ''' or FeCAEReq changes the XML sent. The SOAPAction string must match the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FECAESolicitar", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FECAESolicitar(ByVal Auth As FEAuthRequest, ByVal FeCAEReq As FECAERequest) As FECAEResponse
            ' Invoke finds the operation by this name on the method that carries the attribute.
            ' The array must list the arguments in declaration order. The call blocks until the
            ' response arrives, and a SOAP fault surfaces as a SoapException. results(0) holds the
            ' return value.
            Dim results() As Object = Me.Invoke("FECAESolicitar", New Object() {Auth, FeCAEReq})
            ' CType passes Nothing through unchanged. A value of any other type throws
            ' InvalidCastException.
            Return CType(results(0),FECAEResponse)
        End Function
        
        ''' <summary>
        ''' This passes Nothing as userState. CancelAsync can only target a call by the state it was
        ''' started with.
        ''' </summary>
        Public Overloads Sub FECAESolicitarAsync(ByVal Auth As FEAuthRequest, ByVal FeCAEReq As FECAERequest)
            ' Both overloads end in the same InvokeAsync call. The callback, the event and the
            ' error reporting are therefore identical, and only the state value differs.
            Me.FECAESolicitarAsync(Auth, FeCAEReq, Nothing)
        End Sub
        
        ''' <summary>
        ''' This returns at once, and the outcome arrives through FECAESolicitarCompleted. The
        ''' callback delegate is created on the first call and reused afterwards.
        ''' </summary>
        Public Overloads Sub FECAESolicitarAsync(ByVal Auth As FEAuthRequest, ByVal FeCAEReq As FECAERequest, ByVal userState As Object)
            ' This check gives one delegate per client instance. Every later FECAESolicitar async
            ' call passes that same delegate object to InvokeAsync.
            If (Me.FECAESolicitarOperationCompleted Is Nothing) Then
                ' The delegate targets the handler on this same instance, so a completion is
                ' always raised from the client that started the call, never from another Service
                ' object.
                Me.FECAESolicitarOperationCompleted = AddressOf Me.OnFECAESolicitarOperationCompleted
            End If
            ' The base class posts the callback through the SynchronizationContext captured here.
            ' In a Windows Forms or WPF app, handlers therefore run on the calling UI thread.
            Me.InvokeAsync("FECAESolicitar", New Object() {Auth, FeCAEReq}, Me.FECAESolicitarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' With no handler attached, the outcome is dropped, errors included. Results, Error,
        ''' Cancelled and UserState are copied unchanged into the event args, and failures are
        ''' reported there instead of thrown.
        ''' </summary>
        Private Sub OnFECAESolicitarOperationCompleted(ByVal arg As Object)
            ' FECAESolicitarCompletedEvent is the backing field Visual Basic creates for the
            ' event. Nothing means there are no subscribers.
            If (Not (Me.FECAESolicitarCompletedEvent) Is Nothing) Then
                ' arg is the object the base class hands to the callback. The cast expects
                ' InvokeCompletedEventArgs, and any other type would throw InvalidCastException
                ' here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The outer check skips building the args object when nobody listens; RaiseEvent
                ' alone would also call nothing in that case. The whole Results array is handed on
                ' rather than cast like results(0) in the blocking method. An exception thrown by
                ' a handler is not caught here.
                RaiseEvent FECAESolicitarCompleted(Me, New FECAESolicitarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This takes a single Auth argument, sent as a child element named Auth.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FECompTotXRequest", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FECompTotXRequest(ByVal Auth As FEAuthRequest) As FERegXReqResponse
            ' The one-element array carries only Auth. Position 0 maps to the single parameter of
            ' this method, and adding a parameter would need a matching array element in the same
            ' place.
            Dim results() As Object = Me.Invoke("FECompTotXRequest", New Object() {Auth})
            ' The caller must check for Nothing before using members of the FERegXReqResponse,
            ' since CType passes Nothing through.
            Return CType(results(0),FERegXReqResponse)
        End Function
        
        ''' <summary>
        ''' A fire-and-forget style start. The result is seen only by FECompTotXRequestCompleted
        ''' handlers.
        ''' </summary>
        Public Overloads Sub FECompTotXRequestAsync(ByVal Auth As FEAuthRequest)
            Me.FECompTotXRequestAsync(Auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as FECAESolicitarAsync: lazily cache the callback, then start the call with
        ''' the caller's state.
        ''' </summary>
        Public Overloads Sub FECompTotXRequestAsync(ByVal Auth As FEAuthRequest, ByVal userState As Object)
            If (Me.FECompTotXRequestOperationCompleted Is Nothing) Then
                Me.FECompTotXRequestOperationCompleted = AddressOf Me.OnFECompTotXRequestOperationCompleted
            End If
            ' The name string here must match the one in FECompTotXRequest, because both paths
            ' find the operation through it.
            Me.InvokeAsync("FECompTotXRequest", New Object() {Auth}, Me.FECompTotXRequestOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for FECompTotXRequestAsync. It is reached only through the cached
        ''' delegate in FECompTotXRequestOperationCompleted.
        ''' </summary>
        Private Sub OnFECompTotXRequestOperationCompleted(ByVal arg As Object)
            If (Not (Me.FECompTotXRequestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FECompTotXRequestCompleted(Me, New FECompTotXRequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the only operation without an Auth argument. The request body is the empty
        ''' FEDummy element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEDummy", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FEDummy() As DummyResponse
            ' New Object(-1) {} is a zero-length array, matching the empty parameter list.
            Dim results() As Object = Me.Invoke("FEDummy", New Object(-1) {})
            ' results(0) is read even though no arguments were sent, because the wrapped response
            ' still carries one return value. That value is cast to DummyResponse.
            Return CType(results(0),DummyResponse)
        End Function
        
        ''' <summary>
        ''' This overload has no arguments at all, so the only thing it forwards is a Nothing
        ''' userState.
        ''' </summary>
        Public Overloads Sub FEDummyAsync()
            Me.FEDummyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Like the other async starters, this returns before any network work finishes. The
        ''' outcome is reported only through FEDummyCompleted.
        ''' </summary>
        Public Overloads Sub FEDummyAsync(ByVal userState As Object)
            If (Me.FEDummyOperationCompleted Is Nothing) Then
                Me.FEDummyOperationCompleted = AddressOf Me.OnFEDummyOperationCompleted
            End If
            ' The same empty array is used here. A non-empty array would not match the method's
            ' parameters.
            Me.InvokeAsync("FEDummy", New Object(-1) {}, Me.FEDummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for FEDummyAsync. It wraps the base data in FEDummyCompletedEventArgs.
        ''' </summary>
        Private Sub OnFEDummyOperationCompleted(ByVal arg As Object)
            If (Not (Me.FEDummyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FEDummyCompleted(Me, New FEDummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' PtoVta and CbteTipo go as integer elements after Auth. The array on the next line must
        ''' keep that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FECompUltimoAutorizado", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FECompUltimoAutorizado(ByVal Auth As FEAuthRequest, ByVal PtoVta As Integer, ByVal CbteTipo As Integer) As FERecuperaLastCbteResponse
            ' PtoVta and CbteTipo are boxed into the Object array as Integer values, and the
            ' serializer writes them using the Integer types declared on this method.
            Dim results() As Object = Me.Invoke("FECompUltimoAutorizado", New Object() {Auth, PtoVta, CbteTipo})
            ' The return type is named FERecuperaLastCbteResponse, not after the operation. The
            ' name string above, not the return type, decides which operation is called.
            Return CType(results(0),FERecuperaLastCbteResponse)
        End Function
        
        ''' <summary>
        ''' Because Option Strict is Off, a caller may pass wider numeric types for PtoVta and
        ''' CbteTipo. They are narrowed to Integer at the call, before any request is built.
        ''' </summary>
        Public Overloads Sub FECompUltimoAutorizadoAsync(ByVal Auth As FEAuthRequest, ByVal PtoVta As Integer, ByVal CbteTipo As Integer)
            Me.FECompUltimoAutorizadoAsync(Auth, PtoVta, CbteTipo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Argument order Auth, PtoVta, CbteTipo matches the blocking method and the array below.
        ''' </summary>
        Public Overloads Sub FECompUltimoAutorizadoAsync(ByVal Auth As FEAuthRequest, ByVal PtoVta As Integer, ByVal CbteTipo As Integer, ByVal userState As Object)
            If (Me.FECompUltimoAutorizadoOperationCompleted Is Nothing) Then
                Me.FECompUltimoAutorizadoOperationCompleted = AddressOf Me.OnFECompUltimoAutorizadoOperationCompleted
            End If
            Me.InvokeAsync("FECompUltimoAutorizado", New Object() {Auth, PtoVta, CbteTipo}, Me.FECompUltimoAutorizadoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for FECompUltimoAutorizadoAsync.
        ''' </summary>
        Private Sub OnFECompUltimoAutorizadoOperationCompleted(ByVal arg As Object)
            If (Not (Me.FECompUltimoAutorizadoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FECompUltimoAutorizadoCompleted(Me, New FECompUltimoAutorizadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SOAPAction and the wrapper element both use the name FECompConsultar. The request
        ''' carries Auth followed by FeCompConsReq.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FECompConsultar", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FECompConsultar(ByVal Auth As FEAuthRequest, ByVal FeCompConsReq As FECompConsultaReq) As FECompConsultaResponse
            ' FeCompConsReq goes second in the array, matching its place in the signature and in
            ' the wrapped request element.
            Dim results() As Object = Me.Invoke("FECompConsultar", New Object() {Auth, FeCompConsReq})
            ' A Nothing result passes through unchanged, so callers must check it before reading
            ' the FECompConsultaResponse.
            Return CType(results(0),FECompConsultaResponse)
        End Function
        
        Public Overloads Sub FECompConsultarAsync(ByVal Auth As FEAuthRequest, ByVal FeCompConsReq As FECompConsultaReq)
            Me.FECompConsultarAsync(Auth, FeCompConsReq, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-callback pattern. The state value lets the caller match this completion to its
        ''' request, or cancel it through CancelAsync.
        ''' </summary>
        Public Overloads Sub FECompConsultarAsync(ByVal Auth As FEAuthRequest, ByVal FeCompConsReq As FECompConsultaReq, ByVal userState As Object)
            If (Me.FECompConsultarOperationCompleted Is Nothing) Then
                Me.FECompConsultarOperationCompleted = AddressOf Me.OnFECompConsultarOperationCompleted
            End If
            Me.InvokeAsync("FECompConsultar", New Object() {Auth, FeCompConsReq}, Me.FECompConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for FECompConsultarAsync.
        ''' </summary>
        Private Sub OnFECompConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.FECompConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FECompConsultarCompleted(Me, New FECompConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The FECAEARequest goes under the element name FeCAEARegInfReq, taken from the parameter
        ''' name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FECAEARegInformativo", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FECAEARegInformativo(ByVal Auth As FEAuthRequest, ByVal FeCAEARegInfReq As FECAEARequest) As FECAEAResponse
            ' Auth comes first and FeCAEARegInfReq second, in the order the element names are
            ' written.
            Dim results() As Object = Me.Invoke("FECAEARegInformativo", New Object() {Auth, FeCAEARegInfReq})
            ' The result is cast to FECAEAResponse, a different type from the FECAEAGetResponse of
            ' FECAEASolicitar and FECAEAConsultar.
            Return CType(results(0),FECAEAResponse)
        End Function
        
        ''' <summary>
        ''' Shorter overload. It forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub FECAEARegInformativoAsync(ByVal Auth As FEAuthRequest, ByVal FeCAEARegInfReq As FECAEARequest)
            Me.FECAEARegInformativoAsync(Auth, FeCAEARegInfReq, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily caches the callback for FECAEARegInformativo, then starts the call.
        ''' </summary>
        Public Overloads Sub FECAEARegInformativoAsync(ByVal Auth As FEAuthRequest, ByVal FeCAEARegInfReq As FECAEARequest, ByVal userState As Object)
            If (Me.FECAEARegInformativoOperationCompleted Is Nothing) Then
                Me.FECAEARegInformativoOperationCompleted = AddressOf Me.OnFECAEARegInformativoOperationCompleted
            End If
            Me.InvokeAsync("FECAEARegInformativo", New Object() {Auth, FeCAEARegInfReq}, Me.FECAEARegInformativoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for FECAEARegInformativoAsync.
        ''' </summary>
        Private Sub OnFECAEARegInformativoOperationCompleted(ByVal arg As Object)
            If (Not (Me.FECAEARegInformativoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FECAEARegInformativoCompleted(Me, New FECAEARegInformativoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Periodo is an Integer and Orden is a Short. Changing either type changes the schema type
        ''' written for that element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FECAEASolicitar", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FECAEASolicitar(ByVal Auth As FEAuthRequest, ByVal Periodo As Integer, ByVal Orden As Short) As FECAEAGetResponse
            ' Orden is boxed as a Short, so the array element keeps that type when it is
            ' serialized.
            Dim results() As Object = Me.Invoke("FECAEASolicitar", New Object() {Auth, Periodo, Orden})
            ' The same response type is returned by FECAEAConsultar. The operation name above is
            ' what tells the two apart.
            Return CType(results(0),FECAEAGetResponse)
        End Function
        
        ''' <summary>
        ''' With Option Strict Off, a caller may pass an Integer for Orden. It is narrowed at the
        ''' call, and a value outside the Short range of -32768 to 32767 raises OverflowException
        ''' before any request is built when integer overflow checks are on.
        ''' </summary>
        Public Overloads Sub FECAEASolicitarAsync(ByVal Auth As FEAuthRequest, ByVal Periodo As Integer, ByVal Orden As Short)
            Me.FECAEASolicitarAsync(Auth, Periodo, Orden, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-callback pattern as the other async starters.
        ''' </summary>
        Public Overloads Sub FECAEASolicitarAsync(ByVal Auth As FEAuthRequest, ByVal Periodo As Integer, ByVal Orden As Short, ByVal userState As Object)
            If (Me.FECAEASolicitarOperationCompleted Is Nothing) Then
                Me.FECAEASolicitarOperationCompleted = AddressOf Me.OnFECAEASolicitarOperationCompleted
            End If
            Me.InvokeAsync("FECAEASolicitar", New Object() {Auth, Periodo, Orden}, Me.FECAEASolicitarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for FECAEASolicitarAsync. It wraps the base data in
        ''' FECAEASolicitarCompletedEventArgs.
        ''' </summary>
        Private Sub OnFECAEASolicitarOperationCompleted(ByVal arg As Object)
            If (Not (Me.FECAEASolicitarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FECAEASolicitarCompleted(Me, New FECAEASolicitarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here CAEA comes before PtoVta, while FECAEASinMovimientoInformar takes PtoVta before
        ''' CAEA. Each argument array follows its own signature, so copying one array into the other
        ''' call swaps the elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FECAEASinMovimientoConsultar", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FECAEASinMovimientoConsultar(ByVal Auth As FEAuthRequest, ByVal CAEA As String, ByVal PtoVta As Integer) As FECAEASinMovConsResponse
            ' Auth, CAEA, PtoVta in that order, matching this signature. CAEA is a String and
            ' PtoVta an Integer, so swapping them here would not compile under the declared types
            ' only if the boxed values were checked; the serializer expects each slot's declared
            ' type.
            Dim results() As Object = Me.Invoke("FECAEASinMovimientoConsultar", New Object() {Auth, CAEA, PtoVta})
            ' The result type FECAEASinMovConsResponse differs from the FECAEASinMovResponse of
            ' the Informar operation.
            Return CType(results(0),FECAEASinMovConsResponse)
        End Function
        
        ''' <summary>
        ''' Shorter overload. It forwards with a Nothing userState and keeps the CAEA-then-PtoVta
        ''' order.
        ''' </summary>
        Public Overloads Sub FECAEASinMovimientoConsultarAsync(ByVal Auth As FEAuthRequest, ByVal CAEA As String, ByVal PtoVta As Integer)
            Me.FECAEASinMovimientoConsultarAsync(Auth, CAEA, PtoVta, Nothing)
        End Sub
        
        ''' <summary>
        ''' The array below repeats the CAEA-then-PtoVta order of the blocking method.
        ''' </summary>
        Public Overloads Sub FECAEASinMovimientoConsultarAsync(ByVal Auth As FEAuthRequest, ByVal CAEA As String, ByVal PtoVta As Integer, ByVal userState As Object)
            If (Me.FECAEASinMovimientoConsultarOperationCompleted Is Nothing) Then
                Me.FECAEASinMovimientoConsultarOperationCompleted = AddressOf Me.OnFECAEASinMovimientoConsultarOperationCompleted
            End If
            Me.InvokeAsync("FECAEASinMovimientoConsultar", New Object() {Auth, CAEA, PtoVta}, Me.FECAEASinMovimientoConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for FECAEASinMovimientoConsultarAsync.
        ''' </summary>
        Private Sub OnFECAEASinMovimientoConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.FECAEASinMovimientoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FECAEASinMovimientoConsultarCompleted(Me, New FECAEASinMovimientoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' PtoVta comes first here, the reverse of FECAEASinMovimientoConsultar. The array on the
        ''' next line keeps this order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FECAEASinMovimientoInformar", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FECAEASinMovimientoInformar(ByVal Auth As FEAuthRequest, ByVal PtoVta As Integer, ByVal CAEA As String) As FECAEASinMovResponse
            ' Auth, PtoVta, CAEA in that order, the reverse of the Consultar variant for the last
            ' two slots.
            Dim results() As Object = Me.Invoke("FECAEASinMovimientoInformar", New Object() {Auth, PtoVta, CAEA})
            ' The return value is cast to FECAEASinMovResponse. Nothing passes through unchanged.
            Return CType(results(0),FECAEASinMovResponse)
        End Function
        
        ''' <summary>
        ''' Shorter overload. It forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub FECAEASinMovimientoInformarAsync(ByVal Auth As FEAuthRequest, ByVal PtoVta As Integer, ByVal CAEA As String)
            Me.FECAEASinMovimientoInformarAsync(Auth, PtoVta, CAEA, Nothing)
        End Sub
        
        ''' <summary>
        ''' The array below must keep PtoVta before CAEA to match this signature.
        ''' </summary>
        Public Overloads Sub FECAEASinMovimientoInformarAsync(ByVal Auth As FEAuthRequest, ByVal PtoVta As Integer, ByVal CAEA As String, ByVal userState As Object)
            If (Me.FECAEASinMovimientoInformarOperationCompleted Is Nothing) Then
                Me.FECAEASinMovimientoInformarOperationCompleted = AddressOf Me.OnFECAEASinMovimientoInformarOperationCompleted
            End If
            Me.InvokeAsync("FECAEASinMovimientoInformar", New Object() {Auth, PtoVta, CAEA}, Me.FECAEASinMovimientoInformarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for FECAEASinMovimientoInformarAsync.
        ''' </summary>
        Private Sub OnFECAEASinMovimientoInformarOperationCompleted(ByVal arg As Object)
            If (Not (Me.FECAEASinMovimientoInformarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FECAEASinMovimientoInformarCompleted(Me, New FECAEASinMovimientoInformarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same parameters and return type as FECAEASolicitar, but a different
        ''' operation name and SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FECAEAConsultar", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FECAEAConsultar(ByVal Auth As FEAuthRequest, ByVal Periodo As Integer, ByVal Orden As Short) As FECAEAGetResponse
            ' The arguments are the same as in FECAEASolicitar. Only this name string and the
            ' SOAPAction differ, so code copied between the two must change both.
            Dim results() As Object = Me.Invoke("FECAEAConsultar", New Object() {Auth, Periodo, Orden})
            Return CType(results(0),FECAEAGetResponse)
        End Function
        
        ''' <summary>
        ''' Shorter overload. It forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub FECAEAConsultarAsync(ByVal Auth As FEAuthRequest, ByVal Periodo As Integer, ByVal Orden As Short)
            Me.FECAEAConsultarAsync(Auth, Periodo, Orden, Nothing)
        End Sub
        
        ''' <summary>
        ''' Argument order Auth, Periodo, Orden, the same as in FECAEASolicitarAsync.
        ''' </summary>
        Public Overloads Sub FECAEAConsultarAsync(ByVal Auth As FEAuthRequest, ByVal Periodo As Integer, ByVal Orden As Short, ByVal userState As Object)
            If (Me.FECAEAConsultarOperationCompleted Is Nothing) Then
                Me.FECAEAConsultarOperationCompleted = AddressOf Me.OnFECAEAConsultarOperationCompleted
            End If
            Me.InvokeAsync("FECAEAConsultar", New Object() {Auth, Periodo, Orden}, Me.FECAEAConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for FECAEAConsultarAsync. It raises FECAEAConsultarCompleted, never
        ''' FECAEASolicitarCompleted.
        ''' </summary>
        Private Sub OnFECAEAConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.FECAEAConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FECAEAConsultarCompleted(Me, New FECAEAConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' MonId and FchCotiz are sent as strings exactly as given. This method does no formatting
        ''' or validation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEParamGetCotizacion", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FEParamGetCotizacion(ByVal Auth As FEAuthRequest, ByVal MonId As String, ByVal FchCotiz As String) As FECotizacionResponse
            ' MonId comes before FchCotiz in both the signature and the array. Both are String, so
            ' swapping them in the array would still compile but would send each value under the
            ' other element name.
            Dim results() As Object = Me.Invoke("FEParamGetCotizacion", New Object() {Auth, MonId, FchCotiz})
            ' Cast to FECotizacionResponse. A Nothing result is returned as Nothing.
            Return CType(results(0),FECotizacionResponse)
        End Function
        
        ''' <summary>
        ''' Shorter overload. It forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub FEParamGetCotizacionAsync(ByVal Auth As FEAuthRequest, ByVal MonId As String, ByVal FchCotiz As String)
            Me.FEParamGetCotizacionAsync(Auth, MonId, FchCotiz, Nothing)
        End Sub
        
        ''' <summary>
        ''' The array below must keep MonId before FchCotiz, as the blocking method does.
        ''' </summary>
        Public Overloads Sub FEParamGetCotizacionAsync(ByVal Auth As FEAuthRequest, ByVal MonId As String, ByVal FchCotiz As String, ByVal userState As Object)
            If (Me.FEParamGetCotizacionOperationCompleted Is Nothing) Then
                Me.FEParamGetCotizacionOperationCompleted = AddressOf Me.OnFEParamGetCotizacionOperationCompleted
            End If
            Me.InvokeAsync("FEParamGetCotizacion", New Object() {Auth, MonId, FchCotiz}, Me.FEParamGetCotizacionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for FEParamGetCotizacionAsync.
        ''' </summary>
        Private Sub OnFEParamGetCotizacionOperationCompleted(ByVal arg As Object)
            If (Not (Me.FEParamGetCotizacionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FEParamGetCotizacionCompleted(Me, New FEParamGetCotizacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like the other single-argument lookups below, this sends only Auth and returns the
        ''' deserialized response, or Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEParamGetTiposTributos", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FEParamGetTiposTributos(ByVal Auth As FEAuthRequest) As FETributoResponse
            ' The one-element array carries only Auth.
            Dim results() As Object = Me.Invoke("FEParamGetTiposTributos", New Object() {Auth})
            Return CType(results(0),FETributoResponse)
        End Function
        
        ''' <summary>
        ''' Shorter overload. It forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub FEParamGetTiposTributosAsync(ByVal Auth As FEAuthRequest)
            Me.FEParamGetTiposTributosAsync(Auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily caches the callback, then starts the Auth-only call.
        ''' </summary>
        Public Overloads Sub FEParamGetTiposTributosAsync(ByVal Auth As FEAuthRequest, ByVal userState As Object)
            If (Me.FEParamGetTiposTributosOperationCompleted Is Nothing) Then
                Me.FEParamGetTiposTributosOperationCompleted = AddressOf Me.OnFEParamGetTiposTributosOperationCompleted
            End If
            Me.InvokeAsync("FEParamGetTiposTributos", New Object() {Auth}, Me.FEParamGetTiposTributosOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for FEParamGetTiposTributosAsync.
        ''' </summary>
        Private Sub OnFEParamGetTiposTributosOperationCompleted(ByVal arg As Object)
            If (Not (Me.FEParamGetTiposTributosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FEParamGetTiposTributosCompleted(Me, New FEParamGetTiposTributosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAPAction and wrapper element are both named FEParamGetTiposMonedas. The request
        ''' sends Auth only.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEParamGetTiposMonedas", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FEParamGetTiposMonedas(ByVal Auth As FEAuthRequest) As MonedaResponse
            Dim results() As Object = Me.Invoke("FEParamGetTiposMonedas", New Object() {Auth})
            ' The result is cast to MonedaResponse, a type name without the FE prefix that most
            ' other results here use.
            Return CType(results(0),MonedaResponse)
        End Function
        
        Public Overloads Sub FEParamGetTiposMonedasAsync(ByVal Auth As FEAuthRequest)
            Me.FEParamGetTiposMonedasAsync(Auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-callback pattern as the other Auth-only lookups.
        ''' </summary>
        Public Overloads Sub FEParamGetTiposMonedasAsync(ByVal Auth As FEAuthRequest, ByVal userState As Object)
            If (Me.FEParamGetTiposMonedasOperationCompleted Is Nothing) Then
                Me.FEParamGetTiposMonedasOperationCompleted = AddressOf Me.OnFEParamGetTiposMonedasOperationCompleted
            End If
            Me.InvokeAsync("FEParamGetTiposMonedas", New Object() {Auth}, Me.FEParamGetTiposMonedasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for FEParamGetTiposMonedasAsync.
        ''' </summary>
        Private Sub OnFEParamGetTiposMonedasOperationCompleted(ByVal arg As Object)
            If (Not (Me.FEParamGetTiposMonedasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FEParamGetTiposMonedasCompleted(Me, New FEParamGetTiposMonedasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Auth-only lookup returning IvaTipoResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEParamGetTiposIva", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FEParamGetTiposIva(ByVal Auth As FEAuthRequest) As IvaTipoResponse
            Dim results() As Object = Me.Invoke("FEParamGetTiposIva", New Object() {Auth})
            Return CType(results(0),IvaTipoResponse)
        End Function
        
        Public Overloads Sub FEParamGetTiposIvaAsync(ByVal Auth As FEAuthRequest)
            Me.FEParamGetTiposIvaAsync(Auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily caches the callback, then starts the call with the caller's state.
        ''' </summary>
        Public Overloads Sub FEParamGetTiposIvaAsync(ByVal Auth As FEAuthRequest, ByVal userState As Object)
            If (Me.FEParamGetTiposIvaOperationCompleted Is Nothing) Then
                Me.FEParamGetTiposIvaOperationCompleted = AddressOf Me.OnFEParamGetTiposIvaOperationCompleted
            End If
            Me.InvokeAsync("FEParamGetTiposIva", New Object() {Auth}, Me.FEParamGetTiposIvaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for FEParamGetTiposIvaAsync.
        ''' </summary>
        Private Sub OnFEParamGetTiposIvaOperationCompleted(ByVal arg As Object)
            If (Not (Me.FEParamGetTiposIvaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FEParamGetTiposIvaCompleted(Me, New FEParamGetTiposIvaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Auth-only lookup returning OpcionalTipoResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEParamGetTiposOpcional", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FEParamGetTiposOpcional(ByVal Auth As FEAuthRequest) As OpcionalTipoResponse
            Dim results() As Object = Me.Invoke("FEParamGetTiposOpcional", New Object() {Auth})
            Return CType(results(0),OpcionalTipoResponse)
        End Function
        
        Public Overloads Sub FEParamGetTiposOpcionalAsync(ByVal Auth As FEAuthRequest)
            Me.FEParamGetTiposOpcionalAsync(Auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily caches the callback, then starts the call.
        ''' </summary>
        Public Overloads Sub FEParamGetTiposOpcionalAsync(ByVal Auth As FEAuthRequest, ByVal userState As Object)
            If (Me.FEParamGetTiposOpcionalOperationCompleted Is Nothing) Then
                Me.FEParamGetTiposOpcionalOperationCompleted = AddressOf Me.OnFEParamGetTiposOpcionalOperationCompleted
            End If
            Me.InvokeAsync("FEParamGetTiposOpcional", New Object() {Auth}, Me.FEParamGetTiposOpcionalOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for FEParamGetTiposOpcionalAsync.
        ''' </summary>
        Private Sub OnFEParamGetTiposOpcionalOperationCompleted(ByVal arg As Object)
            If (Not (Me.FEParamGetTiposOpcionalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FEParamGetTiposOpcionalCompleted(Me, New FEParamGetTiposOpcionalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Auth-only lookup returning ConceptoTipoResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEParamGetTiposConcepto", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FEParamGetTiposConcepto(ByVal Auth As FEAuthRequest) As ConceptoTipoResponse
            Dim results() As Object = Me.Invoke("FEParamGetTiposConcepto", New Object() {Auth})
            Return CType(results(0),ConceptoTipoResponse)
        End Function
        
        Public Overloads Sub FEParamGetTiposConceptoAsync(ByVal Auth As FEAuthRequest)
            Me.FEParamGetTiposConceptoAsync(Auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily caches the callback, then starts the call.
        ''' </summary>
        Public Overloads Sub FEParamGetTiposConceptoAsync(ByVal Auth As FEAuthRequest, ByVal userState As Object)
            If (Me.FEParamGetTiposConceptoOperationCompleted Is Nothing) Then
                Me.FEParamGetTiposConceptoOperationCompleted = AddressOf Me.OnFEParamGetTiposConceptoOperationCompleted
            End If
            Me.InvokeAsync("FEParamGetTiposConcepto", New Object() {Auth}, Me.FEParamGetTiposConceptoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for FEParamGetTiposConceptoAsync.
        ''' </summary>
        Private Sub OnFEParamGetTiposConceptoOperationCompleted(ByVal arg As Object)
            If (Not (Me.FEParamGetTiposConceptoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FEParamGetTiposConceptoCompleted(Me, New FEParamGetTiposConceptoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Auth-only lookup. The operation name uses PtosVenta while the result type is
        ''' FEPtoVentaResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEParamGetPtosVenta", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FEParamGetPtosVenta(ByVal Auth As FEAuthRequest) As FEPtoVentaResponse
            Dim results() As Object = Me.Invoke("FEParamGetPtosVenta", New Object() {Auth})
            Return CType(results(0),FEPtoVentaResponse)
        End Function
        
        Public Overloads Sub FEParamGetPtosVentaAsync(ByVal Auth As FEAuthRequest)
            Me.FEParamGetPtosVentaAsync(Auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily caches the callback, then starts the call.
        ''' </summary>
        Public Overloads Sub FEParamGetPtosVentaAsync(ByVal Auth As FEAuthRequest, ByVal userState As Object)
            If (Me.FEParamGetPtosVentaOperationCompleted Is Nothing) Then
                Me.FEParamGetPtosVentaOperationCompleted = AddressOf Me.OnFEParamGetPtosVentaOperationCompleted
            End If
            Me.InvokeAsync("FEParamGetPtosVenta", New Object() {Auth}, Me.FEParamGetPtosVentaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for FEParamGetPtosVentaAsync.
        ''' </summary>
        Private Sub OnFEParamGetPtosVentaOperationCompleted(ByVal arg As Object)
            If (Not (Me.FEParamGetPtosVentaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FEParamGetPtosVentaCompleted(Me, New FEParamGetPtosVentaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Auth-only lookup returning CbteTipoResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEParamGetTiposCbte", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FEParamGetTiposCbte(ByVal Auth As FEAuthRequest) As CbteTipoResponse
            Dim results() As Object = Me.Invoke("FEParamGetTiposCbte", New Object() {Auth})
            Return CType(results(0),CbteTipoResponse)
        End Function
        
        Public Overloads Sub FEParamGetTiposCbteAsync(ByVal Auth As FEAuthRequest)
            Me.FEParamGetTiposCbteAsync(Auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily caches the callback, then starts the call.
        ''' </summary>
        Public Overloads Sub FEParamGetTiposCbteAsync(ByVal Auth As FEAuthRequest, ByVal userState As Object)
            If (Me.FEParamGetTiposCbteOperationCompleted Is Nothing) Then
                Me.FEParamGetTiposCbteOperationCompleted = AddressOf Me.OnFEParamGetTiposCbteOperationCompleted
            End If
            Me.InvokeAsync("FEParamGetTiposCbte", New Object() {Auth}, Me.FEParamGetTiposCbteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for FEParamGetTiposCbteAsync.
        ''' </summary>
        Private Sub OnFEParamGetTiposCbteOperationCompleted(ByVal arg As Object)
            If (Not (Me.FEParamGetTiposCbteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FEParamGetTiposCbteCompleted(Me, New FEParamGetTiposCbteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ClaseCmp is sent as a string element named after the parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEParamGetCondicionIvaReceptor", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FEParamGetCondicionIvaReceptor(ByVal Auth As FEAuthRequest, ByVal ClaseCmp As String) As CondicionIvaReceptorResponse
            ' ClaseCmp is the second array element, matching the second parameter. Nothing here
            ' checks its content before sending.
            Dim results() As Object = Me.Invoke("FEParamGetCondicionIvaReceptor", New Object() {Auth, ClaseCmp})
            ' Cast to CondicionIvaReceptorResponse. A Nothing result passes through unchanged.
            Return CType(results(0),CondicionIvaReceptorResponse)
        End Function
        
        ''' <summary>
        ''' Shorter overload. It forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub FEParamGetCondicionIvaReceptorAsync(ByVal Auth As FEAuthRequest, ByVal ClaseCmp As String)
            Me.FEParamGetCondicionIvaReceptorAsync(Auth, ClaseCmp, Nothing)
        End Sub
        
        ''' <summary>
        ''' Argument order Auth then ClaseCmp, matching the blocking method.
        ''' </summary>
        Public Overloads Sub FEParamGetCondicionIvaReceptorAsync(ByVal Auth As FEAuthRequest, ByVal ClaseCmp As String, ByVal userState As Object)
            If (Me.FEParamGetCondicionIvaReceptorOperationCompleted Is Nothing) Then
                Me.FEParamGetCondicionIvaReceptorOperationCompleted = AddressOf Me.OnFEParamGetCondicionIvaReceptorOperationCompleted
            End If
            Me.InvokeAsync("FEParamGetCondicionIvaReceptor", New Object() {Auth, ClaseCmp}, Me.FEParamGetCondicionIvaReceptorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for FEParamGetCondicionIvaReceptorAsync.
        ''' </summary>
        Private Sub OnFEParamGetCondicionIvaReceptorOperationCompleted(ByVal arg As Object)
            If (Not (Me.FEParamGetCondicionIvaReceptorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FEParamGetCondicionIvaReceptorCompleted(Me, New FEParamGetCondicionIvaReceptorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Auth-only lookup returning DocTipoResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEParamGetTiposDoc", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FEParamGetTiposDoc(ByVal Auth As FEAuthRequest) As DocTipoResponse
            Dim results() As Object = Me.Invoke("FEParamGetTiposDoc", New Object() {Auth})
            Return CType(results(0),DocTipoResponse)
        End Function
        
        Public Overloads Sub FEParamGetTiposDocAsync(ByVal Auth As FEAuthRequest)
            Me.FEParamGetTiposDocAsync(Auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily caches the callback, then starts the call.
        ''' </summary>
        Public Overloads Sub FEParamGetTiposDocAsync(ByVal Auth As FEAuthRequest, ByVal userState As Object)
            If (Me.FEParamGetTiposDocOperationCompleted Is Nothing) Then
                Me.FEParamGetTiposDocOperationCompleted = AddressOf Me.OnFEParamGetTiposDocOperationCompleted
            End If
            Me.InvokeAsync("FEParamGetTiposDoc", New Object() {Auth}, Me.FEParamGetTiposDocOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for FEParamGetTiposDocAsync.
        ''' </summary>
        Private Sub OnFEParamGetTiposDocOperationCompleted(ByVal arg As Object)
            If (Not (Me.FEParamGetTiposDocCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FEParamGetTiposDocCompleted(Me, New FEParamGetTiposDocCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Auth-only lookup returning FEPaisResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEParamGetTiposPaises", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FEParamGetTiposPaises(ByVal Auth As FEAuthRequest) As FEPaisResponse
            Dim results() As Object = Me.Invoke("FEParamGetTiposPaises", New Object() {Auth})
            Return CType(results(0),FEPaisResponse)
        End Function
        
        Public Overloads Sub FEParamGetTiposPaisesAsync(ByVal Auth As FEAuthRequest)
            Me.FEParamGetTiposPaisesAsync(Auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily caches the callback, then starts the call.
        ''' </summary>
        Public Overloads Sub FEParamGetTiposPaisesAsync(ByVal Auth As FEAuthRequest, ByVal userState As Object)
            If (Me.FEParamGetTiposPaisesOperationCompleted Is Nothing) Then
                Me.FEParamGetTiposPaisesOperationCompleted = AddressOf Me.OnFEParamGetTiposPaisesOperationCompleted
            End If
            Me.InvokeAsync("FEParamGetTiposPaises", New Object() {Auth}, Me.FEParamGetTiposPaisesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for FEParamGetTiposPaisesAsync.
        ''' </summary>
        Private Sub OnFEParamGetTiposPaisesOperationCompleted(ByVal arg As Object)
            If (Not (Me.FEParamGetTiposPaisesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FEParamGetTiposPaisesCompleted(Me, New FEParamGetTiposPaisesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Auth-only lookup returning FEActividadesResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEParamGetActividades", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FEParamGetActividades(ByVal Auth As FEAuthRequest) As FEActividadesResponse
            Dim results() As Object = Me.Invoke("FEParamGetActividades", New Object() {Auth})
            Return CType(results(0),FEActividadesResponse)
        End Function
        
        ''' <summary>
        ''' Shorter overload. It forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub FEParamGetActividadesAsync(ByVal Auth As FEAuthRequest)
            Me.FEParamGetActividadesAsync(Auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily caches the callback, then starts the call.
        ''' </summary>
        Public Overloads Sub FEParamGetActividadesAsync(ByVal Auth As FEAuthRequest, ByVal userState As Object)
            If (Me.FEParamGetActividadesOperationCompleted Is Nothing) Then
                Me.FEParamGetActividadesOperationCompleted = AddressOf Me.OnFEParamGetActividadesOperationCompleted
            End If
            Me.InvokeAsync("FEParamGetActividades", New Object() {Auth}, Me.FEParamGetActividadesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for FEParamGetActividadesAsync. It follows the same dispatch pattern as
        ''' every other On…OperationCompleted method here.
        ''' </summary>
        Private Sub OnFEParamGetActividadesOperationCompleted(ByVal arg As Object)
            If (Not (Me.FEParamGetActividadesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FEParamGetActividadesCompleted(Me, New FEParamGetActividadesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base CancelAsync is protected, and this makes it public. It only acts on a pending
        ''' call started with the same userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' A cancelled call still completes through its On…OperationCompleted method, so
            ' handlers see it with Cancelled set rather than getting no event.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' The constructor and the Url setter both use this to decide whether an endpoint counts as
        ''' local. The answer is True only when the host name equals localhost, ignoring case, and
        ''' the effective port is 1024 or more. For example, localhost:8080 gives True, localhost
        ''' with no port gives False because the port is 80, and a loopback IP literal gives False
        ''' because only the name is compared.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or String.Empty returns False before any Uri is built.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Returning before the Uri is built keeps an unset URL from throwing. The
                ' constructor and the Url setter treat it as non-local.
                Return false
            End If
            ' A relative or malformed URL throws UriFormatException here instead of returning
            ' False.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is the effective port. A URL with no explicit port reports the scheme default,
            ' 80 or 443, which is below 1024.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Both conditions must hold. A high port on any other host, or localhost on a port
                ' below 1024, falls through to False.
                Return true
            End If
            ' Every non-matching but well-formed URL ends here, including remote hosts on the
            ' scheme default ports.
            Return false
        End Function
    End Class
    
End Namespace
