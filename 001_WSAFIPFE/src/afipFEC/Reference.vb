' Wraps a SOAP endpoint as a client object. Every operation has a blocking function that passes
' its arguments to Invoke and casts the first returned object to the reply type. It also has two
' ...Async overloads that pass the same arguments to InvokeAsync and report back through a
' ...Completed event. Both forms name the blocking function as a string, so that function's
' attributes define the wire format for both. The endpoint comes from application settings at
' construction. Url and UseDefaultCredentials share a flag that drops automatically chosen default
' credentials when a localhost address is replaced by another.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace afipFEC
    
    ''' <summary>
    ''' WebServiceBinding names the binding and the namespace the operations belong to. Every
    ''' SoapDocumentMethod below repeats the same namespace in its action and request and response
    ''' namespaces, so changing it in one place alone would make that operation's messages differ
    ''' from the rest. DebuggerStepThrough makes the debugger step over these members instead of
    ''' into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="FECredServiceSOAP", [Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class FECredService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One SendOrPostCallback per operation. Each is Nothing until the first ...Async call of
        ''' that operation, which creates it once and stores it for reuse by later calls on the same
        ''' instance. InvokeAsync calls it when the reply, a failure or a cancellation arrives, and
        ''' it forwards to the matching private On...OperationCompleted handler.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarComprobantesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private rechazarNotaDCOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarCtasCtesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Kept apart from consultarCtasCtesOperationCompleted, whose name differs by one letter.
        ''' Each field must stay paired with its own handler, or one operation's completion would
        ''' raise the other's event.
        ''' </summary>
        Private consultarCtaCteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private informarCancelacionTotalFECredOperationCompleted As System.Threading.SendOrPostCallback
        
        Private aceptarFECredOperationCompleted As System.Threading.SendOrPostCallback
        
        Private rechazarFECredOperationCompleted As System.Threading.SendOrPostCallback
        
        Private informarFacturaAgtDptoCltvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarFacturasAgtDptoCltvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarCuentasEnAgtDptoCltvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarObligadoRecepcionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarTiposRetencionesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarTiposMotivosRechazoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarTiposFormasCancelacionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private obtenerRemitosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarHistorialEstadosComprobanteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarHistorialEstadosCtaCteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarTiposAjustesOperacionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarMontoObligadoRecepcionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private modificarOpcionTransferenciaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credential choice counts as made: by a caller through the shadowing
        ''' UseDefaultCredentials setter, or by the constructor for a non-local endpoint. False only
        ''' while default credentials were switched on automatically for a local endpoint. The Url
        ''' setter reads it to decide whether it may switch them back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Steps run in a fixed order: base constructor, configured address, then the credential
        ''' decision. IsLocalFileSystemWebService inspects the address just assigned, so it must
        ''' come after.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigns through the shadowing Url setter rather than MyBase, so the setter's
            ' credential check also takes part in the very first assignment.
            Me.Url = Global.WSAFIPFE.My.MySettings.Default.WSAFIPFE_afipFEC_FECredService
            ' Example: a setting whose host is localhost on port 8080 makes this True and default
            ' credentials are switched on. The same host on port 80, or any other host, takes the
            ' Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowing property, which sets
                ' useDefaultCredentialsSetExplicitly to True as a side effect. The next statement
                ' must come after it to mark the choice as automatic. Reversed, the flag would
                ' stay True and a later move to a remote Url could never undo the credentials.
                Me.UseDefaultCredentials = true
                ' False here is what later allows the Url setter to turn default credentials off
                ' again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the choice is treated as already made. The Url setter
                ' therefore never overrides UseDefaultCredentials on this instance, whatever
                ' address is set later.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than Overrides, so the extra check runs only when the object is used
        ''' through a FECredService reference. Code holding it as SoapHttpClientProtocol reaches the
        ''' base setter directly and skips the credential reset.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' The getter adds nothing; reading through either reference returns the same
                ' value.
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are reset only when all three hold: the current address is
                ' local, the flag shows the choice was automatic, and the new address is not
                ' local. Example: moving from localhost:8080 to a remote host with the flag False
                ' switches them off, while moving to localhost:9000 keeps them. MyBase.Url must be
                ' read here, before the assignment below replaces it.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so that useDefaultCredentialsSetExplicitly stays
                    ' False. Going through Me.UseDefaultCredentials would record this automatic
                    ' reset as if a caller had chosen it.
                    MyBase.UseDefaultCredentials = false
                End If
                ' When the first two conditions hold, value has already been parsed as a Uri
                ' above. A value that is not an absolute URI then throws before the address
                ' changes, leaving the old Url in place.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every assignment, whether True or False, records that
        ''' the choice is now explicit. As with Url, code using a base-class reference bypasses
        ''' this.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is what the base class reads when it sends each request.
                MyBase.UseDefaultCredentials = value
                ' After this the Url setter leaves credentials alone for the life of the object.
                ' Only the constructor sets the flag to False, and it does so only for a local
                ' endpoint.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event fires from its private On...OperationCompleted handler once an ...Async call
        ''' finishes, fails or is cancelled. InvokeAsync posts that callback through the
        ''' synchronization context current when the call started. In a Windows Forms or WPF
        ''' application, handlers therefore run on the thread that began the call.
        ''' </summary>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        ''' <summary>
        ''' Subscribers read the reply from the event's args. If the call failed, its Error is set
        ''' instead and the reply must not be used.
        ''' </summary>
        Public Event consultarComprobantesCompleted As consultarComprobantesCompletedEventHandler
        
        Public Event rechazarNotaDCCompleted As rechazarNotaDCCompletedEventHandler
        
        Public Event consultarCtasCtesCompleted As consultarCtasCtesCompletedEventHandler
        
        Public Event consultarCtaCteCompleted As consultarCtaCteCompletedEventHandler
        
        Public Event informarCancelacionTotalFECredCompleted As informarCancelacionTotalFECredCompletedEventHandler
        
        Public Event aceptarFECredCompleted As aceptarFECredCompletedEventHandler
        
        Public Event rechazarFECredCompleted As rechazarFECredCompletedEventHandler
        
        Public Event informarFacturaAgtDptoCltvCompleted As informarFacturaAgtDptoCltvCompletedEventHandler
        
        Public Event consultarFacturasAgtDptoCltvCompleted As consultarFacturasAgtDptoCltvCompletedEventHandler
        
        Public Event consultarCuentasEnAgtDptoCltvCompleted As consultarCuentasEnAgtDptoCltvCompletedEventHandler
        
        Public Event consultarObligadoRecepcionCompleted As consultarObligadoRecepcionCompletedEventHandler
        
        Public Event consultarTiposRetencionesCompleted As consultarTiposRetencionesCompletedEventHandler
        
        Public Event consultarTiposMotivosRechazoCompleted As consultarTiposMotivosRechazoCompletedEventHandler
        
        Public Event consultarTiposFormasCancelacionCompleted As consultarTiposFormasCancelacionCompletedEventHandler
        
        Public Event obtenerRemitosCompleted As obtenerRemitosCompletedEventHandler
        
        Public Event consultarHistorialEstadosComprobanteCompleted As consultarHistorialEstadosComprobanteCompletedEventHandler
        
        Public Event consultarHistorialEstadosCtaCteCompleted As consultarHistorialEstadosCtaCteCompletedEventHandler
        
        Public Event consultarTiposAjustesOperacionCompleted As consultarTiposAjustesOperacionCompletedEventHandler
        
        Public Event consultarMontoObligadoRecepcionCompleted As consultarMontoObligadoRecepcionCompletedEventHandler
        
        Public Event modificarOpcionTransferenciaCompleted As modificarOpcionTransferenciaCompletedEventHandler
        
        ''' <summary>
        ''' Bare style with no parameters: the request body has no wrapper element. The reply is
        ''' read as the single element dummyResponse in the service namespace and deserialized into
        ''' DummyResponseType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/dummy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("dummyResponse", [Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")> DummyResponseType
            ' New Object(-1) {} is a zero-length array, matching the empty parameter list. Invoke
            ' pairs array entries with the function's parameters by position.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' Invoke returns the return value at index 0 followed by any out values; with none,
            ' index 0 is the whole reply. A SOAP fault surfaces from Invoke as a SoapException, so
            ' this cast runs only after a successful exchange.
            Return CType(results(0),DummyResponseType)
        End Function
        
        ''' <summary>
        ''' Passing Nothing as the state means the dummyCompleted event reports UserState as
        ''' Nothing. Callers with several dummy calls in flight then cannot tell them apart.
        ''' </summary>
        Public Overloads Sub dummyAsync()
            Me.dummyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns as soon as the request is queued. The reply arrives later through
        ''' dummyCompleted, and nothing is returned here.
        ''' </summary>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' Lazy creation: the delegate is built once per instance, on the first asynchronous
            ' dummy call, and reused afterwards.
            If (Me.dummyOperationCompleted Is Nothing) Then
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' The string "dummy" must match the blocking function's name exactly. InvokeAsync
            ' finds that function by name and serializes with its attributes; renaming the
            ' function without this string would break the asynchronous path only.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs produced by the base class for the finished call.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' dummyCompletedEvent is the hidden delegate field Visual Basic creates for the
            ' dummyCompleted event. It is Nothing while no handler is attached, and then the
            ' result is dropped without raising anything.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                ' Results holds the same object array Invoke returns. When the call failed, Error
                ' carries the exception instead; when it was cancelled, Cancelled is True.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four pieces are handed to the operation's own args type, so subscribers get
                ' the reply in typed form together with the error, cancellation and state.
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped style: the arguments become children of a consultarComprobantesRequest element,
        ''' and the reply element consultarCmpReturn is read into ConsultarCmpReturnType. Form
        ''' Unqualified writes each child element without a namespace, unlike the wrapper element,
        ''' which uses the service namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarComprobantes", RequestElementName:="consultarComprobantesRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarComprobantes(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rolCUITRepresentada As RolSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal CUITContraparte As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                System.Xml.Serialization.XmlIgnoreAttribute()> ByVal CUITContraparteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codTipoCmp As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                System.Xml.Serialization.XmlIgnoreAttribute()> ByVal codTipoCmpSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estadoCmp As EstadoCmpSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                System.Xml.Serialization.XmlIgnoreAttribute()> ByVal estadoCmpSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal fecha As FiltroFechaType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codCtaCte As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                System.Xml.Serialization.XmlIgnoreAttribute()> ByVal codCtaCteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estadoCtaCte As EstadoCtaCteSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                System.Xml.Serialization.XmlIgnoreAttribute()> ByVal estadoCtaCteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroPagina As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                System.Xml.Serialization.XmlIgnoreAttribute()> ByVal nroPaginaSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarCmpReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCmpReturnType
            ' The six ...Specified Booleans are marked XmlIgnore, so they are not sent themselves.
            ' XmlSerializer uses each one to decide whether the value declared just before it is
            ' written. Example: with CUITContraparteSpecified False the CUITContraparte element is
            ' omitted whatever number is passed. authRequest, rolCUITRepresentada and fecha have
            ' no such flag.
            Dim results() As Object = Me.Invoke("consultarComprobantes", New Object() {authRequest, rolCUITRepresentada, CUITContraparte, CUITContraparteSpecified, codTipoCmp, codTipoCmpSpecified, estadoCmp, estadoCmpSpecified, fecha, codCtaCte, codCtaCteSpecified, estadoCtaCte, estadoCtaCteSpecified, nroPagina, nroPaginaSpecified})
            ' The same cast pattern appears in every blocking function here. Only the element name
            ' and reply type differ.
            Return CType(results(0),ConsultarCmpReturnType)
        End Function
        
        ''' <summary>
        ''' Same fifteen parameters as the blocking function, but without the XML attributes. The
        ''' ...Specified flags still take effect because InvokeAsync serializes through
        ''' consultarComprobantes' attributes, not this signature's.
        ''' </summary>
        Public Overloads Sub consultarComprobantesAsync(ByVal authRequest As AuthRequestType, ByVal rolCUITRepresentada As RolSimpleType, ByVal CUITContraparte As Long, ByVal CUITContraparteSpecified As Boolean, ByVal codTipoCmp As Short, ByVal codTipoCmpSpecified As Boolean, ByVal estadoCmp As EstadoCmpSimpleType, ByVal estadoCmpSpecified As Boolean, ByVal fecha As FiltroFechaType, ByVal codCtaCte As Long, ByVal codCtaCteSpecified As Boolean, ByVal estadoCtaCte As EstadoCtaCteSimpleType, ByVal estadoCtaCteSpecified As Boolean, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean)
            Me.consultarComprobantesAsync(authRequest, rolCUITRepresentada, CUITContraparte, CUITContraparteSpecified, codTipoCmp, codTipoCmpSpecified, estadoCmp, estadoCmpSpecified, fecha, codCtaCte, codCtaCteSpecified, estadoCtaCte, estadoCtaCteSpecified, nroPagina, nroPaginaSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' The array below must list the fifteen values in the blocking function's parameter order.
        ''' Swapping two values of the same type, such as two Booleans, would still compile but send
        ''' the wrong element flags.
        ''' </summary>
        Public Overloads Sub consultarComprobantesAsync(ByVal authRequest As AuthRequestType, ByVal rolCUITRepresentada As RolSimpleType, ByVal CUITContraparte As Long, ByVal CUITContraparteSpecified As Boolean, ByVal codTipoCmp As Short, ByVal codTipoCmpSpecified As Boolean, ByVal estadoCmp As EstadoCmpSimpleType, ByVal estadoCmpSpecified As Boolean, ByVal fecha As FiltroFechaType, ByVal codCtaCte As Long, ByVal codCtaCteSpecified As Boolean, ByVal estadoCtaCte As EstadoCtaCteSimpleType, ByVal estadoCtaCteSpecified As Boolean, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean, ByVal userState As Object)
            ' Built at most once per instance. Concurrent first calls from different threads could
            ' each build one, and either delegate routes to the same handler.
            If (Me.consultarComprobantesOperationCompleted Is Nothing) Then
                Me.consultarComprobantesOperationCompleted = AddressOf Me.OnconsultarComprobantesOperationCompleted
            End If
            ' userState travels with the request and comes back unchanged in the completion event.
            ' It is also the key CancelAsync uses to find this call.
            Me.InvokeAsync("consultarComprobantes", New Object() {authRequest, rolCUITRepresentada, CUITContraparte, CUITContraparteSpecified, codTipoCmp, codTipoCmpSpecified, estadoCmp, estadoCmpSpecified, fecha, codCtaCte, codCtaCteSpecified, estadoCtaCte, estadoCtaCteSpecified, nroPagina, nroPaginaSpecified}, Me.consultarComprobantesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarComprobantesAsync; it runs once per asynchronous call.
        ''' </summary>
        Private Sub OnconsultarComprobantesOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event: a reply that nobody listens for is discarded here.
            If (Not (Me.consultarComprobantesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply object, when present, sits at Results(0), the same position the
                ' blocking function casts from.
                RaiseEvent consultarComprobantesCompleted(Me, New consultarComprobantesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' XmlArray with XmlArrayItem motivoRechazo sends arrayMotivosRechazo as one element
        ''' holding a motivoRechazo child per entry. Example: a two-entry array produces two
        ''' children. IsNullable False means a Nothing entry is left out rather than written as a
        ''' nil element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/rechazarNotaDC", RequestElementName:="rechazarNotaDCRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rechazarNotaDC(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idComprobante As IdComprobanteType, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                System.Xml.Serialization.XmlArrayItemAttribute("motivoRechazo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal arrayMotivosRechazo() As MotivoRechazoType) As <System.Xml.Serialization.XmlElementAttribute("rechazarNotaDCReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RechazarNotaDCReturnType
            ' Three arguments by position: authRequest, idComprobante, arrayMotivosRechazo. None
            ' of them has a ...Specified flag.
            Dim results() As Object = Me.Invoke("rechazarNotaDC", New Object() {authRequest, idComprobante, arrayMotivosRechazo})
            ' Reply element rechazarNotaDCReturn becomes RechazarNotaDCReturnType, a type no other
            ' operation here returns.
            Return CType(results(0),RechazarNotaDCReturnType)
        End Function
        
        ''' <summary>
        ''' Convenience overload; the completion event reports UserState as Nothing.
        ''' </summary>
        Public Overloads Sub rechazarNotaDCAsync(ByVal authRequest As AuthRequestType, ByVal idComprobante As IdComprobanteType, ByVal arrayMotivosRechazo() As MotivoRechazoType)
            Me.rechazarNotaDCAsync(authRequest, idComprobante, arrayMotivosRechazo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the request and returns at once; rechazarNotaDCCompleted reports the outcome.
        ''' </summary>
        Public Overloads Sub rechazarNotaDCAsync(ByVal authRequest As AuthRequestType, ByVal idComprobante As IdComprobanteType, ByVal arrayMotivosRechazo() As MotivoRechazoType, ByVal userState As Object)
            If (Me.rechazarNotaDCOperationCompleted Is Nothing) Then
                Me.rechazarNotaDCOperationCompleted = AddressOf Me.OnrechazarNotaDCOperationCompleted
            End If
            ' The operation name string ties this call to rechazarNotaDC's attributes, including
            ' the motivoRechazo item name.
            Me.InvokeAsync("rechazarNotaDC", New Object() {authRequest, idComprobante, arrayMotivosRechazo}, Me.rechazarNotaDCOperationCompleted, userState)
        End Sub
        
        Private Sub OnrechazarNotaDCOperationCompleted(ByVal arg As Object)
            ' rechazarNotaDCCompletedEvent is Nothing until a handler is added with AddHandler or
            ' Handles.
            If (Not (Me.rechazarNotaDCCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent rechazarNotaDCCompleted(Me, New rechazarNotaDCCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped request consultarCtasCtesRequest. Four values are optional through ...Specified
        ''' flags: CUITContraparte, estadoCtaCte, nroPagina and opcionTransferencia. authRequest,
        ''' rolCUITRepresentada and fecha have no flag.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarCtasCtes", RequestElementName:="consultarCtasCtesRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCtasCtes(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rolCUITRepresentada As RolSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal CUITContraparte As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                System.Xml.Serialization.XmlIgnoreAttribute()> ByVal CUITContraparteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal fecha As FiltroFechaType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estadoCtaCte As EstadoCtaCteSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                System.Xml.Serialization.XmlIgnoreAttribute()> ByVal estadoCtaCteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroPagina As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                System.Xml.Serialization.XmlIgnoreAttribute()> ByVal nroPaginaSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal opcionTransferencia As OpcionTransferenciaSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                System.Xml.Serialization.XmlIgnoreAttribute()> ByVal opcionTransferenciaSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarCtasCtesReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCtasCtesReturnType
            ' Eleven values in declaration order. Example: passing nroPagina 2 with
            ' nroPaginaSpecified False sends no page element at all, so the value 2 is ignored.
            Dim results() As Object = Me.Invoke("consultarCtasCtes", New Object() {authRequest, rolCUITRepresentada, CUITContraparte, CUITContraparteSpecified, fecha, estadoCtaCte, estadoCtaCteSpecified, nroPagina, nroPaginaSpecified, opcionTransferencia, opcionTransferenciaSpecified})
            Return CType(results(0),ConsultarCtasCtesReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing state, so this call cannot be told apart from others in its
        ''' completion event.
        ''' </summary>
        Public Overloads Sub consultarCtasCtesAsync(ByVal authRequest As AuthRequestType, ByVal rolCUITRepresentada As RolSimpleType, ByVal CUITContraparte As Long, ByVal CUITContraparteSpecified As Boolean, ByVal fecha As FiltroFechaType, ByVal estadoCtaCte As EstadoCtaCteSimpleType, ByVal estadoCtaCteSpecified As Boolean, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean, ByVal opcionTransferencia As OpcionTransferenciaSimpleType, ByVal opcionTransferenciaSpecified As Boolean)
            Me.consultarCtasCtesAsync(authRequest, rolCUITRepresentada, CUITContraparte, CUITContraparteSpecified, fecha, estadoCtaCte, estadoCtaCteSpecified, nroPagina, nroPaginaSpecified, opcionTransferencia, opcionTransferenciaSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same eleven parameters as consultarCtasCtes. Here opcionTransferencia can be omitted,
        ''' unlike in modificarOpcionTransferencia, where it is always sent.
        ''' </summary>
        Public Overloads Sub consultarCtasCtesAsync(ByVal authRequest As AuthRequestType, ByVal rolCUITRepresentada As RolSimpleType, ByVal CUITContraparte As Long, ByVal CUITContraparteSpecified As Boolean, ByVal fecha As FiltroFechaType, ByVal estadoCtaCte As EstadoCtaCteSimpleType, ByVal estadoCtaCteSpecified As Boolean, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean, ByVal opcionTransferencia As OpcionTransferenciaSimpleType, ByVal opcionTransferenciaSpecified As Boolean, ByVal userState As Object)
            If (Me.consultarCtasCtesOperationCompleted Is Nothing) Then
                Me.consultarCtasCtesOperationCompleted = AddressOf Me.OnconsultarCtasCtesOperationCompleted
            End If
            ' The name string must stay "consultarCtasCtes"; the similar "consultarCtaCte" is a
            ' different operation with different parameters.
            Me.InvokeAsync("consultarCtasCtes", New Object() {authRequest, rolCUITRepresentada, CUITContraparte, CUITContraparteSpecified, fecha, estadoCtaCte, estadoCtaCteSpecified, nroPagina, nroPaginaSpecified, opcionTransferencia, opcionTransferenciaSpecified}, Me.consultarCtasCtesOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarCtasCtesOperationCompleted(ByVal arg As Object)
            ' Checks the event field of consultarCtasCtesCompleted, not consultarCtaCteCompleted;
            ' each handler checks and raises only its own event.
            If (Not (Me.consultarCtasCtesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarCtasCtesCompleted(Me, New consultarCtasCtesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The smallest wrapped request here: authRequest and idCtaCte inside
        ''' consultarCtaCteRequest, with the reply read from consultarCtaCteReturn.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarCtaCte", RequestElementName:="consultarCtaCteRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCtaCte(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idCtaCte As IdCtaCteType) As <System.Xml.Serialization.XmlElementAttribute("consultarCtaCteReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCtaCteReturnType
            ' Two arguments by position, neither with a ...Specified flag.
            Dim results() As Object = Me.Invoke("consultarCtaCte", New Object() {authRequest, idCtaCte})
            Return CType(results(0),ConsultarCtaCteReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub consultarCtaCteAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType)
            Me.consultarCtaCteAsync(authRequest, idCtaCte, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback field is reused across calls; each call is told apart only by its
        ''' userState.
        ''' </summary>
        Public Overloads Sub consultarCtaCteAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal userState As Object)
            If (Me.consultarCtaCteOperationCompleted Is Nothing) Then
                Me.consultarCtaCteOperationCompleted = AddressOf Me.OnconsultarCtaCteOperationCompleted
            End If
            ' Sends the same two values the blocking consultarCtaCte sends.
            Me.InvokeAsync("consultarCtaCte", New Object() {authRequest, idCtaCte}, Me.consultarCtaCteOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarCtaCteOperationCompleted(ByVal arg As Object)
            ' The handler runs once per asynchronous call even when Error is set, so subscribers
            ' must check Error before using the reply.
            If (Not (Me.consultarCtaCteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarCtaCteCompleted(Me, New consultarCtaCteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends idCtaCte, the array of codigoDescripcion items and the Decimal importeCancelacion.
        ''' The reply element operacionFECredReturn and OperacionFECredReturnType are shared with
        ''' aceptarFECred, rechazarFECred, informarFacturaAgtDptoCltv and
        ''' modificarOpcionTransferencia.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/informarCancelacionTotalFECred", RequestElementName:="informarCancelacionTotalFECredRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function informarCancelacionTotalFECred(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idCtaCte As IdCtaCteType, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal arrayFormasCancelacion() As CodigoDescripcionType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal importeCancelacion As Decimal) As <System.Xml.Serialization.XmlElementAttribute("operacionFECredReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> OperacionFECredReturnType
            ' importeCancelacion is a Decimal with no ...Specified flag, so it is always written.
            ' Example: passing 0 sends the value 0 rather than leaving the element out.
            Dim results() As Object = Me.Invoke("informarCancelacionTotalFECred", New Object() {authRequest, idCtaCte, arrayFormasCancelacion, importeCancelacion})
            Return CType(results(0),OperacionFECredReturnType)
        End Function
        
        ''' <summary>
        ''' Overload without state; forwards Nothing.
        ''' </summary>
        Public Overloads Sub informarCancelacionTotalFECredAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal arrayFormasCancelacion() As CodigoDescripcionType, ByVal importeCancelacion As Decimal)
            Me.informarCancelacionTotalFECredAsync(authRequest, idCtaCte, arrayFormasCancelacion, importeCancelacion, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same four values as the blocking function, queued for a background exchange.
        ''' </summary>
        Public Overloads Sub informarCancelacionTotalFECredAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal arrayFormasCancelacion() As CodigoDescripcionType, ByVal importeCancelacion As Decimal, ByVal userState As Object)
            If (Me.informarCancelacionTotalFECredOperationCompleted Is Nothing) Then
                Me.informarCancelacionTotalFECredOperationCompleted = AddressOf Me.OninformarCancelacionTotalFECredOperationCompleted
            End If
            ' An empty arrayFormasCancelacion sends the wrapper element with no codigoDescripcion
            ' children.
            Me.InvokeAsync("informarCancelacionTotalFECred", New Object() {authRequest, idCtaCte, arrayFormasCancelacion, importeCancelacion}, Me.informarCancelacionTotalFECredOperationCompleted, userState)
        End Sub
        
        Private Sub OninformarCancelacionTotalFECredOperationCompleted(ByVal arg As Object)
            ' The check on the event field keeps RaiseEvent from running when nothing is
            ' subscribed.
            If (Not (Me.informarCancelacionTotalFECredCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent informarCancelacionTotalFECredCompleted(Me, New informarCancelacionTotalFECredCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The largest request here: four arrays, each with its own item element name
        ''' (confirmarNota, codigoDescripcion, retencion, ajuste), followed by scalar values. Five
        ''' of those values are optional through ...Specified flags: tipoCancelacion,
        ''' importeCancelado, importeTotalRetPesos, importeEmbargoPesos and informaCBU.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/aceptarFECred", RequestElementName:="aceptarFECredRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function aceptarFECred(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idCtaCte As IdCtaCteType, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                System.Xml.Serialization.XmlArrayItemAttribute("confirmarNota", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal arrayConfirmarNotasDC() As ConfirmarNotaDCType, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal arrayFormasCancelacion() As CodigoDescripcionType, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                System.Xml.Serialization.XmlArrayItemAttribute("retencion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal arrayRetenciones() As RetencionType, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                System.Xml.Serialization.XmlArrayItemAttribute("ajuste", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal arrayAjustesOperacion() As AjusteOperacionType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoCancelacion As TipoCancelacionSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                System.Xml.Serialization.XmlIgnoreAttribute()> ByVal tipoCancelacionSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal importeCancelado As Decimal, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                System.Xml.Serialization.XmlIgnoreAttribute()> ByVal importeCanceladoSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal importeTotalRetPesos As Decimal, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                System.Xml.Serialization.XmlIgnoreAttribute()> ByVal importeTotalRetPesosSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal importeEmbargoPesos As Decimal, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                System.Xml.Serialization.XmlIgnoreAttribute()> ByVal importeEmbargoPesosSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal saldoAceptado As Decimal, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codMoneda As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cotizacionMonedaUlt As Decimal, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal informaCBU As SiNoSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                System.Xml.Serialization.XmlIgnoreAttribute()> ByVal informaCBUSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal CBUComprador As String) As <System.Xml.Serialization.XmlElementAttribute("operacionFECredReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> OperacionFECredReturnType
            ' Twenty values by position. saldoAceptado and cotizacionMonedaUlt have no flag and
            ' are always written. codMoneda and CBUComprador are Strings, so Nothing leaves them
            ' out. Example: importeEmbargoPesos 150.5 with its flag False is not sent.
            Dim results() As Object = Me.Invoke("aceptarFECred", New Object() {authRequest, idCtaCte, arrayConfirmarNotasDC, arrayFormasCancelacion, arrayRetenciones, arrayAjustesOperacion, tipoCancelacion, tipoCancelacionSpecified, importeCancelado, importeCanceladoSpecified, importeTotalRetPesos, importeTotalRetPesosSpecified, importeEmbargoPesos, importeEmbargoPesosSpecified, saldoAceptado, codMoneda, cotizacionMonedaUlt, informaCBU, informaCBUSpecified, CBUComprador})
            ' The cast is the same as in the other four operations returning
            ' OperacionFECredReturnType.
            Return CType(results(0),OperacionFECredReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards all twenty values plus a Nothing state; its order must match the overload
        ''' below.
        ''' </summary>
        Public Overloads Sub aceptarFECredAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal arrayConfirmarNotasDC() As ConfirmarNotaDCType, ByVal arrayFormasCancelacion() As CodigoDescripcionType, ByVal arrayRetenciones() As RetencionType, ByVal arrayAjustesOperacion() As AjusteOperacionType, ByVal tipoCancelacion As TipoCancelacionSimpleType, ByVal tipoCancelacionSpecified As Boolean, ByVal importeCancelado As Decimal, ByVal importeCanceladoSpecified As Boolean, ByVal importeTotalRetPesos As Decimal, ByVal importeTotalRetPesosSpecified As Boolean, ByVal importeEmbargoPesos As Decimal, ByVal importeEmbargoPesosSpecified As Boolean, ByVal saldoAceptado As Decimal, ByVal codMoneda As String, ByVal cotizacionMonedaUlt As Decimal, ByVal informaCBU As SiNoSimpleType, ByVal informaCBUSpecified As Boolean, ByVal CBUComprador As String)
            Me.aceptarFECredAsync(authRequest, idCtaCte, arrayConfirmarNotasDC, arrayFormasCancelacion, arrayRetenciones, arrayAjustesOperacion, tipoCancelacion, tipoCancelacionSpecified, importeCancelado, importeCanceladoSpecified, importeTotalRetPesos, importeTotalRetPesosSpecified, importeEmbargoPesos, importeEmbargoPesosSpecified, saldoAceptado, codMoneda, cotizacionMonedaUlt, informaCBU, informaCBUSpecified, CBUComprador, Nothing)
        End Sub
        
        ''' <summary>
        ''' Twenty parameters plus userState. The ...Specified flags follow the value they control,
        ''' as in the blocking function.
        ''' </summary>
        Public Overloads Sub aceptarFECredAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal arrayConfirmarNotasDC() As ConfirmarNotaDCType, ByVal arrayFormasCancelacion() As CodigoDescripcionType, ByVal arrayRetenciones() As RetencionType, ByVal arrayAjustesOperacion() As AjusteOperacionType, ByVal tipoCancelacion As TipoCancelacionSimpleType, ByVal tipoCancelacionSpecified As Boolean, ByVal importeCancelado As Decimal, ByVal importeCanceladoSpecified As Boolean, ByVal importeTotalRetPesos As Decimal, ByVal importeTotalRetPesosSpecified As Boolean, ByVal importeEmbargoPesos As Decimal, ByVal importeEmbargoPesosSpecified As Boolean, ByVal saldoAceptado As Decimal, ByVal codMoneda As String, ByVal cotizacionMonedaUlt As Decimal, ByVal informaCBU As SiNoSimpleType, ByVal informaCBUSpecified As Boolean, ByVal CBUComprador As String, ByVal userState As Object)
            If (Me.aceptarFECredOperationCompleted Is Nothing) Then
                Me.aceptarFECredOperationCompleted = AddressOf Me.OnaceptarFECredOperationCompleted
            End If
            ' This array must match aceptarFECred's parameter order exactly. Several neighbours
            ' share a type (four Decimal amounts, five Booleans), so a slip would compile
            ' silently.
            Me.InvokeAsync("aceptarFECred", New Object() {authRequest, idCtaCte, arrayConfirmarNotasDC, arrayFormasCancelacion, arrayRetenciones, arrayAjustesOperacion, tipoCancelacion, tipoCancelacionSpecified, importeCancelado, importeCanceladoSpecified, importeTotalRetPesos, importeTotalRetPesosSpecified, importeEmbargoPesos, importeEmbargoPesosSpecified, saldoAceptado, codMoneda, cotizacionMonedaUlt, informaCBU, informaCBUSpecified, CBUComprador}, Me.aceptarFECredOperationCompleted, userState)
        End Sub
        
        Private Sub OnaceptarFECredOperationCompleted(ByVal arg As Object)
            ' Raises only when aceptarFECredCompleted has a subscriber.
            If (Not (Me.aceptarFECredCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent aceptarFECredCompleted(Me, New aceptarFECredCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same item name, motivoRechazo, and array shape as rechazarNotaDC, but it identifies the
        ''' target by idCtaCte and returns OperacionFECredReturnType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/rechazarFECred", RequestElementName:="rechazarFECredRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rechazarFECred(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idCtaCte As IdCtaCteType, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                System.Xml.Serialization.XmlArrayItemAttribute("motivoRechazo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal arrayMotivosRechazo() As MotivoRechazoType) As <System.Xml.Serialization.XmlElementAttribute("operacionFECredReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> OperacionFECredReturnType
            ' Three values by position: authRequest, idCtaCte, arrayMotivosRechazo.
            Dim results() As Object = Me.Invoke("rechazarFECred", New Object() {authRequest, idCtaCte, arrayMotivosRechazo})
            Return CType(results(0),OperacionFECredReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub rechazarFECredAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal arrayMotivosRechazo() As MotivoRechazoType)
            Me.rechazarFECredAsync(authRequest, idCtaCte, arrayMotivosRechazo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Callback creation follows the same once-per-instance pattern as every other operation.
        ''' </summary>
        Public Overloads Sub rechazarFECredAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal arrayMotivosRechazo() As MotivoRechazoType, ByVal userState As Object)
            If (Me.rechazarFECredOperationCompleted Is Nothing) Then
                Me.rechazarFECredOperationCompleted = AddressOf Me.OnrechazarFECredOperationCompleted
            End If
            ' "rechazarFECred" and "rechazarNotaDC" are different operations; the string picks
            ' which set of attributes serializes the call.
            Me.InvokeAsync("rechazarFECred", New Object() {authRequest, idCtaCte, arrayMotivosRechazo}, Me.rechazarFECredOperationCompleted, userState)
        End Sub
        
        Private Sub OnrechazarFECredOperationCompleted(ByVal arg As Object)
            ' rechazarFECredCompletedEvent belongs to this operation alone.
            If (Not (Me.rechazarFECredCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent rechazarFECredCompleted(Me, New rechazarFECredCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends idCtaCte plus a single CuentaEnAgenteType object as ctaAgente; no value here is
        ''' optional through a flag.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/informarFacturaAgtDptoCltv", RequestElementName:="informarFacturaAgtDptoCltvRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function informarFacturaAgtDptoCltv(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idCtaCte As IdCtaCteType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ctaAgente As CuentaEnAgenteType) As <System.Xml.Serialization.XmlElementAttribute("operacionFECredReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> OperacionFECredReturnType
            ' Three values in declaration order.
            Dim results() As Object = Me.Invoke("informarFacturaAgtDptoCltv", New Object() {authRequest, idCtaCte, ctaAgente})
            Return CType(results(0),OperacionFECredReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing state.
        ''' </summary>
        Public Overloads Sub informarFacturaAgtDptoCltvAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal ctaAgente As CuentaEnAgenteType)
            Me.informarFacturaAgtDptoCltvAsync(authRequest, idCtaCte, ctaAgente, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the request; informarFacturaAgtDptoCltvCompleted reports the reply.
        ''' </summary>
        Public Overloads Sub informarFacturaAgtDptoCltvAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal ctaAgente As CuentaEnAgenteType, ByVal userState As Object)
            If (Me.informarFacturaAgtDptoCltvOperationCompleted Is Nothing) Then
                Me.informarFacturaAgtDptoCltvOperationCompleted = AddressOf Me.OninformarFacturaAgtDptoCltvOperationCompleted
            End If
            ' The operation name string must match the blocking function's name character for
            ' character.
            Me.InvokeAsync("informarFacturaAgtDptoCltv", New Object() {authRequest, idCtaCte, ctaAgente}, Me.informarFacturaAgtDptoCltvOperationCompleted, userState)
        End Sub
        
        Private Sub OninformarFacturaAgtDptoCltvOperationCompleted(ByVal arg As Object)
            ' Nothing subscribed means the result is discarded.
            If (Not (Me.informarFacturaAgtDptoCltvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent informarFacturaAgtDptoCltvCompleted(Me, New informarFacturaAgtDptoCltvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The date range arrives as a FiltroFechaType object named filtroFecha; in
        ''' consultarComprobantes and consultarCtasCtes the same type is passed as fecha.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarFacturasAgtDptoCltv", RequestElementName:="consultarFacturasAgtDptoCltvRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarFacturasAgtDptoCltv(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idCtaCte As IdCtaCteType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal filtroFecha As FiltroFechaType) As <System.Xml.Serialization.XmlElementAttribute("consultarFacturasAgtDptoCltvReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarFacturasAgtDptoCltvReturnType
            ' Parameter names here become the element names idCtaCte and filtroFecha, so renaming
            ' a parameter changes the XML sent.
            Dim results() As Object = Me.Invoke("consultarFacturasAgtDptoCltv", New Object() {authRequest, idCtaCte, filtroFecha})
            Return CType(results(0),ConsultarFacturasAgtDptoCltvReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub consultarFacturasAgtDptoCltvAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal filtroFecha As FiltroFechaType)
            Me.consultarFacturasAgtDptoCltvAsync(authRequest, idCtaCte, filtroFecha, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same three inputs as the blocking form, sent in the background.
        ''' </summary>
        Public Overloads Sub consultarFacturasAgtDptoCltvAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal filtroFecha As FiltroFechaType, ByVal userState As Object)
            If (Me.consultarFacturasAgtDptoCltvOperationCompleted Is Nothing) Then
                Me.consultarFacturasAgtDptoCltvOperationCompleted = AddressOf Me.OnconsultarFacturasAgtDptoCltvOperationCompleted
            End If
            ' The array order matches the blocking function's parameters.
            Me.InvokeAsync("consultarFacturasAgtDptoCltv", New Object() {authRequest, idCtaCte, filtroFecha}, Me.consultarFacturasAgtDptoCltvOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarFacturasAgtDptoCltvOperationCompleted(ByVal arg As Object)
            ' Guards on the event's hidden delegate field.
            If (Not (Me.consultarFacturasAgtDptoCltvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarFacturasAgtDptoCltvCompleted(Me, New consultarFacturasAgtDptoCltvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only authRequest; the request element carries no other child.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarCuentasEnAgtDptoCltv", RequestElementName:="consultarCuentasEnAgtDptoCltvRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCuentasEnAgtDptoCltv(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarCuentasEnAgtDptoCltvReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCuentasEnAgtDptoCltvReturnType
            ' A one-element argument array, matching the single parameter.
            Dim results() As Object = Me.Invoke("consultarCuentasEnAgtDptoCltv", New Object() {authRequest})
            Return CType(results(0),ConsultarCuentasEnAgtDptoCltvReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub consultarCuentasEnAgtDptoCltvAsync(ByVal authRequest As AuthRequestType)
            Me.consultarCuentasEnAgtDptoCltvAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Only authRequest and the caller's state are passed along.
        ''' </summary>
        Public Overloads Sub consultarCuentasEnAgtDptoCltvAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarCuentasEnAgtDptoCltvOperationCompleted Is Nothing) Then
                Me.consultarCuentasEnAgtDptoCltvOperationCompleted = AddressOf Me.OnconsultarCuentasEnAgtDptoCltvOperationCompleted
            End If
            ' Same single-value array as the blocking call.
            Me.InvokeAsync("consultarCuentasEnAgtDptoCltv", New Object() {authRequest}, Me.consultarCuentasEnAgtDptoCltvOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarCuentasEnAgtDptoCltvOperationCompleted(ByVal arg As Object)
            ' No subscribers, no event.
            If (Not (Me.consultarCuentasEnAgtDptoCltvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarCuentasEnAgtDptoCltvCompleted(Me, New consultarCuentasEnAgtDptoCltvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' cuitConsultada is a Long with no ...Specified flag, so it is always sent; 0 goes out as
        ''' 0. The reply type's name starts with a lower-case c. Visual Basic is case-insensitive,
        ''' so no other type in this namespace can use that name with different casing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarObligadoRecepcion", RequestElementName:="consultarObligadoRecepcionRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarObligadoRecepcion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitConsultada As Long) As <System.Xml.Serialization.XmlElementAttribute("consultarObligadoRecepcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarObligadoRecepcionReturnType
            ' Two values by position: authRequest, cuitConsultada.
            Dim results() As Object = Me.Invoke("consultarObligadoRecepcion", New Object() {authRequest, cuitConsultada})
            Return CType(results(0),consultarObligadoRecepcionReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing state.
        ''' </summary>
        Public Overloads Sub consultarObligadoRecepcionAsync(ByVal authRequest As AuthRequestType, ByVal cuitConsultada As Long)
            Me.consultarObligadoRecepcionAsync(authRequest, cuitConsultada, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queued call; consultarObligadoRecepcionCompleted carries the reply.
        ''' </summary>
        Public Overloads Sub consultarObligadoRecepcionAsync(ByVal authRequest As AuthRequestType, ByVal cuitConsultada As Long, ByVal userState As Object)
            If (Me.consultarObligadoRecepcionOperationCompleted Is Nothing) Then
                Me.consultarObligadoRecepcionOperationCompleted = AddressOf Me.OnconsultarObligadoRecepcionOperationCompleted
            End If
            ' "consultarObligadoRecepcion" differs from "consultarMontoObligadoRecepcion", which
            ' also needs a date argument.
            Me.InvokeAsync("consultarObligadoRecepcion", New Object() {authRequest, cuitConsultada}, Me.consultarObligadoRecepcionOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarObligadoRecepcionOperationCompleted(ByVal arg As Object)
            ' Raises only for attached handlers.
            If (Not (Me.consultarObligadoRecepcionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarObligadoRecepcionCompleted(Me, New consultarObligadoRecepcionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only authRequest and returns its own ConsultarTiposRetencionesReturnType, unlike
        ''' the three other single-argument lookups, which share one reply type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarTiposRetenciones", RequestElementName:="consultarTiposRetencionesRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposRetenciones(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposRetencionesReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposRetencionesReturnType
            ' A one-element array, as the single parameter requires.
            Dim results() As Object = Me.Invoke("consultarTiposRetenciones", New Object() {authRequest})
            Return CType(results(0),ConsultarTiposRetencionesReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub consultarTiposRetencionesAsync(ByVal authRequest As AuthRequestType)
            Me.consultarTiposRetencionesAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of consultarTiposRetenciones.
        ''' </summary>
        Public Overloads Sub consultarTiposRetencionesAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarTiposRetencionesOperationCompleted Is Nothing) Then
                Me.consultarTiposRetencionesOperationCompleted = AddressOf Me.OnconsultarTiposRetencionesOperationCompleted
            End If
            ' Sent the same way as the blocking call.
            Me.InvokeAsync("consultarTiposRetenciones", New Object() {authRequest}, Me.consultarTiposRetencionesOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarTiposRetencionesOperationCompleted(ByVal arg As Object)
            ' Event field check specific to consultarTiposRetencionesCompleted.
            If (Not (Me.consultarTiposRetencionesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarTiposRetencionesCompleted(Me, New consultarTiposRetencionesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Reply element codigoDescripcionReturn and ConsultarCodigoDescripcionReturnType are
        ''' shared with consultarTiposFormasCancelacion and consultarTiposAjustesOperacion. Only the
        ''' SOAP action and request element tell the three apart.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarTiposMotivosRechazo", RequestElementName:="consultarTiposMotivosRechazoRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposMotivosRechazo(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' Sends authRequest alone.
            Dim results() As Object = Me.Invoke("consultarTiposMotivosRechazo", New Object() {authRequest})
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub consultarTiposMotivosRechazoAsync(ByVal authRequest As AuthRequestType)
            Me.consultarTiposMotivosRechazoAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the callback, then queues the request.
        ''' </summary>
        Public Overloads Sub consultarTiposMotivosRechazoAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarTiposMotivosRechazoOperationCompleted Is Nothing) Then
                Me.consultarTiposMotivosRechazoOperationCompleted = AddressOf Me.OnconsultarTiposMotivosRechazoOperationCompleted
            End If
            ' The name string selects this operation's SOAP action even though its reply type is
            ' shared.
            Me.InvokeAsync("consultarTiposMotivosRechazo", New Object() {authRequest}, Me.consultarTiposMotivosRechazoOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarTiposMotivosRechazoOperationCompleted(ByVal arg As Object)
            ' Each of the three lookups sharing a reply type still raises its own event.
            If (Not (Me.consultarTiposMotivosRechazoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarTiposMotivosRechazoCompleted(Me, New consultarTiposMotivosRechazoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One of the three operations returning ConsultarCodigoDescripcionReturnType; the request
        ''' element is consultarTiposFormasCancelacionRequest.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarTiposFormasCancelacion", RequestElementName:="consultarTiposFormasCancelacionRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposFormasCancelacion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' Only authRequest is sent.
            Dim results() As Object = Me.Invoke("consultarTiposFormasCancelacion", New Object() {authRequest})
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub consultarTiposFormasCancelacionAsync(ByVal authRequest As AuthRequestType)
            Me.consultarTiposFormasCancelacionAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the request in the background.
        ''' </summary>
        Public Overloads Sub consultarTiposFormasCancelacionAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarTiposFormasCancelacionOperationCompleted Is Nothing) Then
                Me.consultarTiposFormasCancelacionOperationCompleted = AddressOf Me.OnconsultarTiposFormasCancelacionOperationCompleted
            End If
            ' Same single-value array as the blocking call.
            Me.InvokeAsync("consultarTiposFormasCancelacion", New Object() {authRequest}, Me.consultarTiposFormasCancelacionOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarTiposFormasCancelacionOperationCompleted(ByVal arg As Object)
            ' Handler for this operation only.
            If (Not (Me.consultarTiposFormasCancelacionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarTiposFormasCancelacionCompleted(Me, New consultarTiposFormasCancelacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends authRequest and idComprobante; the reply element obtenerRemitosReturn becomes
        ''' ObtenerRemitosReturnType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/obtenerRemitos", RequestElementName:="obtenerRemitosRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function obtenerRemitos(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idComprobante As IdComprobanteType) As <System.Xml.Serialization.XmlElementAttribute("obtenerRemitosReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ObtenerRemitosReturnType
            ' Two values by position.
            Dim results() As Object = Me.Invoke("obtenerRemitos", New Object() {authRequest, idComprobante})
            Return CType(results(0),ObtenerRemitosReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub obtenerRemitosAsync(ByVal authRequest As AuthRequestType, ByVal idComprobante As IdComprobanteType)
            Me.obtenerRemitosAsync(authRequest, idComprobante, Nothing)
        End Sub
        
        ''' <summary>
        ''' The background variant; the reply comes through obtenerRemitosCompleted.
        ''' </summary>
        Public Overloads Sub obtenerRemitosAsync(ByVal authRequest As AuthRequestType, ByVal idComprobante As IdComprobanteType, ByVal userState As Object)
            If (Me.obtenerRemitosOperationCompleted Is Nothing) Then
                Me.obtenerRemitosOperationCompleted = AddressOf Me.OnobtenerRemitosOperationCompleted
            End If
            ' The name string must match the blocking function.
            Me.InvokeAsync("obtenerRemitos", New Object() {authRequest, idComprobante}, Me.obtenerRemitosOperationCompleted, userState)
        End Sub
        
        Private Sub OnobtenerRemitosOperationCompleted(ByVal arg As Object)
            ' Checks obtenerRemitosCompletedEvent, the hidden field behind
            ' obtenerRemitosCompleted.
            If (Not (Me.obtenerRemitosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent obtenerRemitosCompleted(Me, New obtenerRemitosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same inputs as obtenerRemitos, but a different action and reply type,
        ''' ConsultarHistorialEstadosComprobanteReturnType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarHistorialEstadosComprobante", RequestElementName:="consultarHistorialEstadosComprobanteRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarHistorialEstadosComprobante(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idComprobante As IdComprobanteType) As <System.Xml.Serialization.XmlElementAttribute("consultarHistorialEstadosComprobanteReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarHistorialEstadosComprobanteReturnType
            ' authRequest and idComprobante in declaration order.
            Dim results() As Object = Me.Invoke("consultarHistorialEstadosComprobante", New Object() {authRequest, idComprobante})
            Return CType(results(0),ConsultarHistorialEstadosComprobanteReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub consultarHistorialEstadosComprobanteAsync(ByVal authRequest As AuthRequestType, ByVal idComprobante As IdComprobanteType)
            Me.consultarHistorialEstadosComprobanteAsync(authRequest, idComprobante, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form; the completion event carries the reply.
        ''' </summary>
        Public Overloads Sub consultarHistorialEstadosComprobanteAsync(ByVal authRequest As AuthRequestType, ByVal idComprobante As IdComprobanteType, ByVal userState As Object)
            If (Me.consultarHistorialEstadosComprobanteOperationCompleted Is Nothing) Then
                Me.consultarHistorialEstadosComprobanteOperationCompleted = AddressOf Me.OnconsultarHistorialEstadosComprobanteOperationCompleted
            End If
            ' The array order matches the blocking function.
            Me.InvokeAsync("consultarHistorialEstadosComprobante", New Object() {authRequest, idComprobante}, Me.consultarHistorialEstadosComprobanteOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarHistorialEstadosComprobanteOperationCompleted(ByVal arg As Object)
            ' Nothing attached means nothing raised.
            If (Not (Me.consultarHistorialEstadosComprobanteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarHistorialEstadosComprobanteCompleted(Me, New consultarHistorialEstadosComprobanteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The counterpart of consultarHistorialEstadosComprobante keyed by idCtaCte. Its reply
        ''' type name also begins with a lower-case c, which counts as the same name as a
        ''' capitalised spelling under Visual Basic's case-insensitive rules.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarHistorialEstadosCtaCte", RequestElementName:="consultarHistorialEstadosCtaCteRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarHistorialEstadosCtaCte(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idCtaCte As IdCtaCteType) As <System.Xml.Serialization.XmlElementAttribute("consultarHistorialEstadosCtaCteReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarHistorialEstadosCtaCteReturnType
            ' Two values: authRequest, idCtaCte.
            Dim results() As Object = Me.Invoke("consultarHistorialEstadosCtaCte", New Object() {authRequest, idCtaCte})
            Return CType(results(0),consultarHistorialEstadosCtaCteReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub consultarHistorialEstadosCtaCteAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType)
            Me.consultarHistorialEstadosCtaCteAsync(authRequest, idCtaCte, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the request and returns at once.
        ''' </summary>
        Public Overloads Sub consultarHistorialEstadosCtaCteAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal userState As Object)
            If (Me.consultarHistorialEstadosCtaCteOperationCompleted Is Nothing) Then
                Me.consultarHistorialEstadosCtaCteOperationCompleted = AddressOf Me.OnconsultarHistorialEstadosCtaCteOperationCompleted
            End If
            ' "consultarHistorialEstadosCtaCte" must stay distinct from
            ' "consultarHistorialEstadosComprobante".
            Me.InvokeAsync("consultarHistorialEstadosCtaCte", New Object() {authRequest, idCtaCte}, Me.consultarHistorialEstadosCtaCteOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarHistorialEstadosCtaCteOperationCompleted(ByVal arg As Object)
            ' The guard on this operation's own event field.
            If (Not (Me.consultarHistorialEstadosCtaCteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarHistorialEstadosCtaCteCompleted(Me, New consultarHistorialEstadosCtaCteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Third operation sharing ConsultarCodigoDescripcionReturnType; only authRequest is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarTiposAjustesOperacion", RequestElementName:="consultarTiposAjustesOperacionRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposAjustesOperacion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' One-value argument array.
            Dim results() As Object = Me.Invoke("consultarTiposAjustesOperacion", New Object() {authRequest})
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub consultarTiposAjustesOperacionAsync(ByVal authRequest As AuthRequestType)
            Me.consultarTiposAjustesOperacionAsync(authRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of consultarTiposAjustesOperacion.
        ''' </summary>
        Public Overloads Sub consultarTiposAjustesOperacionAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarTiposAjustesOperacionOperationCompleted Is Nothing) Then
                Me.consultarTiposAjustesOperacionOperationCompleted = AddressOf Me.OnconsultarTiposAjustesOperacionOperationCompleted
            End If
            ' Same single argument as the blocking call.
            Me.InvokeAsync("consultarTiposAjustesOperacion", New Object() {authRequest}, Me.consultarTiposAjustesOperacionOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarTiposAjustesOperacionOperationCompleted(ByVal arg As Object)
            ' Raises only when consultarTiposAjustesOperacionCompleted has handlers.
            If (Not (Me.consultarTiposAjustesOperacionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarTiposAjustesOperacionCompleted(Me, New consultarTiposAjustesOperacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataType "date" makes XmlSerializer write fechaEmision as an xs:date, so only its
        ''' calendar day is sent and the time of day is dropped. cuitConsultada, like in
        ''' consultarObligadoRecepcion, is always written.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarMontoObligadoRecepcion", RequestElementName:="consultarMontoObligadoRecepcionRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarMontoObligadoRecepcion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitConsultada As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaEmision As Date) As <System.Xml.Serialization.XmlElementAttribute("consultarMontoObligadoRecepcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarMontoObligadoRecepcionReturnType
            ' Three values in declaration order: authRequest, cuitConsultada, fechaEmision.
            Dim results() As Object = Me.Invoke("consultarMontoObligadoRecepcion", New Object() {authRequest, cuitConsultada, fechaEmision})
            Return CType(results(0),ConsultarMontoObligadoRecepcionReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub consultarMontoObligadoRecepcionAsync(ByVal authRequest As AuthRequestType, ByVal cuitConsultada As Long, ByVal fechaEmision As Date)
            Me.consultarMontoObligadoRecepcionAsync(authRequest, cuitConsultada, fechaEmision, Nothing)
        End Sub
        
        ''' <summary>
        ''' The asynchronous path serializes fechaEmision through the blocking function's DataType
        ''' attribute, so it is also sent as a date only.
        ''' </summary>
        Public Overloads Sub consultarMontoObligadoRecepcionAsync(ByVal authRequest As AuthRequestType, ByVal cuitConsultada As Long, ByVal fechaEmision As Date, ByVal userState As Object)
            If (Me.consultarMontoObligadoRecepcionOperationCompleted Is Nothing) Then
                Me.consultarMontoObligadoRecepcionOperationCompleted = AddressOf Me.OnconsultarMontoObligadoRecepcionOperationCompleted
            End If
            ' The name string links this call to that attribute set.
            Me.InvokeAsync("consultarMontoObligadoRecepcion", New Object() {authRequest, cuitConsultada, fechaEmision}, Me.consultarMontoObligadoRecepcionOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarMontoObligadoRecepcionOperationCompleted(ByVal arg As Object)
            ' Checks this operation's event field before raising.
            If (Not (Me.consultarMontoObligadoRecepcionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarMontoObligadoRecepcionCompleted(Me, New consultarMontoObligadoRecepcionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here opcionTransferencia has no ...Specified flag and is always sent, unlike in
        ''' consultarCtasCtes. The reply is the shared OperacionFECredReturnType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/modificarOpcionTransferencia", RequestElementName:="modificarOpcionTransferenciaRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function modificarOpcionTransferencia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idCtaCte As IdCtaCteType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal opcionTransferencia As OpcionTransferenciaSimpleType) As <System.Xml.Serialization.XmlElementAttribute("operacionFECredReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> OperacionFECredReturnType
            ' Three values: authRequest, idCtaCte, opcionTransferencia.
            Dim results() As Object = Me.Invoke("modificarOpcionTransferencia", New Object() {authRequest, idCtaCte, opcionTransferencia})
            Return CType(results(0),OperacionFECredReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub modificarOpcionTransferenciaAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal opcionTransferencia As OpcionTransferenciaSimpleType)
            Me.modificarOpcionTransferenciaAsync(authRequest, idCtaCte, opcionTransferencia, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form; modificarOpcionTransferenciaCompleted reports the outcome.
        ''' </summary>
        Public Overloads Sub modificarOpcionTransferenciaAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal opcionTransferencia As OpcionTransferenciaSimpleType, ByVal userState As Object)
            If (Me.modificarOpcionTransferenciaOperationCompleted Is Nothing) Then
                Me.modificarOpcionTransferenciaOperationCompleted = AddressOf Me.OnmodificarOpcionTransferenciaOperationCompleted
            End If
            ' The array order matches the blocking function's parameters.
            Me.InvokeAsync("modificarOpcionTransferencia", New Object() {authRequest, idCtaCte, opcionTransferencia}, Me.modificarOpcionTransferenciaOperationCompleted, userState)
        End Sub
        
        Private Sub OnmodificarOpcionTransferenciaOperationCompleted(ByVal arg As Object)
            ' The last operation's guard follows the same rule: no subscribers, no event.
            If (Not (Me.modificarOpcionTransferenciaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent modificarOpcionTransferenciaCompleted(Me, New modificarOpcionTransferenciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base method and forwards the state unchanged. The base method stops the
        ''' pending ...Async call started with the same userState, and that call's completion event
        ''' reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Despite its name, this checks only the host and port and never touches the file system.
        ''' True means the host is localhost and the port is 1024 or above.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Returning False for Nothing keeps the Uri constructor below from receiving it.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri needs an absolute address. A relative or malformed string throws
            ' UriFormatException, which reaches whoever called the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Example: host LOCALHOST with port 8080 gives True because the compare ignores case.
            ' localhost on port 80 gives False, and so does a numeric loopback address, since only
            ' the literal host name is compared.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
End Namespace
