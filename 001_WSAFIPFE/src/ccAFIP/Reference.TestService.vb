' Holds the client side of a SOAP service: serializable data classes for requests and replies,
' per-operation completion argument classes, and the Service proxy that sends the calls. A caller
' fills a CmpAuthRequest (and a CmpDatos for ComprobanteConstatar) and calls either a blocking
' method or its Async twin on Service. The blocking path returns element 0 of the Invoke result
' cast to the reply type. The async path goes through InvokeAsync, a cached callback delegate, a
' private On…OperationCompleted handler and a public event whose arguments rethrow any failure
' when Result is read. The Url property and a private flag together decide whether default Windows
' credentials go out with each request.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ccAFIP
    
    ''' <summary>
    ''' Reply row for ComprobantesModalidadConsultar; XmlTypeAttribute puts it in the service's XML
    ''' namespace so XmlSerializer can map reply elements onto these properties by name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class FacModTipo
        Inherits Object
        
        ''' <summary>
        ''' All four values are kept as raw text exactly as the service sends them; nothing here
        ''' parses or checks them, so FchDesde and FchHasta compare only as strings unless a caller
        ''' converts them.
        ''' </summary>
        Private codField As String
        
        Private descField As String
        
        Private fchDesdeField As String
        
        Private fchHastaField As String
        
        Public Property Cod() As String
            Get
                Return Me.codField
            End Get
            Set
                Me.codField = value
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
        
        Public Property FchDesde() As String
            Get
                Return Me.fchDesdeField
            End Get
            Set
                Me.fchDesdeField = value
            End Set
        End Property
        
        Public Property FchHasta() As String
            Get
                Return Me.fchHastaField
            End Get
            Set
                Me.fchHastaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply to ComprobantesModalidadConsultar: the ResultGet rows plus the Errors and Events lists
    ''' that the same reply can carry.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class FacModTipoResponse
        Inherits Object
        
        ''' <summary>
        ''' All three array fields start as Nothing and only change when the serializer or a caller
        ''' assigns them, so code reading ResultGet, Errors or Events checks for Nothing before
        ''' looping.
        ''' </summary>
        Private resultGetField() As FacModTipo
        
        Private errorsField() As Err
        
        Private eventsField() As Evt
        
        Public Property ResultGet() As FacModTipo()
            Get
                Return Me.resultGetField
            End Get
            Set
                Me.resultGetField = value
            End Set
        End Property
        
        Public Property Errors() As Err()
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
    ''' Completion arguments for the ComprobantesModalidadConsultarCompleted event; they keep the
    ''' raw result array and the base class keeps the error, cancel flag and userState of the
    ''' finished call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ComprobantesModalidadConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly, such as the proxy's completion handler,
        ''' builds these; exception, cancelled and userState go to AsyncCompletedEventArgs
        ''' unchanged.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FacModTipoResponse
            Get
                ' Throws before any cast: when the call failed, the stored exception comes back
                ' wrapped in a TargetInvocationException, and when it was cancelled an
                ' InvalidOperationException is thrown, so handlers check Error and Cancelled first
                ' if they don't want an exception here.
                Me.RaiseExceptionIfNecessary
                ' The service's return value is the first and only entry of the result array; the
                ' cast fails if another type is found there.
                Return CType(Me.results(0),FacModTipoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern as above for ComprobantesTipoConsultar: Result rethrows a failure or
    ''' cancellation, then casts element 0 to CbteTipoResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ComprobantesTipoConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CbteTipoResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CbteTipoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern for DocumentosTipoConsultar: Result rethrows a failure or cancellation, then
    ''' casts element 0 to DocTipoResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DocumentosTipoConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As DocTipoResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),DocTipoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern for OpcionalesTipoConsultar: Result rethrows a failure or cancellation, then
    ''' casts element 0 to OpcionalTipoResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class OpcionalesTipoConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As OpcionalTipoResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OpcionalTipoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern for ComprobanteConstatar, whose Result is the CmpResponse holding the returned
    ''' voucher data and observations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ComprobanteConstatarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CmpResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CmpResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern for ComprobanteDummy; Result is the DummyResponse with the three server status
    ''' strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ComprobanteDummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As DummyResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),DummyResponse)
            End Get
        End Property
    End Class
    
