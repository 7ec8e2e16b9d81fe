' Wraps a SOAP service in a client class built on SoapHttpClientProtocol. Each remote operation
' gets three parts: a blocking method that hands its arguments to the base Invoke and casts the
' first returned object; a pair of Async overloads that start the same call through InvokeAsync;
' and a private callback that raises the operation's Completed event. The constructor reads the
' endpoint from application settings. The shadowing Url and UseDefaultCredentials properties share
' a flag, so default credentials that were switched on only because the endpoint is a localhost
' URL on port 1024 or above are switched off again when the URL moves elsewhere, unless the caller
' set them. A pending async call can be cancelled by passing its userState to CancelAsync.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ocAFIPTest
    
    ''' <summary>
    ''' WebServiceBinding names the SOAP binding and namespace these methods belong to.
    ''' DebuggerStepThrough makes the debugger step over this class's members. DesignerCategory
    ''' "code" makes the designer open the file as code, not as a component surface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="COCServiceSoap11Binding", [Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Public Class COCService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these fields caches one completion delegate per operation. It stays Nothing
        ''' until the operation's first async call fills it, and it is reused for every later call
        ''' on the same instance. Because each operation has its own field, a completion always
        ''' reaches its own handler and event, never a neighbour's.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached completion delegate for generarSolicitudCompraDivisaAsync. The TurExt variant
        ''' further down returns the same result type but has its own field, so the two calls raise
        ''' different events.
        ''' </summary>
        Private generarSolicitudCompraDivisaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private informarSolicitudCompraDivisaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarSolicitudCompraDivisaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarCOCOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Like the fields around it, this one is read only by its own Async overload. A delegate
        ''' created once here saves a new allocation on every call.
        ''' </summary>
        Private consultarSolicitudesCompraDivisasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private anularCOCOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarTiposDocumentoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarMonedasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarTiposEstadoSolicitudOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarCUITOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarDestinosCompraOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Kept apart from the generarSolicitudCompraDivisa field on purpose. Sharing one delegate
        ''' would send TurExt completions into the wrong event.
        ''' </summary>
        Private generarSolicitudCompraDivisaTurExtOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarMotivosExcepcionDJAIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarDestinosCompraDJAIOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the caller chose UseDefaultCredentials. The Url setter reads it to
        ''' decide whether changing the endpoint may also switch those credentials off. The
        ''' constructor may leave it False, and the property setter sets it True.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Builds the client against the configured endpoint. It turns on default credentials only
        ''' when that endpoint counts as local. In every other case it marks the credentials as
        ''' caller-owned, so later URL changes never alter them.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowing Url setter rather than MyBase.Url. That setter only
            ' touches credentials when the URL being replaced was local, so this first assignment
            ' just stores the value.
            Me.Url = My.MySettings.Default.WSAFIPFE_ocAFIPTest_COCService
            ' Example: host "localhost" on port 8080 passes the local test (8080 is at least
            ' 1024), so default credentials are switched on. Host "localhost" with no port uses
            ' the scheme's default port, 80 for http, which fails the test and takes the Else
            ' branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must follow the previous line. The shadowing UseDefaultCredentials setter has
                ' just set the flag to True, and resetting it here records that the credentials
                ' were switched on automatically, not by the caller.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' With the flag True, the Url setter's condition can never pass, so
                ' UseDefaultCredentials keeps whatever value it has from now on.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared Shadows, so the credential check below runs only when the property is reached
        ''' through a COCService-typed reference. Code holding this object as a
        ''' SoapHttpClientProtocol sets the base Url directly and skips the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three parts must hold: the old URL is local, the credentials were switched
                ' on automatically, and the new URL is not local. Example: the constructor read
                ' localhost on port 8080, then a caller sets a remote host. The old URL passes,
                ' the flag is False, and the new URL fails the test, so credentials are switched
                ' off. Moving from one localhost port to another leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase.UseDefaultCredentials directly. Going through the shadowing
                    ' property would set the explicit flag to True, so a later move back to a
                    ' local URL and away again would no longer reset the credentials.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the check, because the condition reads the previous endpoint
                ' from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment made through this class counts as the
        ''' caller's choice. The Url setter then leaves the credentials alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Set even when value equals the current setting. Any explicit assignment, True or
                ' False, takes the credentials out of the automatic reset in the Url setter.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised only for calls started through the matching Async method.
        ''' Blocking calls return their result directly and raise nothing. VB creates a hidden
        ''' backing field for each event, named after the event plus "Event", which the
        ''' On...OperationCompleted handlers test for Nothing.
        ''' </summary>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        Public Event generarSolicitudCompraDivisaCompleted As generarSolicitudCompraDivisaCompletedEventHandler
        
        Public Event informarSolicitudCompraDivisaCompleted As informarSolicitudCompraDivisaCompletedEventHandler
        
        Public Event consultarSolicitudCompraDivisaCompleted As consultarSolicitudCompraDivisaCompletedEventHandler
        
        Public Event consultarCOCCompleted As consultarCOCCompletedEventHandler
        
        Public Event consultarSolicitudesCompraDivisasCompleted As consultarSolicitudesCompraDivisasCompletedEventHandler
        
        ''' <summary>
        ''' Raised when an anularCOCAsync call finishes, whether it succeeded, failed or was
        ''' cancelled. The event arguments carry the outcome.
        ''' </summary>
        Public Event anularCOCCompleted As anularCOCCompletedEventHandler
        
        Public Event consultarTiposDocumentoCompleted As consultarTiposDocumentoCompletedEventHandler
        
        Public Event consultarMonedasCompleted As consultarMonedasCompletedEventHandler
        
        Public Event consultarTiposEstadoSolicitudCompleted As consultarTiposEstadoSolicitudCompletedEventHandler
        
        Public Event consultarCUITCompleted As consultarCUITCompletedEventHandler
        
        Public Event consultarDestinosCompraCompleted As consultarDestinosCompraCompletedEventHandler
        
        ''' <summary>
        ''' Has its own handler type, separate from generarSolicitudCompraDivisaCompleted, even
        ''' though both operations return GenerarSolicitudCompraDivisaReturnType.
        ''' </summary>
        Public Event generarSolicitudCompraDivisaTurExtCompleted As generarSolicitudCompraDivisaTurExtCompletedEventHandler
        
        Public Event consultarMotivosExcepcionDJAICompleted As consultarMotivosExcepcionDJAICompletedEventHandler
        
        Public Event consultarDestinosCompraDJAICompleted As consultarDestinosCompraDJAICompletedEventHandler
        
        ''' <summary>
        ''' Bare parameter style with no parameters: the request body carries no wrapper element.
        ''' The response's dummyResponse element is read directly as DummyResponseType rather than
        ''' unwrapped from a response element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wscoc/COCService/dummy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("dummyResponse", [Namespace]:="http://ar.gob.afip.wscoc/COCService/")> DummyResponseType
            ' New Object(-1) {} is an empty array (upper bound -1, zero elements), matching the
            ' operation's empty parameter list. Invoke serializes the request, posts it to Url and
            ' blocks until the response is read. A SOAP fault or transport failure surfaces as an
            ' exception here, and the next line is then never reached.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' Invoke returns the deserialized response values in an array whose element 0 is the
            ' method's return value, so one cast yields the typed result.
            Return CType(results(0),DummyResponseType)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState. Calls started this way all share
        ''' that one state value, which matters when choosing which pending call CancelAsync should
        ''' cancel.
        ''' </summary>
        Public Overloads Sub dummyAsync()
            Me.dummyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking and returns at once. The result arrives later through
        ''' OndummyOperationCompleted and the dummyCompleted event, with userState handed back
        ''' unchanged so the caller can tell overlapping calls apart.
        ''' </summary>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            If (Me.dummyOperationCompleted Is Nothing) Then
                ' Lazily binds the cached delegate the first time; the Is Nothing check keeps
                ' later calls reusing it.
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' InvokeAsync runs the same request as dummy and, when it finishes, calls the cached
            ' delegate with an InvokeCompletedEventArgs built from the outcome.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's completion object as a plain Object, because
        ''' SendOrPostCallback takes a single Object argument.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' The backing field is Nothing when no handler is attached. In that case the result,
            ' including any error, is dropped without raising anything.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync always passing an InvokeCompletedEventArgs to the
                ' callback it was given.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the raw results array, the error, the cancelled flag and the caller's
                ' userState into the operation's own event arguments. Handlers read the typed
                ' result from that object, not from this method.
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped style: the arguments are written as children of a
        ''' generarSolicitudCompraDivisaRequest element, unqualified, under the namespace set here.
        ''' The two Boolean parameters marked XmlIgnore are not sent as elements. Following the
        ''' XmlSerializer "Specified" convention, each decides whether its partner element
        ''' (cuitRepresentante, codigoExcepcionDJAI) is written at all.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wscoc/COCService/generarSolicitudCompraDivisa", RequestElementName:="generarSolicitudCompraDivisaRequest", RequestNamespace:="http://ar.gob.afip.wscoc/COCService/", ResponseNamespace:="http://ar.gob.afip.wscoc/COCService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarSolicitudCompraDivisa(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitComprador As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codigoMoneda As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cotizacionMoneda As Decimal, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal montoPesos As Decimal, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitRepresentante As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitRepresentanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codigoDestino As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal djai As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codigoExcepcionDJAI As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal codigoExcepcionDJAISpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("generarSolicitudCompraDivisaReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> GenerarSolicitudCompraDivisaReturnType
            ' The array must list the arguments in the method's parameter order, because Invoke
            ' matches them to parameters by position. Example: passing cuitRepresentanteSpecified
            ' = False leaves cuitRepresentante out of the request, whatever number it holds. With
            ' True, the number is sent, 0 included.
            Dim results() As Object = Me.Invoke("generarSolicitudCompraDivisa", New Object() {authRequest, cuitComprador, codigoMoneda, cotizacionMoneda, montoPesos, cuitRepresentante, cuitRepresentanteSpecified, codigoDestino, djai, codigoExcepcionDJAI, codigoExcepcionDJAISpecified})
            ' The response's generarSolicitudCompraDivisaReturn element has already been
            ' deserialized into element 0 of results.
            Return CType(results(0),GenerarSolicitudCompraDivisaReturnType)
        End Function
        
        ''' <summary>
        ''' Same eleven arguments as the blocking call, plus a Nothing userState passed to the full
        ''' overload below.
        ''' </summary>
        Public Overloads Sub generarSolicitudCompraDivisaAsync(ByVal authRequest As AuthRequestType, ByVal cuitComprador As Long, ByVal codigoMoneda As Short, ByVal cotizacionMoneda As Decimal, ByVal montoPesos As Decimal, ByVal cuitRepresentante As Long, ByVal cuitRepresentanteSpecified As Boolean, ByVal codigoDestino As Short, ByVal djai As String, ByVal codigoExcepcionDJAI As Short, ByVal codigoExcepcionDJAISpecified As Boolean)
            Me.generarSolicitudCompraDivisaAsync(authRequest, cuitComprador, codigoMoneda, cotizacionMoneda, montoPesos, cuitRepresentante, cuitRepresentanteSpecified, codigoDestino, djai, codigoExcepcionDJAI, codigoExcepcionDJAISpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Mirrors generarSolicitudCompraDivisa's parameters exactly. Adding or reordering one
        ''' means changing the blocking method, this overload, the short overload and both argument
        ''' arrays together.
        ''' </summary>
        Public Overloads Sub generarSolicitudCompraDivisaAsync(ByVal authRequest As AuthRequestType, ByVal cuitComprador As Long, ByVal codigoMoneda As Short, ByVal cotizacionMoneda As Decimal, ByVal montoPesos As Decimal, ByVal cuitRepresentante As Long, ByVal cuitRepresentanteSpecified As Boolean, ByVal codigoDestino As Short, ByVal djai As String, ByVal codigoExcepcionDJAI As Short, ByVal codigoExcepcionDJAISpecified As Boolean, ByVal userState As Object)
            If (Me.generarSolicitudCompraDivisaOperationCompleted Is Nothing) Then
                Me.generarSolicitudCompraDivisaOperationCompleted = AddressOf Me.OngenerarSolicitudCompraDivisaOperationCompleted
            End If
            ' The argument array here repeats the one in the blocking method. If the two drift
            ' apart, the async call sends a different request from the sync one.
            Me.InvokeAsync("generarSolicitudCompraDivisa", New Object() {authRequest, cuitComprador, codigoMoneda, cotizacionMoneda, montoPesos, cuitRepresentante, cuitRepresentanteSpecified, codigoDestino, djai, codigoExcepcionDJAI, codigoExcepcionDJAISpecified}, Me.generarSolicitudCompraDivisaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for generarSolicitudCompraDivisaAsync. It runs once per call and
        ''' raises the typed event only when someone is listening.
        ''' </summary>
        Private Sub OngenerarSolicitudCompraDivisaOperationCompleted(ByVal arg As Object)
            If (Not (Me.generarSolicitudCompraDivisaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array reaches the event arguments unchanged. When invokeArgs.Error
                ' is set, the array holds no usable reply.
                RaiseEvent generarSolicitudCompraDivisaCompleted(Me, New generarSolicitudCompraDivisaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three arguments, none with a Specified partner, so all three elements are written on
        ''' every call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wscoc/COCService/informarSolicitudCompraDivisa", RequestElementName:="informarSolicitudCompraDivisaRequest", RequestNamespace:="http://ar.gob.afip.wscoc/COCService/", ResponseNamespace:="http://ar.gob.afip.wscoc/COCService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function informarSolicitudCompraDivisa(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codigoSolicitud As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nuevoEstado As NuevoEstadoSimpleType) As <System.Xml.Serialization.XmlElementAttribute("informarSolicitudCompraDivisaReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> InformarSolicitudCompraDivisaReturnType
            ' codigoSolicitud and nuevoEstado go out as child elements of
            ' informarSolicitudCompraDivisaRequest. nuevoEstado is written in whatever XML form
            ' its enum type maps to.
            Dim results() As Object = Me.Invoke("informarSolicitudCompraDivisa", New Object() {authRequest, codigoSolicitud, nuevoEstado})
            Return CType(results(0),InformarSolicitudCompraDivisaReturnType)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState; see the full overload for how the call is started.
        ''' </summary>
        Public Overloads Sub informarSolicitudCompraDivisaAsync(ByVal authRequest As AuthRequestType, ByVal codigoSolicitud As Long, ByVal nuevoEstado As NuevoEstadoSimpleType)
            Me.informarSolicitudCompraDivisaAsync(authRequest, codigoSolicitud, nuevoEstado, Nothing)
        End Sub
        
        Public Overloads Sub informarSolicitudCompraDivisaAsync(ByVal authRequest As AuthRequestType, ByVal codigoSolicitud As Long, ByVal nuevoEstado As NuevoEstadoSimpleType, ByVal userState As Object)
            If (Me.informarSolicitudCompraDivisaOperationCompleted Is Nothing) Then
                Me.informarSolicitudCompraDivisaOperationCompleted = AddressOf Me.OninformarSolicitudCompraDivisaOperationCompleted
            End If
            ' Same argument order as the blocking informarSolicitudCompraDivisa call, so both
            ' paths send the same request.
            Me.InvokeAsync("informarSolicitudCompraDivisa", New Object() {authRequest, codigoSolicitud, nuevoEstado}, Me.informarSolicitudCompraDivisaOperationCompleted, userState)
        End Sub
        
        Private Sub OninformarSolicitudCompraDivisaOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the outcome of this async call is ignored.
            If (Not (Me.informarSolicitudCompraDivisaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent informarSolicitudCompraDivisaCompleted(Me, New informarSolicitudCompraDivisaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only the credentials object and a numeric codigoSolicitud, both always sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wscoc/COCService/consultarSolicitudCompraDivisa", RequestElementName:="consultarSolicitudCompraDivisaRequest", RequestNamespace:="http://ar.gob.afip.wscoc/COCService/", ResponseNamespace:="http://ar.gob.afip.wscoc/COCService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarSolicitudCompraDivisa(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codigoSolicitud As Long) As <System.Xml.Serialization.XmlElementAttribute("consultarSolicitudCompraDivisaReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarSolicitudCompraDivisaReturnType
            ' Blocks until the reply arrives. The result comes back as the first element of the
            ' returned array.
            Dim results() As Object = Me.Invoke("consultarSolicitudCompraDivisa", New Object() {authRequest, codigoSolicitud})
            Return CType(results(0),ConsultarSolicitudCompraDivisaReturnType)
        End Function
        
        Public Overloads Sub consultarSolicitudCompraDivisaAsync(ByVal authRequest As AuthRequestType, ByVal codigoSolicitud As Long)
            Me.consultarSolicitudCompraDivisaAsync(authRequest, codigoSolicitud, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState given here comes back in the event arguments and also lets CancelAsync
        ''' pick out this call.
        ''' </summary>
        Public Overloads Sub consultarSolicitudCompraDivisaAsync(ByVal authRequest As AuthRequestType, ByVal codigoSolicitud As Long, ByVal userState As Object)
            If (Me.consultarSolicitudCompraDivisaOperationCompleted Is Nothing) Then
                Me.consultarSolicitudCompraDivisaOperationCompleted = AddressOf Me.OnconsultarSolicitudCompraDivisaOperationCompleted
            End If
            Me.InvokeAsync("consultarSolicitudCompraDivisa", New Object() {authRequest, codigoSolicitud}, Me.consultarSolicitudCompraDivisaOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarSolicitudCompraDivisaOperationCompleted(ByVal arg As Object)
            ' Guards against raising consultarSolicitudCompraDivisaCompleted when no handler is
            ' attached.
            If (Not (Me.consultarSolicitudCompraDivisaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarSolicitudCompraDivisaCompleted(Me, New consultarSolicitudCompraDivisaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up a record by the numeric coc value. Both arguments are plain elements and always
        ''' present in the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wscoc/COCService/consultarCOC", RequestElementName:="consultarCOCRequest", RequestNamespace:="http://ar.gob.afip.wscoc/COCService/", ResponseNamespace:="http://ar.gob.afip.wscoc/COCService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCOC(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coc As Long) As <System.Xml.Serialization.XmlElementAttribute("consultarCOCReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCOCReturnType
            ' Like the other wrapped operations, the pair is wrapped in a consultarCOCRequest
            ' element before sending.
            Dim results() As Object = Me.Invoke("consultarCOC", New Object() {authRequest, coc})
            Return CType(results(0),ConsultarCOCReturnType)
        End Function
        
        Public Overloads Sub consultarCOCAsync(ByVal authRequest As AuthRequestType, ByVal coc As Long)
            Me.consultarCOCAsync(authRequest, coc, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate cached here serves every consultarCOCAsync call on this instance.
        ''' </summary>
        Public Overloads Sub consultarCOCAsync(ByVal authRequest As AuthRequestType, ByVal coc As Long, ByVal userState As Object)
            If (Me.consultarCOCOperationCompleted Is Nothing) Then
                Me.consultarCOCOperationCompleted = AddressOf Me.OnconsultarCOCOperationCompleted
            End If
            Me.InvokeAsync("consultarCOC", New Object() {authRequest, coc}, Me.consultarCOCOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarCOCOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when nothing listens, so a finished call with no
            ' handler leaves no trace.
            If (Not (Me.consultarCOCCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarCOCCompleted(Me, New consultarCOCCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The widest query here. cuitComprador and estadoSolicitud each depend on a Specified
        ''' flag, and tndTurExtComprador is an object reference. Both fecha parameters use the XML
        ''' date type, so only the calendar date is written and any time of day is dropped. Example:
        ''' a fechaEmisionHasta of some day at 15:30 is sent as just that day.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wscoc/COCService/consultarSolicitudesCompraDivisas", RequestElementName:="consultarSolicitudesCompraDivisasRequest", RequestNamespace:="http://ar.gob.afip.wscoc/COCService/", ResponseNamespace:="http://ar.gob.afip.wscoc/COCService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarSolicitudesCompraDivisas(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitComprador As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitCompradorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tndTurExtComprador As TipoNumeroDocType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estadoSolicitud As EstadoSolicitudSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal estadoSolicitudSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaEmisionDesde As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaEmisionHasta As Date) As <System.Xml.Serialization.XmlElementAttribute("consultarSolicitudesCompraDivisasReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarSolicitudesCompraDivisasReturnType
            ' Eight arguments in parameter order, the two flags included. With
            ' cuitCompradorSpecified False and estadoSolicitudSpecified False, only the
            ' credentials, the document object and the two dates remain in the request. Value-type
            ' dates are always written, even when left at their default value.
            Dim results() As Object = Me.Invoke("consultarSolicitudesCompraDivisas", New Object() {authRequest, cuitComprador, cuitCompradorSpecified, tndTurExtComprador, estadoSolicitud, estadoSolicitudSpecified, fechaEmisionDesde, fechaEmisionHasta})
            Return CType(results(0),ConsultarSolicitudesCompraDivisasReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards all eight query arguments with a Nothing userState.
        ''' </summary>
        Public Overloads Sub consultarSolicitudesCompraDivisasAsync(ByVal authRequest As AuthRequestType, ByVal cuitComprador As Long, ByVal cuitCompradorSpecified As Boolean, ByVal tndTurExtComprador As TipoNumeroDocType, ByVal estadoSolicitud As EstadoSolicitudSimpleType, ByVal estadoSolicitudSpecified As Boolean, ByVal fechaEmisionDesde As Date, ByVal fechaEmisionHasta As Date)
            Me.consultarSolicitudesCompraDivisasAsync(authRequest, cuitComprador, cuitCompradorSpecified, tndTurExtComprador, estadoSolicitud, estadoSolicitudSpecified, fechaEmisionDesde, fechaEmisionHasta, Nothing)
        End Sub
        
        Public Overloads Sub consultarSolicitudesCompraDivisasAsync(ByVal authRequest As AuthRequestType, ByVal cuitComprador As Long, ByVal cuitCompradorSpecified As Boolean, ByVal tndTurExtComprador As TipoNumeroDocType, ByVal estadoSolicitud As EstadoSolicitudSimpleType, ByVal estadoSolicitudSpecified As Boolean, ByVal fechaEmisionDesde As Date, ByVal fechaEmisionHasta As Date, ByVal userState As Object)
            If (Me.consultarSolicitudesCompraDivisasOperationCompleted Is Nothing) Then
                Me.consultarSolicitudesCompraDivisasOperationCompleted = AddressOf Me.OnconsultarSolicitudesCompraDivisasOperationCompleted
            End If
            ' Repeats the blocking call's argument array. Keep the Specified flags next to their
            ' partners when editing, or the serializer will pair the wrong values.
            Me.InvokeAsync("consultarSolicitudesCompraDivisas", New Object() {authRequest, cuitComprador, cuitCompradorSpecified, tndTurExtComprador, estadoSolicitud, estadoSolicitudSpecified, fechaEmisionDesde, fechaEmisionHasta}, Me.consultarSolicitudesCompraDivisasOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarSolicitudesCompraDivisasOperationCompleted(ByVal arg As Object)
            ' The event backing field decides whether the search result is delivered at all.
            If (Not (Me.consultarSolicitudesCompraDivisasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarSolicitudesCompraDivisasCompleted(Me, New consultarSolicitudesCompraDivisasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels by the numeric coc value. The buyer can be given as cuitComprador, sent only
        ''' when cuitCompradorSpecified is True, or as a tndTurExtComprador object, or as both. The
        ''' request itself does not require either.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wscoc/COCService/anularCOC", RequestElementName:="anularCOCRequest", RequestNamespace:="http://ar.gob.afip.wscoc/COCService/", ResponseNamespace:="http://ar.gob.afip.wscoc/COCService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function anularCOC(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coc As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitComprador As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitCompradorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tndTurExtComprador As TipoNumeroDocType) As <System.Xml.Serialization.XmlElementAttribute("anularCOCReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> AnularCOCReturnType
            ' Example: cuitCompradorSpecified False with tndTurExtComprador set sends coc and the
            ' document object but no cuitComprador element.
            Dim results() As Object = Me.Invoke("anularCOC", New Object() {authRequest, coc, cuitComprador, cuitCompradorSpecified, tndTurExtComprador})
            Return CType(results(0),AnularCOCReturnType)
        End Function
        
        ''' <summary>
        ''' Short form passing Nothing as userState to the full overload.
        ''' </summary>
        Public Overloads Sub anularCOCAsync(ByVal authRequest As AuthRequestType, ByVal coc As Long, ByVal cuitComprador As Long, ByVal cuitCompradorSpecified As Boolean, ByVal tndTurExtComprador As TipoNumeroDocType)
            Me.anularCOCAsync(authRequest, coc, cuitComprador, cuitCompradorSpecified, tndTurExtComprador, Nothing)
        End Sub
        
        Public Overloads Sub anularCOCAsync(ByVal authRequest As AuthRequestType, ByVal coc As Long, ByVal cuitComprador As Long, ByVal cuitCompradorSpecified As Boolean, ByVal tndTurExtComprador As TipoNumeroDocType, ByVal userState As Object)
            If (Me.anularCOCOperationCompleted Is Nothing) Then
                Me.anularCOCOperationCompleted = AddressOf Me.OnanularCOCOperationCompleted
            End If
            ' Same five arguments, in the same order, as the blocking anularCOC.
            Me.InvokeAsync("anularCOC", New Object() {authRequest, coc, cuitComprador, cuitCompradorSpecified, tndTurExtComprador}, Me.anularCOCOperationCompleted, userState)
        End Sub
        
        Private Sub OnanularCOCOperationCompleted(ByVal arg As Object)
            ' No handler means the cancellation outcome is not reported.
            If (Not (Me.anularCOCCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent anularCOCCompleted(Me, New anularCOCCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One of several lookups that send nothing but the credentials object and read a
        ''' list-style result back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wscoc/COCService/consultarTiposDocumento", RequestElementName:="consultarTiposDocumentoRequest", RequestNamespace:="http://ar.gob.afip.wscoc/COCService/", ResponseNamespace:="http://ar.gob.afip.wscoc/COCService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposDocumento(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposDocumentoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposDocumentoReturnType
            ' The single-element array carries authRequest. The reply's
            ' consultarTiposDocumentoReturn element is the value at index 0.
            Dim results() As Object = Me.Invoke("consultarTiposDocumento", New Object() {authRequest})
            Return CType(results(0),ConsultarTiposDocumentoReturnType)
        End Function
        
        Public Overloads Sub consultarTiposDocumentoAsync(ByVal authRequest As AuthRequestType)
            Me.consultarTiposDocumentoAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' The cached delegate binds lazily, on the first call only.
        ''' </summary>
        Public Overloads Sub consultarTiposDocumentoAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarTiposDocumentoOperationCompleted Is Nothing) Then
                Me.consultarTiposDocumentoOperationCompleted = AddressOf Me.OnconsultarTiposDocumentoOperationCompleted
            End If
            Me.InvokeAsync("consultarTiposDocumento", New Object() {authRequest}, Me.consultarTiposDocumentoOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarTiposDocumentoOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached.
            If (Not (Me.consultarTiposDocumentoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarTiposDocumentoCompleted(Me, New consultarTiposDocumentoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Credentials-only lookup, shaped exactly like consultarTiposDocumento apart from the
        ''' result type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wscoc/COCService/consultarMonedas", RequestElementName:="consultarMonedasRequest", RequestNamespace:="http://ar.gob.afip.wscoc/COCService/", ResponseNamespace:="http://ar.gob.afip.wscoc/COCService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarMonedas(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarMonedasReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarMonedasReturnType
            ' A fault from the service throws here, before the cast.
            Dim results() As Object = Me.Invoke("consultarMonedas", New Object() {authRequest})
            Return CType(results(0),ConsultarMonedasReturnType)
        End Function
        
        Public Overloads Sub consultarMonedasAsync(ByVal authRequest As AuthRequestType)
            Me.consultarMonedasAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passes the caller's userState straight to InvokeAsync so it can be matched on
        ''' completion.
        ''' </summary>
        Public Overloads Sub consultarMonedasAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarMonedasOperationCompleted Is Nothing) Then
                Me.consultarMonedasOperationCompleted = AddressOf Me.OnconsultarMonedasOperationCompleted
            End If
            Me.InvokeAsync("consultarMonedas", New Object() {authRequest}, Me.consultarMonedasOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarMonedasOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarMonedasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarMonedasCompleted(Me, New consultarMonedasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Credentials-only lookup. Its result type is what consultarTiposEstadoSolicitud returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wscoc/COCService/consultarTiposEstadoSolicitud", RequestElementName:="consultarTiposEstadoSolicitudRequest", RequestNamespace:="http://ar.gob.afip.wscoc/COCService/", ResponseNamespace:="http://ar.gob.afip.wscoc/COCService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposEstadoSolicitud(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposEstadoSolicitudReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposEstadoSolicitudReturnType
            ' Blocks until the reply arrives, then returns element 0.
            Dim results() As Object = Me.Invoke("consultarTiposEstadoSolicitud", New Object() {authRequest})
            Return CType(results(0),ConsultarTiposEstadoSolicitudReturnType)
        End Function
        
        Public Overloads Sub consultarTiposEstadoSolicitudAsync(ByVal authRequest As AuthRequestType)
            Me.consultarTiposEstadoSolicitudAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' The cached delegate is reused on every later consultarTiposEstadoSolicitudAsync call.
        ''' </summary>
        Public Overloads Sub consultarTiposEstadoSolicitudAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarTiposEstadoSolicitudOperationCompleted Is Nothing) Then
                Me.consultarTiposEstadoSolicitudOperationCompleted = AddressOf Me.OnconsultarTiposEstadoSolicitudOperationCompleted
            End If
            Me.InvokeAsync("consultarTiposEstadoSolicitud", New Object() {authRequest}, Me.consultarTiposEstadoSolicitudOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarTiposEstadoSolicitudOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposEstadoSolicitudCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarTiposEstadoSolicitudCompleted(Me, New consultarTiposEstadoSolicitudCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a tipoNumeroDoc object next to the credentials and gets back the
        ''' consultarCUITReturn element. A Nothing tipoNumeroDoc is simply left out of the request
        ''' by XmlSerializer, not sent as an empty element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wscoc/COCService/consultarCUIT", RequestElementName:="consultarCUITRequest", RequestNamespace:="http://ar.gob.afip.wscoc/COCService/", ResponseNamespace:="http://ar.gob.afip.wscoc/COCService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCUIT(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoNumeroDoc As TipoNumeroDocType) As <System.Xml.Serialization.XmlElementAttribute("consultarCUITReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCUITReturnType
            ' The two arguments go out in parameter order inside consultarCUITRequest.
            Dim results() As Object = Me.Invoke("consultarCUIT", New Object() {authRequest, tipoNumeroDoc})
            Return CType(results(0),ConsultarCUITReturnType)
        End Function
        
        Public Overloads Sub consultarCUITAsync(ByVal authRequest As AuthRequestType, ByVal tipoNumeroDoc As TipoNumeroDocType)
            Me.consultarCUITAsync(authRequest, tipoNumeroDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back unchanged in the consultarCUITCompleted event arguments.
        ''' </summary>
        Public Overloads Sub consultarCUITAsync(ByVal authRequest As AuthRequestType, ByVal tipoNumeroDoc As TipoNumeroDocType, ByVal userState As Object)
            If (Me.consultarCUITOperationCompleted Is Nothing) Then
                Me.consultarCUITOperationCompleted = AddressOf Me.OnconsultarCUITOperationCompleted
            End If
            Me.InvokeAsync("consultarCUIT", New Object() {authRequest, tipoNumeroDoc}, Me.consultarCUITOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarCUITOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is attached.
            If (Not (Me.consultarCUITCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarCUITCompleted(Me, New consultarCUITCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Credentials-only lookup for the list of destinations used by
        ''' generarSolicitudCompraDivisa's codigoDestino.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wscoc/COCService/consultarDestinosCompra", RequestElementName:="consultarDestinosCompraRequest", RequestNamespace:="http://ar.gob.afip.wscoc/COCService/", ResponseNamespace:="http://ar.gob.afip.wscoc/COCService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarDestinosCompra(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarDestinosCompraReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarDestinosCompraReturnType
            ' The result is read from index 0 after a successful reply.
            Dim results() As Object = Me.Invoke("consultarDestinosCompra", New Object() {authRequest})
            Return CType(results(0),ConsultarDestinosCompraReturnType)
        End Function
        
        Public Overloads Sub consultarDestinosCompraAsync(ByVal authRequest As AuthRequestType)
            Me.consultarDestinosCompraAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the lookup in the background. It completes through
        ''' OnconsultarDestinosCompraOperationCompleted.
        ''' </summary>
        Public Overloads Sub consultarDestinosCompraAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarDestinosCompraOperationCompleted Is Nothing) Then
                Me.consultarDestinosCompraOperationCompleted = AddressOf Me.OnconsultarDestinosCompraOperationCompleted
            End If
            Me.InvokeAsync("consultarDestinosCompra", New Object() {authRequest}, Me.consultarDestinosCompraOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarDestinosCompraOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarDestinosCompraCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarDestinosCompraCompleted(Me, New consultarDestinosCompraCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the same GenerarSolicitudCompraDivisaReturnType as generarSolicitudCompraDivisa,
        ''' but read from a differently named element. It identifies the buyer with a
        ''' DetalleTurExtType object instead of cuitComprador and takes no codigoDestino, djai or
        ''' codigoExcepcionDJAI. Only cuitRepresentante is optional, governed by
        ''' cuitRepresentanteSpecified.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wscoc/COCService/generarSolicitudCompraDivisaTurExt", RequestElementName:="generarSolicitudCompraDivisaTurExtRequest", RequestNamespace:="http://ar.gob.afip.wscoc/COCService/", ResponseNamespace:="http://ar.gob.afip.wscoc/COCService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarSolicitudCompraDivisaTurExt(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal detalleTurExtComprador As DetalleTurExtType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codigoMoneda As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cotizacionMoneda As Decimal, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal montoPesos As Decimal, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitRepresentante As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitRepresentanteSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("generarSolicitudCompraDivisaTurExtReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> GenerarSolicitudCompraDivisaReturnType
            ' Seven arguments in parameter order. cuitRepresentanteSpecified False drops the
            ' representative element, as in the non-TurExt call.
            Dim results() As Object = Me.Invoke("generarSolicitudCompraDivisaTurExt", New Object() {authRequest, detalleTurExtComprador, codigoMoneda, cotizacionMoneda, montoPesos, cuitRepresentante, cuitRepresentanteSpecified})
            ' The same result type as the other generar call, so code handling replies can treat
            ' both alike.
            Return CType(results(0),GenerarSolicitudCompraDivisaReturnType)
        End Function
        
        Public Overloads Sub generarSolicitudCompraDivisaTurExtAsync(ByVal authRequest As AuthRequestType, ByVal detalleTurExtComprador As DetalleTurExtType, ByVal codigoMoneda As Short, ByVal cotizacionMoneda As Decimal, ByVal montoPesos As Decimal, ByVal cuitRepresentante As Long, ByVal cuitRepresentanteSpecified As Boolean)
            Me.generarSolicitudCompraDivisaTurExtAsync(authRequest, detalleTurExtComprador, codigoMoneda, cotizacionMoneda, montoPesos, cuitRepresentante, cuitRepresentanteSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Keep these eight parameters in step with generarSolicitudCompraDivisaTurExt; the array
        ''' below repeats its arguments one for one.
        ''' </summary>
        Public Overloads Sub generarSolicitudCompraDivisaTurExtAsync(ByVal authRequest As AuthRequestType, ByVal detalleTurExtComprador As DetalleTurExtType, ByVal codigoMoneda As Short, ByVal cotizacionMoneda As Decimal, ByVal montoPesos As Decimal, ByVal cuitRepresentante As Long, ByVal cuitRepresentanteSpecified As Boolean, ByVal userState As Object)
            If (Me.generarSolicitudCompraDivisaTurExtOperationCompleted Is Nothing) Then
                Me.generarSolicitudCompraDivisaTurExtOperationCompleted = AddressOf Me.OngenerarSolicitudCompraDivisaTurExtOperationCompleted
            End If
            ' Routes completion through its own delegate, not the generarSolicitudCompraDivisa
            ' one.
            Me.InvokeAsync("generarSolicitudCompraDivisaTurExt", New Object() {authRequest, detalleTurExtComprador, codigoMoneda, cotizacionMoneda, montoPesos, cuitRepresentante, cuitRepresentanteSpecified}, Me.generarSolicitudCompraDivisaTurExtOperationCompleted, userState)
        End Sub
        
        Private Sub OngenerarSolicitudCompraDivisaTurExtOperationCompleted(ByVal arg As Object)
            ' Raises generarSolicitudCompraDivisaTurExtCompleted only when a handler is attached.
            ' Listeners on the non-TurExt event are not called.
            If (Not (Me.generarSolicitudCompraDivisaTurExtCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent generarSolicitudCompraDivisaTurExtCompleted(Me, New generarSolicitudCompraDivisaTurExtCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Credentials-only lookup for the codes accepted by generarSolicitudCompraDivisa's
        ''' codigoExcepcionDJAI.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wscoc/COCService/consultarMotivosExcepcionDJAI", RequestElementName:="consultarMotivosExcepcionDJAIRequest", RequestNamespace:="http://ar.gob.afip.wscoc/COCService/", ResponseNamespace:="http://ar.gob.afip.wscoc/COCService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarMotivosExcepcionDJAI(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarMotivosExcepcionDJAIReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarMotivosExcepcionDJAIReturnType
            ' The one-element array holds authRequest, and the reply comes back at index 0.
            Dim results() As Object = Me.Invoke("consultarMotivosExcepcionDJAI", New Object() {authRequest})
            Return CType(results(0),ConsultarMotivosExcepcionDJAIReturnType)
        End Function
        
        Public Overloads Sub consultarMotivosExcepcionDJAIAsync(ByVal authRequest As AuthRequestType)
            Me.consultarMotivosExcepcionDJAIAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds the cached delegate, then starts the call.
        ''' </summary>
        Public Overloads Sub consultarMotivosExcepcionDJAIAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarMotivosExcepcionDJAIOperationCompleted Is Nothing) Then
                Me.consultarMotivosExcepcionDJAIOperationCompleted = AddressOf Me.OnconsultarMotivosExcepcionDJAIOperationCompleted
            End If
            Me.InvokeAsync("consultarMotivosExcepcionDJAI", New Object() {authRequest}, Me.consultarMotivosExcepcionDJAIOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarMotivosExcepcionDJAIOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the completed lookup is discarded.
            If (Not (Me.consultarMotivosExcepcionDJAICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarMotivosExcepcionDJAICompleted(Me, New consultarMotivosExcepcionDJAICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Credentials-only lookup. It has its own request and response elements, separate from
        ''' consultarDestinosCompra.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wscoc/COCService/consultarDestinosCompraDJAI", RequestElementName:="consultarDestinosCompraDJAIRequest", RequestNamespace:="http://ar.gob.afip.wscoc/COCService/", ResponseNamespace:="http://ar.gob.afip.wscoc/COCService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarDestinosCompraDJAI(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarDestinosCompraDJAIReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarDestinosCompraDJAIReturnType
            ' A failed call throws here, so the cast below runs only on a real reply.
            Dim results() As Object = Me.Invoke("consultarDestinosCompraDJAI", New Object() {authRequest})
            Return CType(results(0),ConsultarDestinosCompraDJAIReturnType)
        End Function
        
        Public Overloads Sub consultarDestinosCompraDJAIAsync(ByVal authRequest As AuthRequestType)
            Me.consultarDestinosCompraDJAIAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed back in the consultarDestinosCompraDJAICompleted arguments.
        ''' </summary>
        Public Overloads Sub consultarDestinosCompraDJAIAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarDestinosCompraDJAIOperationCompleted Is Nothing) Then
                Me.consultarDestinosCompraDJAIOperationCompleted = AddressOf Me.OnconsultarDestinosCompraDJAIOperationCompleted
            End If
            Me.InvokeAsync("consultarDestinosCompraDJAI", New Object() {authRequest}, Me.consultarDestinosCompraDJAIOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarDestinosCompraDJAIOperationCompleted(ByVal arg As Object)
            ' Last of the completion handlers, following the same guard-then-raise pattern as the
            ' rest.
            If (Not (Me.consultarDestinosCompraDJAICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarDestinosCompraDJAICompleted(Me, New consultarDestinosCompraDJAICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards straight to the base class, which cancels the pending async call started with
        ''' this userState. That call's Completed event then reports Cancelled instead of a result.
        ''' Calls started through the short Async overloads share a Nothing userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Nothing or empty yields False, so these values never switch default credentials
                ' on and never count as the local URL being replaced.
                Return false
            End If
            ' System.Uri throws UriFormatException for a relative or malformed string, so a bad
            ' URL fails here in the constructor or the Url setter rather than at call time.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is the explicit port or, when none is given, the scheme's default (80 for http,
            ' 443 for https). Both defaults are below 1024, so a localhost URL without a port is
            ' not treated as local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
