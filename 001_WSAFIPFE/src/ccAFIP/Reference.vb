' Calls a remote SOAP service through one client class and carries its data in plain
' XML-serializable classes. The client class has six operations, each with a blocking form and an
' event-based asynchronous form. Each call takes a CmpAuthRequest, and ComprobanteConstatar also
' takes a CmpDatos. The base protocol class serializes them into a document-literal, wrapped
' request and casts the first result to the typed response class. Asynchronous calls go through
' InvokeAsync with a cached per-operation callback, which raises the matching Completed event. The
' constructor and the shadowed Url and UseDefaultCredentials properties share one flag that
' decides whether default credentials are dropped when the URL moves off localhost.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ccAFIP
    
    ''' <summary>
    ''' The binding name and namespace here must agree with the namespaces in each method's
    ''' SoapDocumentMethod attribute, because the base class uses both to build and match the SOAP
    ''' envelope.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has its own completion delegate. Each one stays Nothing until the first
        ''' asynchronous call of that operation creates it, and later calls reuse it, so each
        ''' completion is routed to the handler that raises that operation's event.
        ''' </summary>
        Private ComprobantesModalidadConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ComprobantesTipoConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DocumentosTipoConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OpcionalesTipoConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ComprobanteConstatarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ComprobanteDummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds False only when the constructor found a localhost URL and turned default
        ''' credentials on by itself. It becomes True when the constructor finds a non-local URL or
        ''' when any caller assigns UseDefaultCredentials, and from then on Url changes leave the
        ''' credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the endpoint and the default-credential policy before any call can be made, so
        ''' every instance starts in a consistent state.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings. This assignment runs the shadowed Url
            ' setter, but the base URL is still Nothing at this point, so the credential check in
            ' the setter does nothing here.
            Me.Url = My.MySettings.Default.WSAFIPFE_ccAFIP_Service
            ' Example: a settings URL with localhost on port 8080 passes the check, so default
            ' credentials are switched on and the flag stays False. A URL on another host, or on
            ' port 443, fails the check, so the flag is set True and credentials keep the base
            ' default.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows only takes effect through a reference typed as Service. Code that sets Url
        ''' through a SoapHttpClientProtocol reference reaches the base property directly and skips
        ''' the credential reset below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old URL is local, the credentials were
                ' turned on automatically rather than by the caller, and the new URL is not local.
                ' Example: moving from localhost on port 8080 to a remote host drops default
                ' credentials, while a move from remote to localhost does not turn them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes to MyBase directly rather than Me.UseDefaultCredentials, so the
                    ' flag stays False; going through the shadowed setter would mark the change as
                    ' explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new URL is stored only after the check, because the check reads the previous
                ' value from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like Url, this is shadowed, so the flag is only updated when the property is set through
        ''' a Service-typed reference.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once a caller chooses a value, later Url changes will not override it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event fires only after the matching asynchronous call completes and only if a
        ''' handler is attached. The handler receives the typed result, the error, the cancel state
        ''' and the caller's userState.
        ''' </summary>
        Public Event ComprobantesModalidadConsultarCompleted As ComprobantesModalidadConsultarCompletedEventHandler
        
        Public Event ComprobantesTipoConsultarCompleted As ComprobantesTipoConsultarCompletedEventHandler
        
        Public Event DocumentosTipoConsultarCompleted As DocumentosTipoConsultarCompletedEventHandler
        
        Public Event OpcionalesTipoConsultarCompleted As OpcionalesTipoConsultarCompletedEventHandler
        
        Public Event ComprobanteConstatarCompleted As ComprobanteConstatarCompletedEventHandler
        
        Public Event ComprobanteDummyCompleted As ComprobanteDummyCompletedEventHandler
        
        ''' <summary>
        ''' The attribute fixes the SOAPAction and the request and response namespaces, and it
        ''' selects literal, wrapped encoding. The parameters therefore become child elements of a
        ''' wrapper named after the operation, and the parameter name Auth is part of the wire
        ''' format.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://servicios1.afip.gob.ar/wscdc/ComprobantesModalidadConsultar", RequestNamespace:="http://servicios1.afip.gob.ar/wscdc/", ResponseNamespace:="http://servicios1.afip.gob.ar/wscdc/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ComprobantesModalidadConsultar(ByVal Auth As CmpAuthRequest) As FacModTipoResponse
            ' Invoke looks up this method's serialization metadata by the name string, so the
            ' string must match the method name exactly. A SOAP fault or transport failure
            ' surfaces as an exception here rather than as a returned value.
            Dim results() As Object = Me.Invoke("ComprobantesModalidadConsultar", New Object() {Auth})
            ' The response has one return part, so results(0) holds the deserialized response
            ' object.
            Return CType(results(0),FacModTipoResponse)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, which leaves the caller no distinct key for CancelAsync on
        ''' this call.
        ''' </summary>
        Public Overloads Sub ComprobantesModalidadConsultarAsync(ByVal Auth As CmpAuthRequest)
            Me.ComprobantesModalidadConsultarAsync(Auth, Nothing)
        End Sub
        
        Public Overloads Sub ComprobantesModalidadConsultarAsync(ByVal Auth As CmpAuthRequest, ByVal userState As Object)
            ' The delegate is created on first use and then reused for every later call of this
            ' operation.
            If (Me.ComprobantesModalidadConsultarOperationCompleted Is Nothing) Then
                Me.ComprobantesModalidadConsultarOperationCompleted = AddressOf Me.OnComprobantesModalidadConsultarOperationCompleted
            End If
            ' userState travels with the call and is handed back in the completion event. It is
            ' also the key CancelAsync uses to find this pending call.
            Me.InvokeAsync("ComprobantesModalidadConsultar", New Object() {Auth}, Me.ComprobantesModalidadConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the base class reports completion. arg is the InvokeCompletedEventArgs the
        ''' base class produced, posted through the synchronization context captured when
        ''' InvokeAsync was called.
        ''' </summary>
        Private Sub OnComprobantesModalidadConsultarOperationCompleted(ByVal arg As Object)
            ' ComprobantesModalidadConsultarCompletedEvent is the hidden delegate field Visual
            ' Basic creates for the event. It is Nothing when no handler is attached, so no result
            ' wrapper is built in that case.
            If (Not (Me.ComprobantesModalidadConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array, Error, Cancelled flag and userState are wrapped unchanged
                ' into the operation-specific argument type.
                RaiseEvent ComprobantesModalidadConsultarCompleted(Me, New ComprobantesModalidadConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same encoding rules as the other operations. Only the action name and the response type
        ''' CbteTipoResponse differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://servicios1.afip.gob.ar/wscdc/ComprobantesTipoConsultar", RequestNamespace:="http://servicios1.afip.gob.ar/wscdc/", ResponseNamespace:="http://servicios1.afip.gob.ar/wscdc/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ComprobantesTipoConsultar(ByVal Auth As CmpAuthRequest) As CbteTipoResponse
            ' The name string must match this method so that Invoke finds the right metadata and
            ' the right response type.
            Dim results() As Object = Me.Invoke("ComprobantesTipoConsultar", New Object() {Auth})
            Return CType(results(0),CbteTipoResponse)
        End Function
        
        Public Overloads Sub ComprobantesTipoConsultarAsync(ByVal Auth As CmpAuthRequest)
            Me.ComprobantesTipoConsultarAsync(Auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy-delegate pattern; this operation's delegate is separate from the
        ''' others, so their completions cannot cross.
        ''' </summary>
        Public Overloads Sub ComprobantesTipoConsultarAsync(ByVal Auth As CmpAuthRequest, ByVal userState As Object)
            If (Me.ComprobantesTipoConsultarOperationCompleted Is Nothing) Then
                Me.ComprobantesTipoConsultarOperationCompleted = AddressOf Me.OnComprobantesTipoConsultarOperationCompleted
            End If
            Me.InvokeAsync("ComprobantesTipoConsultar", New Object() {Auth}, Me.ComprobantesTipoConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnComprobantesTipoConsultarOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when nothing is subscribed to
            ' ComprobantesTipoConsultarCompleted.
            If (Not (Me.ComprobantesTipoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ComprobantesTipoConsultarCompleted(Me, New ComprobantesTipoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped, literal encoding; the response is deserialized as DocTipoResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://servicios1.afip.gob.ar/wscdc/DocumentosTipoConsultar", RequestNamespace:="http://servicios1.afip.gob.ar/wscdc/", ResponseNamespace:="http://servicios1.afip.gob.ar/wscdc/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DocumentosTipoConsultar(ByVal Auth As CmpAuthRequest) As DocTipoResponse
            Dim results() As Object = Me.Invoke("DocumentosTipoConsultar", New Object() {Auth})
            Return CType(results(0),DocTipoResponse)
        End Function
        
        Public Overloads Sub DocumentosTipoConsultarAsync(ByVal Auth As CmpAuthRequest)
            Me.DocumentosTipoConsultarAsync(Auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed back untouched in DocumentosTipoConsultarCompleted and can be passed
        ''' to CancelAsync.
        ''' </summary>
        Public Overloads Sub DocumentosTipoConsultarAsync(ByVal Auth As CmpAuthRequest, ByVal userState As Object)
            If (Me.DocumentosTipoConsultarOperationCompleted Is Nothing) Then
                Me.DocumentosTipoConsultarOperationCompleted = AddressOf Me.OnDocumentosTipoConsultarOperationCompleted
            End If
            Me.InvokeAsync("DocumentosTipoConsultar", New Object() {Auth}, Me.DocumentosTipoConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnDocumentosTipoConsultarOperationCompleted(ByVal arg As Object)
            ' The event's hidden delegate field is checked so that no argument object is built
            ' when no handler is attached.
            If (Not (Me.DocumentosTipoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DocumentosTipoConsultarCompleted(Me, New DocumentosTipoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same encoding pattern; the result is deserialized as OpcionalTipoResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://servicios1.afip.gob.ar/wscdc/OpcionalesTipoConsultar", RequestNamespace:="http://servicios1.afip.gob.ar/wscdc/", ResponseNamespace:="http://servicios1.afip.gob.ar/wscdc/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpcionalesTipoConsultar(ByVal Auth As CmpAuthRequest) As OpcionalTipoResponse
            Dim results() As Object = Me.Invoke("OpcionalesTipoConsultar", New Object() {Auth})
            Return CType(results(0),OpcionalTipoResponse)
        End Function
        
        Public Overloads Sub OpcionalesTipoConsultarAsync(ByVal Auth As CmpAuthRequest)
            Me.OpcionalesTipoConsultarAsync(Auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the completion delegate once and reuses it for later calls.
        ''' </summary>
        Public Overloads Sub OpcionalesTipoConsultarAsync(ByVal Auth As CmpAuthRequest, ByVal userState As Object)
            If (Me.OpcionalesTipoConsultarOperationCompleted Is Nothing) Then
                Me.OpcionalesTipoConsultarOperationCompleted = AddressOf Me.OnOpcionalesTipoConsultarOperationCompleted
            End If
            Me.InvokeAsync("OpcionalesTipoConsultar", New Object() {Auth}, Me.OpcionalesTipoConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnOpcionalesTipoConsultarOperationCompleted(ByVal arg As Object)
            ' Raises OpcionalesTipoConsultarCompleted only when a handler is attached.
            If (Not (Me.OpcionalesTipoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpcionalesTipoConsultarCompleted(Me, New OpcionalesTipoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the only operation with a second parameter. Both Auth and CmpReq become elements
        ''' inside the wrapper, in parameter order, so renaming or reordering them changes the
        ''' request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://servicios1.afip.gob.ar/wscdc/ComprobanteConstatar", RequestNamespace:="http://servicios1.afip.gob.ar/wscdc/", ResponseNamespace:="http://servicios1.afip.gob.ar/wscdc/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ComprobanteConstatar(ByVal Auth As CmpAuthRequest, ByVal CmpReq As CmpDatos) As CmpResponse
            ' The array order must match the parameter order, because the serializer pairs array
            ' entries with parameters by position.
            Dim results() As Object = Me.Invoke("ComprobanteConstatar", New Object() {Auth, CmpReq})
            Return CType(results(0),CmpResponse)
        End Function
        
        Public Overloads Sub ComprobanteConstatarAsync(ByVal Auth As CmpAuthRequest, ByVal CmpReq As CmpDatos)
            Me.ComprobanteConstatarAsync(Auth, CmpReq, Nothing)
        End Sub
        
        ''' <summary>
        ''' The same two arguments are sent as in the blocking form, in the same order.
        ''' </summary>
        Public Overloads Sub ComprobanteConstatarAsync(ByVal Auth As CmpAuthRequest, ByVal CmpReq As CmpDatos, ByVal userState As Object)
            If (Me.ComprobanteConstatarOperationCompleted Is Nothing) Then
                Me.ComprobanteConstatarOperationCompleted = AddressOf Me.OnComprobanteConstatarOperationCompleted
            End If
            Me.InvokeAsync("ComprobanteConstatar", New Object() {Auth, CmpReq}, Me.ComprobanteConstatarOperationCompleted, userState)
        End Sub
        
        Private Sub OnComprobanteConstatarOperationCompleted(ByVal arg As Object)
            ' Raises ComprobanteConstatarCompleted only when a handler is attached.
            If (Not (Me.ComprobanteConstatarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ComprobanteConstatarCompleted(Me, New ComprobanteConstatarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes no parameters, not even the auth block, so it can be called before
        ''' any credentials are built.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://servicios1.afip.gob.ar/wscdc/ComprobanteDummy", RequestNamespace:="http://servicios1.afip.gob.ar/wscdc/", ResponseNamespace:="http://servicios1.afip.gob.ar/wscdc/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ComprobanteDummy() As DummyResponse
            ' New Object(-1) {} is an empty array, because an upper bound of -1 gives zero
            ' elements. This sends an empty wrapper element.
            Dim results() As Object = Me.Invoke("ComprobanteDummy", New Object(-1) {})
            Return CType(results(0),DummyResponse)
        End Function
        
        Public Overloads Sub ComprobanteDummyAsync()
            Me.ComprobanteDummyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same pattern as the other asynchronous operations, but passes no request
        ''' arguments.
        ''' </summary>
        Public Overloads Sub ComprobanteDummyAsync(ByVal userState As Object)
            If (Me.ComprobanteDummyOperationCompleted Is Nothing) Then
                Me.ComprobanteDummyOperationCompleted = AddressOf Me.OnComprobanteDummyOperationCompleted
            End If
            ' The empty argument array matches the parameterless operation.
            Me.InvokeAsync("ComprobanteDummy", New Object(-1) {}, Me.ComprobanteDummyOperationCompleted, userState)
        End Sub
        
        Private Sub OnComprobanteDummyOperationCompleted(ByVal arg As Object)
            ' Raises ComprobanteDummyCompleted only when a handler is attached.
            If (Not (Me.ComprobanteDummyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ComprobanteDummyCompleted(Me, New ComprobanteDummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes the request to the base class, which looks up the pending call by the same
        ''' userState object given to the asynchronous method. A cancelled call still completes, and
        ''' its event arguments report Cancelled as True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Reports whether a URL points at localhost on a non-privileged port. The constructor and
        ''' the Url setter use the result to manage default credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing URL counts as not local, so New Uri below never sees Nothing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri needs an absolute URL; a relative or malformed string throws here.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Authentication block sent with every operation except ComprobanteDummy. The serializer
    ''' writes each public property as an element named after it in the service namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class CmpAuthRequest
        
        Private tokenField As String
        
        Private signField As String
        
        ''' <summary>
        ''' Cuit is a value type, so it is always serialized and goes out as 0 if never assigned.
        ''' </summary>
        Private cuitField As Long
        
        ''' <summary>
        ''' A Token left as Nothing is omitted from the XML rather than sent empty.
        ''' </summary>
        Public Property Token() As String
            Get
                Return Me.tokenField
            End Get
            Set
                Me.tokenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sign follows the same rule as Token: Nothing means the element is left out.
        ''' </summary>
        Public Property Sign() As String
            Get
                Return Me.signField
            End Get
            Set
                Me.signField = value
            End Set
        End Property
        
        Public Property Cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result of ComprobanteDummy, made of three plain strings that are read back without further
    ''' parsing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class DummyResponse
        
        Private appServerField As String
        
        Private dbServerField As String
        
        Private authServerField As String
        
        ''' <summary>
        ''' A string element missing from the response leaves the property as Nothing.
        ''' </summary>
        Public Property AppServer() As String
            Get
                Return Me.appServerField
            End Get
            Set
                Me.appServerField = value
            End Set
        End Property
        
        Public Property DbServer() As String
            Get
                Return Me.dbServerField
            End Get
            Set
                Me.dbServerField = value
            End Set
        End Property
        
        Public Property AuthServer() As String
            Get
                Return Me.authServerField
            End Get
            Set
                Me.authServerField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Code-and-message pair used for the Observaciones list of CmpResponse. Evt and Err have the
    ''' same shape but are separate XML types, so they are not interchangeable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class Obs
        
        ''' <summary>
        ''' Code is a value type, so it reads as 0 when the element is absent.
        ''' </summary>
        Private codeField As Integer
        
        Private msgField As String
        
        Public Property Code() As Integer
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        Public Property Msg() As String
            Get
                Return Me.msgField
            End Get
            Set
                Me.msgField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result of ComprobanteConstatar. Besides the status strings, it carries a CmpDatos, the same
    ''' type sent in the request, plus observation, event and error lists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class CmpResponse
        
        ''' <summary>
        ''' Uses the same CmpDatos class as the request, so a change to CmpDatos affects both
        ''' directions.
        ''' </summary>
        Private cmpRespField As CmpDatos
        
        ''' <summary>
        ''' Resultado and FchProceso stay strings; nothing here parses or checks them.
        ''' </summary>
        Private resultadoField As String
        
        ''' <summary>
        ''' The serializer fills the array fields from repeated elements; callers should check for
        ''' Nothing before iterating.
        ''' </summary>
        Private observacionesField() As Obs
        
        Private fchProcesoField As String
        
        Private eventsField() As Evt
        
        ''' <summary>
        ''' Err is written in brackets on the Errors property because Err is also a name in the
        ''' Visual Basic runtime; the brackets make it refer to the Err class.
        ''' </summary>
        Private errorsField() As Err
        
        Public Property CmpResp() As CmpDatos
            Get
                Return Me.cmpRespField
            End Get
            Set
                Me.cmpRespField = value
            End Set
        End Property
        
        Public Property Resultado() As String
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        Public Property Observaciones() As Obs()
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
        
        Public Property FchProceso() As String
            Get
                Return Me.fchProcesoField
            End Get
            Set
                Me.fchProcesoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Declaration order sets the order in which the serializer writes elements. Here Events
        ''' comes before Errors, unlike the tipo response classes.
        ''' </summary>
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
        Public Property Errors() As [Err]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Description of one document sent to ComprobanteConstatar and returned inside CmpResponse.
    ''' Value-type properties are always written and default to 0, while string and array properties
    ''' that are Nothing are left out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class CmpDatos
        
        ''' <summary>
        ''' CbteModo is passed as a free string, with no check against the values
        ''' ComprobantesModalidadConsultar returns.
        ''' </summary>
        Private cbteModoField As String
        
        Private cuitEmisorField As Long
        
        ''' <summary>
        ''' PtoVta, CbteTipo and CbteNro are value types, so leaving them unset sends 0 rather than
        ''' omitting them.
        ''' </summary>
        Private ptoVtaField As Integer
        
        Private cbteTipoField As Integer
        
        Private cbteNroField As Long
        
        ''' <summary>
        ''' The date is kept as a string, so whatever format the caller puts in is sent unchanged.
        ''' </summary>
        Private cbteFchField As String
        
        ''' <summary>
        ''' The serializer writes a Double in culture-invariant form, so the decimal separator is a
        ''' point whatever the machine's culture.
        ''' </summary>
        Private impTotalField As Double
        
        Private codAutorizacionField As String
        
        ''' <summary>
        ''' The receiver's document type and number are strings here, while CbteTipo is an Integer;
        ''' the types follow the service contract and should not be changed on their own.
        ''' </summary>
        Private docTipoReceptorField As String
        
        Private docNroReceptorField As String
        
        ''' <summary>
        ''' Optional Id/Valor pairs; Nothing sends no elements.
        ''' </summary>
        Private opcionalesField() As Opcional
        
        Public Property CbteModo() As String
            Get
                Return Me.cbteModoField
            End Get
            Set
                Me.cbteModoField = value
            End Set
        End Property
        
        Public Property CuitEmisor() As Long
            Get
                Return Me.cuitEmisorField
            End Get
            Set
                Me.cuitEmisorField = value
            End Set
        End Property
        
        Public Property PtoVta() As Integer
            Get
                Return Me.ptoVtaField
            End Get
            Set
                Me.ptoVtaField = value
            End Set
        End Property
        
        Public Property CbteTipo() As Integer
            Get
                Return Me.cbteTipoField
            End Get
            Set
                Me.cbteTipoField = value
            End Set
        End Property
        
        Public Property CbteNro() As Long
            Get
                Return Me.cbteNroField
            End Get
            Set
                Me.cbteNroField = value
            End Set
        End Property
        
        Public Property CbteFch() As String
            Get
                Return Me.cbteFchField
            End Get
            Set
                Me.cbteFchField = value
            End Set
        End Property
        
        Public Property ImpTotal() As Double
            Get
                Return Me.impTotalField
            End Get
            Set
                Me.impTotalField = value
            End Set
        End Property
        
        Public Property CodAutorizacion() As String
            Get
                Return Me.codAutorizacionField
            End Get
            Set
                Me.codAutorizacionField = value
            End Set
        End Property
        
        Public Property DocTipoReceptor() As String
            Get
                Return Me.docTipoReceptorField
            End Get
            Set
                Me.docTipoReceptorField = value
            End Set
        End Property
        
        Public Property DocNroReceptor() As String
            Get
                Return Me.docNroReceptorField
            End Get
            Set
                Me.docNroReceptorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Array properties are assigned by reference, so changing the array after assigning it
        ''' changes what is sent.
        ''' </summary>
        Public Property Opcionales() As Opcional()
            Get
                Return Me.opcionalesField
            End Get
            Set
                Me.opcionalesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One Id/Valor pair for CmpDatos.Opcionales; both are strings and are passed through as given.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class Opcional
        
        Private idField As String
        
        Private valorField As String
        
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Valor() As String
            Get
                Return Me.valorField
            End Get
            Set
                Me.valorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Event entry returned in the response lists, with the same code-and-message shape as Obs and
    ''' Err.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class Evt
        
        Private codeField As Integer
        
        Private msgField As String
        
        ''' <summary>
        ''' Code reads as 0 when the element is missing.
        ''' </summary>
        Public Property Code() As Integer
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        Public Property Msg() As String
            Get
                Return Me.msgField
            End Get
            Set
                Me.msgField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Error entry returned in every response that has an Errors list; it shares its shape with Obs
    ''' and Evt.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class Err
        
        Private codeField As Integer
        
        Private msgField As String
        
        ''' <summary>
        ''' Code reads as 0 when absent, so a 0 cannot be told apart from a missing value.
        ''' </summary>
        Public Property Code() As Integer
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        Public Property Msg() As String
            Get
                Return Me.msgField
            End Get
            Set
                Me.msgField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of the list returned by OpcionalesTipoConsultar. Its Id is a string, matching
    ''' Opcional.Id.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class OpcionalTipo
        
        Private idField As String
        
        Private descField As String
        
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set
                Me.descField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result of OpcionalesTipoConsultar: the list of types plus error and event lists. Here Errors
    ''' is declared before Events.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class OpcionalTipoResponse
        
        Private resultGetField() As OpcionalTipo
        
        Private errorsField() As Err
        
        Private eventsField() As Evt
        
        ''' <summary>
        ''' ResultGet is the list of entries that OpcionalesTipoConsultar returns as its result.
        ''' </summary>
        Public Property ResultGet() As OpcionalTipo()
            Get
                Return Me.resultGetField
            End Get
            Set
                Me.resultGetField = value
            End Set
        End Property
        
        Public Property Errors() As [Err]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of the list returned by DocumentosTipoConsultar. Its Id is a string, matching
    ''' CmpDatos.DocTipoReceptor.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class DocTipo
        
        Private idField As String
        
        Private descField As String
        
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set
                Me.descField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result of DocumentosTipoConsultar, with the same three-list layout and element order as
    ''' OpcionalTipoResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class DocTipoResponse
        
        Private resultGetField() As DocTipo
        
        Private errorsField() As Err
        
        Private eventsField() As Evt
        
        ''' <summary>
        ''' The element type DocTipo sets which class the serializer builds for each entry.
        ''' </summary>
        Public Property ResultGet() As DocTipo()
            Get
                Return Me.resultGetField
            End Get
            Set
                Me.resultGetField = value
            End Set
        End Property
        
        Public Property Errors() As [Err]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of the list returned by ComprobantesTipoConsultar. Unlike DocTipo and
    ''' OpcionalTipo, its Id is an Integer, matching CmpDatos.CbteTipo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class CbteTipo
        
        Private idField As Integer
        
        Private descField As String
        
        ''' <summary>
        ''' Being an Integer, Id fails deserialization if the service sends a non-numeric value.
        ''' </summary>
        Public Property Id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set
                Me.descField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result of ComprobantesTipoConsultar, with the same ResultGet, Errors and Events layout as
    ''' the other tipo responses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class CbteTipoResponse
        
        Private resultGetField() As CbteTipo
        
        Private errorsField() As Err
        
        Private eventsField() As Evt
        
        ''' <summary>
        ''' Callers match entries by Id against CmpDatos.CbteTipo; Nothing is possible when no list
        ''' is returned.
        ''' </summary>
        Public Property ResultGet() As CbteTipo()
            Get
                Return Me.resultGetField
            End Get
            Set
                Me.resultGetField = value
            End Set
        End Property
        
        Public Property Errors() As [Err]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Events is declared last here, as in the other tipo responses, which fixes its position
        ''' when the class is serialized.
        ''' </summary>
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
    End Class
    
End Namespace