End Namespace

Namespace ccTest
    
    ''' <summary>
    ''' SOAP proxy bound to the ServiceSoap binding. Each operation has a blocking method, two Async
    ''' overloads and a private completion handler that raises a public event. Invoke and
    ''' InvokeAsync come from SoapHttpClientProtocol; the SoapDocumentMethod attributes tell them
    ''' the action and namespaces for each message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One cached callback per operation; each is Nothing until the first Async call of that
        ''' operation creates it, and after that the same delegate is reused for every later call.
        ''' </summary>
        Private ComprobantesModalidadConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ComprobantesTipoConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DocumentosTipoConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OpcionalesTipoConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ComprobanteConstatarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ComprobanteDummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once UseDefaultCredentials was chosen by a caller (or the URL was remote at
        ''' construction); the Url setter reads it to decide whether it may switch default
        ''' credentials off again by itself.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the endpoint from application settings, then turns on default credentials only for
        ''' a localhost URL on port 1024 or higher.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Runs through the shadowed Url setter; the base URL has not yet been set to a local
            ' address here, so that setter's credential rule has nothing to change on this first
            ' assignment.
            Me.Url = My.MySettings.Default.WSAFIPFE_ccTest_Service
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must follow the line above: the UseDefaultCredentials setter has just set the
                ' flag to true, and clearing it marks the credentials as chosen by the constructor
                ' rather than by the caller, so a later move to a remote URL may drop them.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote URL default credentials are left off, and the flag counts as set so
                ' later URL changes never alter credentials on their own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so a change of endpoint can also adjust credentials before the new
        ''' address is stored.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are dropped only when all three hold: the old URL is local,
                ' nobody but the constructor chose the credential setting, and the new URL is not
                ' local. Example: moving from localhost on port 8080 to a remote host turns them
                ' off, but if the caller had set UseDefaultCredentials themselves the setting
                ' stays as it was.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored after the credential check, because the check must
                ' look at the old MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so any assignment, even of the same value, records that the
        ''' credential setting was chosen explicitly.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by the matching On…OperationCompleted handler when an Async call finishes,
        ''' whether it succeeded, failed or was cancelled.
        ''' </summary>
        Public Event ComprobantesModalidadConsultarCompleted As ComprobantesModalidadConsultarCompletedEventHandler
        
        Public Event ComprobantesTipoConsultarCompleted As ComprobantesTipoConsultarCompletedEventHandler
        
        Public Event DocumentosTipoConsultarCompleted As DocumentosTipoConsultarCompletedEventHandler
        
        Public Event OpcionalesTipoConsultarCompleted As OpcionalesTipoConsultarCompletedEventHandler
        
        Public Event ComprobanteConstatarCompleted As ComprobanteConstatarCompletedEventHandler
        
        Public Event ComprobanteDummyCompleted As ComprobanteDummyCompletedEventHandler
        
        ''' <summary>
        ''' Blocking call: Invoke serializes Auth as a literal, wrapped document message under the
        ''' service's namespace, waits for the reply and deserializes it; a SOAP fault or transport
        ''' error comes out of Invoke as an exception.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://servicios1.afip.gob.ar/wscdc/ComprobantesModalidadConsultar", RequestNamespace:="http://servicios1.afip.gob.ar/wscdc/", ResponseNamespace:="http://servicios1.afip.gob.ar/wscdc/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ComprobantesModalidadConsultar(ByVal Auth As CmpAuthRequest) As FacModTipoResponse
            ' The object array must list arguments in the order of the method's own parameters,
            ' since Invoke matches them to this method's signature.
            Dim results() As Object = Me.Invoke("ComprobantesModalidadConsultar", New Object() {Auth})
            ' Element 0 holds the return value; with the Wrapped style there are no out parameters
            ' after it.
            Return CType(results(0),FacModTipoResponse)
        End Function
        
        ''' <summary>
        ''' Convenience overload with no userState; the completion event then carries Nothing as its
        ''' UserState.
        ''' </summary>
        Public Overloads Sub ComprobantesModalidadConsultarAsync(ByVal Auth As CmpAuthRequest)
            Me.ComprobantesModalidadConsultarAsync(Auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking; userState comes back in the event arguments and is the
        ''' key that CancelAsync uses, so callers running several calls at once pass a distinct
        ''' object for each.
        ''' </summary>
        Public Overloads Sub ComprobantesModalidadConsultarAsync(ByVal Auth As CmpAuthRequest, ByVal userState As Object)
            ' The delegate is created on first use only, so repeated Async calls allocate no new
            ' callback.
            If (Me.ComprobantesModalidadConsultarOperationCompleted Is Nothing) Then
                Me.ComprobantesModalidadConsultarOperationCompleted = AddressOf Me.OnComprobantesModalidadConsultarOperationCompleted
            End If
            ' InvokeAsync later calls the cached delegate with an InvokeCompletedEventArgs for
            ' this call.
            Me.InvokeAsync("ComprobantesModalidadConsultar", New Object() {Auth}, Me.ComprobantesModalidadConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback that turns the base class's InvokeCompletedEventArgs into the typed
        ''' arguments of this operation's event.
        ''' </summary>
        Private Sub OnComprobantesModalidadConsultarOperationCompleted(ByVal arg As Object)
            ' ComprobantesModalidadConsultarCompletedEvent is the hidden backing field Visual
            ' Basic creates for the event; when no handler is attached the result is dropped and
            ' no argument object is built.
            If (Not (Me.ComprobantesModalidadConsultarCompletedEvent) Is Nothing) Then
                ' The base class always passes an InvokeCompletedEventArgs here, so the cast from
                ' Object is expected to succeed.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ComprobantesModalidadConsultarCompleted(Me, New ComprobantesModalidadConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call for ComprobantesTipoConsultar, built like ComprobantesModalidadConsultar:
        ''' only Auth is sent and element 0 is cast to CbteTipoResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://servicios1.afip.gob.ar/wscdc/ComprobantesTipoConsultar", RequestNamespace:="http://servicios1.afip.gob.ar/wscdc/", ResponseNamespace:="http://servicios1.afip.gob.ar/wscdc/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ComprobantesTipoConsultar(ByVal Auth As CmpAuthRequest) As CbteTipoResponse
            Dim results() As Object = Me.Invoke("ComprobantesTipoConsultar", New Object() {Auth})
            Return CType(results(0),CbteTipoResponse)
        End Function
        
        Public Overloads Sub ComprobantesTipoConsultarAsync(ByVal Auth As CmpAuthRequest)
            Me.ComprobantesTipoConsultarAsync(Auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily caches the callback and starts the call; userState is returned in the event
        ''' arguments and used by CancelAsync.
        ''' </summary>
        Public Overloads Sub ComprobantesTipoConsultarAsync(ByVal Auth As CmpAuthRequest, ByVal userState As Object)
            If (Me.ComprobantesTipoConsultarOperationCompleted Is Nothing) Then
                Me.ComprobantesTipoConsultarOperationCompleted = AddressOf Me.OnComprobantesTipoConsultarOperationCompleted
            End If
            Me.InvokeAsync("ComprobantesTipoConsultar", New Object() {Auth}, Me.ComprobantesTipoConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ComprobantesTipoConsultarCompleted only when a handler is attached, passing the
        ''' result array, error, cancel flag and userState through unchanged.
        ''' </summary>
        Private Sub OnComprobantesTipoConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.ComprobantesTipoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ComprobantesTipoConsultarCompleted(Me, New ComprobantesTipoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call for DocumentosTipoConsultar; only Auth is sent and element 0 is cast to
        ''' DocTipoResponse.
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
        ''' Lazily caches the callback and starts the call; userState is returned in the event
        ''' arguments and used by CancelAsync.
        ''' </summary>
        Public Overloads Sub DocumentosTipoConsultarAsync(ByVal Auth As CmpAuthRequest, ByVal userState As Object)
            If (Me.DocumentosTipoConsultarOperationCompleted Is Nothing) Then
                Me.DocumentosTipoConsultarOperationCompleted = AddressOf Me.OnDocumentosTipoConsultarOperationCompleted
            End If
            Me.InvokeAsync("DocumentosTipoConsultar", New Object() {Auth}, Me.DocumentosTipoConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises DocumentosTipoConsultarCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnDocumentosTipoConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.DocumentosTipoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DocumentosTipoConsultarCompleted(Me, New DocumentosTipoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call for OpcionalesTipoConsultar; only Auth is sent and element 0 is cast to
        ''' OpcionalTipoResponse.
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
        ''' Lazily caches the callback and starts the call; userState is returned in the event
        ''' arguments and used by CancelAsync.
        ''' </summary>
        Public Overloads Sub OpcionalesTipoConsultarAsync(ByVal Auth As CmpAuthRequest, ByVal userState As Object)
            If (Me.OpcionalesTipoConsultarOperationCompleted Is Nothing) Then
                Me.OpcionalesTipoConsultarOperationCompleted = AddressOf Me.OnOpcionalesTipoConsultarOperationCompleted
            End If
            Me.InvokeAsync("OpcionalesTipoConsultar", New Object() {Auth}, Me.OpcionalesTipoConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises OpcionalesTipoConsultarCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnOpcionalesTipoConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.OpcionalesTipoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpcionalesTipoConsultarCompleted(Me, New OpcionalesTipoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation with two parameters: the credentials plus the CmpDatos to be checked.
        ''' Both go into one wrapped request element, and the reply is a CmpResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://servicios1.afip.gob.ar/wscdc/ComprobanteConstatar", RequestNamespace:="http://servicios1.afip.gob.ar/wscdc/", ResponseNamespace:="http://servicios1.afip.gob.ar/wscdc/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ComprobanteConstatar(ByVal Auth As CmpAuthRequest, ByVal CmpReq As CmpDatos) As CmpResponse
            ' The order Auth then CmpReq must match the parameter order above, or the two values
            ' are serialized under each other's element names.
            Dim results() As Object = Me.Invoke("ComprobanteConstatar", New Object() {Auth, CmpReq})
            Return CType(results(0),CmpResponse)
        End Function
        
        Public Overloads Sub ComprobanteConstatarAsync(ByVal Auth As CmpAuthRequest, ByVal CmpReq As CmpDatos)
            Me.ComprobanteConstatarAsync(Auth, CmpReq, Nothing)
        End Sub
        
        ''' <summary>
        ''' Sends the same two arguments as the blocking call, in the same order, and hands the
        ''' reply to the ComprobanteConstatarCompleted event.
        ''' </summary>
        Public Overloads Sub ComprobanteConstatarAsync(ByVal Auth As CmpAuthRequest, ByVal CmpReq As CmpDatos, ByVal userState As Object)
            If (Me.ComprobanteConstatarOperationCompleted Is Nothing) Then
                Me.ComprobanteConstatarOperationCompleted = AddressOf Me.OnComprobanteConstatarOperationCompleted
            End If
            Me.InvokeAsync("ComprobanteConstatar", New Object() {Auth, CmpReq}, Me.ComprobanteConstatarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ComprobanteConstatarCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnComprobanteConstatarOperationCompleted(ByVal arg As Object)
            If (Not (Me.ComprobanteConstatarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ComprobanteConstatarCompleted(Me, New ComprobanteConstatarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no parameters and sends no credentials; the reply reports the state of the
        ''' service's application, database and authentication servers.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://servicios1.afip.gob.ar/wscdc/ComprobanteDummy", RequestNamespace:="http://servicios1.afip.gob.ar/wscdc/", ResponseNamespace:="http://servicios1.afip.gob.ar/wscdc/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ComprobanteDummy() As DummyResponse
            ' New Object(-1) {} has upper bound -1, which makes a zero-length array, so an empty
            ' request body is sent.
            Dim results() As Object = Me.Invoke("ComprobanteDummy", New Object(-1) {})
            Return CType(results(0),DummyResponse)
        End Function
        
        Public Overloads Sub ComprobanteDummyAsync()
            Me.ComprobanteDummyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily caches the callback and starts the parameterless call with the same empty
        ''' argument array.
        ''' </summary>
        Public Overloads Sub ComprobanteDummyAsync(ByVal userState As Object)
            If (Me.ComprobanteDummyOperationCompleted Is Nothing) Then
                Me.ComprobanteDummyOperationCompleted = AddressOf Me.OnComprobanteDummyOperationCompleted
            End If
            Me.InvokeAsync("ComprobanteDummy", New Object(-1) {}, Me.ComprobanteDummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ComprobanteDummyCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnComprobanteDummyOperationCompleted(ByVal arg As Object)
            If (Not (Me.ComprobanteDummyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ComprobanteDummyCompleted(Me, New ComprobanteDummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes straight to the base class, which cancels the pending call started with the same
        ''' userState object; its event then reports Cancelled and Result throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats a URL as local only when its host is localhost, compared ignoring case, and its
        ''' port is 1024 or higher; the constructor and the Url setter use it to decide on default
        ''' credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or the String.Empty instance counts as not local, so the Uri constructor
            ' below is never handed Nothing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw UriFormatException,
            ' and that exception leaves the constructor or the Url setter that called this method.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri fills in the scheme's default port when none is written. Example: a localhost
            ' address with port 8080 returns true; a plain http address on localhost gets port 80,
            ' which is below 1024, so it returns false.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Credentials sent as the Auth argument of every operation except ComprobanteDummy: the Token
    ''' and Sign strings plus a Cuit number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class CmpAuthRequest
        Inherits Object
        
        Private tokenField As String
        
        Private signField As String
        
        ''' <summary>
        ''' A Long is never Nothing, so Cuit is always written into the request; if the caller never
        ''' sets it the value sent is 0.
        ''' </summary>
        Private cuitField As Long
        
        Public Property Token() As String
            Get
                Return Me.tokenField
            End Get
            Set
                Me.tokenField = value
            End Set
        End Property
        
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
    ''' Reply of ComprobanteDummy; each property is the status text the service reports for one of
    ''' its servers, left Nothing if the element is missing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class DummyResponse
        Inherits Object
        
        Private appServerField As String
        
        Private dbServerField As String
        
        Private authServerField As String
        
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
    ''' One observation line in a CmpResponse: a numeric Code plus the text in Msg.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class Obs
        Inherits Object
        
        ''' <summary>
        ''' Integer, so a missing Code element deserializes as 0 rather than Nothing.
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
    ''' Reply to ComprobanteConstatar: the voucher data in CmpResp, the Resultado text, the
    ''' Observaciones list, FchProceso, and the Events and Errors lists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class CmpResponse
        Inherits Object
        
        ''' <summary>
        ''' Uses the same CmpDatos type as the request, so the reply's voucher data can be compared
        ''' property by property with what was sent.
        ''' </summary>
        Private cmpRespField As CmpDatos
        
        Private resultadoField As String
        
        ''' <summary>
        ''' The three arrays start as Nothing and stay so unless the reply fills them; check for
        ''' Nothing before looping over Observaciones, Events or Errors.
        ''' </summary>
        Private observacionesField() As Obs
        
        Private fchProcesoField As String
        
        Private eventsField() As Evt
        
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
        
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The voucher sent to ComprobanteConstatar and echoed back in CmpResponse.CmpResp; it carries
    ''' numeric identifiers, text fields and an optional list of Opcional entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class CmpDatos
        Inherits Object
        
        Private cbteModoField As String
        
        ''' <summary>
        ''' The numeric properties (CuitEmisor, PtoVta, CbteTipo, CbteNro, ImpTotal) are value
        ''' types, so each is always serialized and defaults to 0 when unset; the String properties
        ''' can be Nothing instead.
        ''' </summary>
        Private cuitEmisorField As Long
        
        Private ptoVtaField As Integer
        
        Private cbteTipoField As Integer
        
        Private cbteNroField As Long
        
        ''' <summary>
        ''' CbteFch is plain text; no date format is checked before sending, so the caller supplies
        ''' whatever format the service expects.
        ''' </summary>
        Private cbteFchField As String
        
        ''' <summary>
        ''' Double is binary floating point, so an amount such as 0.1 is held only approximately;
        ''' callers compare totals with rounding rather than exact equality.
        ''' </summary>
        Private impTotalField As Double
        
        Private codAutorizacionField As String
        
        Private docTipoReceptorField As String
        
        Private docNroReceptorField As String
        
        ''' <summary>
        ''' Nothing unless assigned; leave it Nothing when the voucher has no Opcional entries.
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
    ''' One extra name and value pair attached to a CmpDatos through its Opcionales array; both
    ''' parts are free text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class Opcional
        Inherits Object
        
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
    
End Namespace
