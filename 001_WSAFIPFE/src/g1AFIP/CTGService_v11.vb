' Wraps a remote SOAP endpoint in a client proxy. Each remote operation gets three things: a
' blocking method that calls Invoke and casts the first result, a pair of Async overloads that
' call InvokeAsync, and a private callback that later raises a matching Completed event. All
' operations share the base class connection settings. This class shadows Url and
' UseDefaultCredentials so that default credentials turned on for a local endpoint are turned off
' again when the proxy is pointed elsewhere. The constructor takes the endpoint from application
' settings, so a caller that needs another endpoint must assign Url after construction and before
' calling any operation.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace g1AFIP
    
    ''' <summary>
    ''' Each synchronous method blocks until the reply is read or a failure is thrown. SOAP faults
    ''' reach the caller as exceptions from Invoke, while on the async path they arrive in the Error
    ''' value of the completion arguments and are not thrown. The SoapDocumentMethod action strings
    ''' below are sent as the SOAPAction of each request, so they must stay equal to what the server
    ''' expects.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CTGServiceBinding", [Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class CTGService_v11
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callbacks, one per remote operation. Each is Nothing until its Async method
        ''' first runs, then holds a delegate that is reused for every later async call of that
        ''' operation on this instance.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Shared by both solicitarCTGInicialAsync overloads, since the overload without userState
        ''' forwards to the other one.
        ''' </summary>
        Private solicitarCTGInicialOperationCompleted As System.Threading.SendOrPostCallback
        
        Private solicitarCTGDatoPendienteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private anularCTGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private confirmarArriboOperationCompleted As System.Threading.SendOrPostCallback
        
        Private desviarCTGAOtroEstablecimientoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private desviarCTGAOtroDestinoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private rechazarCTGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private confirmarDefinitivoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarCTGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarCTGRechazadosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarCTGActivosPorPatenteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarConstanciaCTGPDFOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarEstablecimientosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarCosechasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarProvinciasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarLocalidadesPorProvinciaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarEspeciesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarDetalleCTGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarCTGExcelOperationCompleted As System.Threading.SendOrPostCallback
        
        Private regresarAOrigenCTGRechazadoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback field for the last operation; like every field above it, it is written only by
        ''' its own Async method and read only when passed to InvokeAsync.
        ''' </summary>
        Private cambiarDestinoDestinatarioCTGRechazadoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials is owned by a caller, or by a non-local starting
        ''' URL, rather than switched on by the constructor for a local endpoint. The Url setter
        ''' reads it to decide whether it may turn those credentials off again; True means the
        ''' setting must be left alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Starts from the endpoint stored in application settings and turns on the process's
        ''' default credentials only when IsLocalFileSystemWebService judges that endpoint local.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowing Url setter below. The base URL has not been assigned yet,
            ' so when it is still Nothing or String.Empty the setter finds no earlier local URL
            ' and skips its credential reset.
            Me.Url = My.MySettings.Default.WSAFIPFE_g1AFIP_CTGService_v1_0
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowing property also sets
                ' useDefaultCredentialsSetExplicitly to True as a side effect, so the next line
                ' must come after this one to set it back to False. Swapping the two lines would
                ' leave the flag True, and a later Url change would then never clear these
                ' credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local starting endpoint the flag becomes True without touching
                ' credentials, so later Url assignments leave UseDefaultCredentials exactly as the
                ' caller sets it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so credential handling can react to endpoint changes. Code that
        ''' holds this object through a base-class reference calls the base property directly and
        ''' bypasses the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current URL is local, credentials were
                ' turned on by the constructor and not by a caller, and the new URL is not local.
                ' Example: built against localhost on port 8080 and then set to a remote host,
                ' default credentials are switched off before the new URL is stored; set instead
                ' to localhost on another port of 1024 or higher, they stay on. Because AndAlso
                ' short-circuits, the new value is parsed only when the first two conditions
                ' already hold.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False;
                    ' assigning Me.UseDefaultCredentials instead would mark the setting as
                    ' caller-chosen.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored after the check because the check needs the old value still held in
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every assignment made by a caller is remembered as
        ''' explicit.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Only the constructor ever sets this flag back to False. After a caller assigns
                ' this property, even to False, later Url changes never alter credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event is raised when an Async call of the matching operation finishes, and only if
        ''' a handler is attached at that moment; success, failure and cancellation all arrive
        ''' through the Error and Cancelled values in the arguments.
        ''' </summary>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        Public Event solicitarCTGInicialCompleted As solicitarCTGInicialCompletedEventHandler
        
        Public Event solicitarCTGDatoPendienteCompleted As solicitarCTGDatoPendienteCompletedEventHandler
        
        Public Event anularCTGCompleted As anularCTGCompletedEventHandler
        
        Public Event confirmarArriboCompleted As confirmarArriboCompletedEventHandler
        
        Public Event desviarCTGAOtroEstablecimientoCompleted As desviarCTGAOtroEstablecimientoCompletedEventHandler
        
        Public Event desviarCTGAOtroDestinoCompleted As desviarCTGAOtroDestinoCompletedEventHandler
        
        Public Event rechazarCTGCompleted As rechazarCTGCompletedEventHandler
        
        Public Event confirmarDefinitivoCompleted As confirmarDefinitivoCompletedEventHandler
        
        Public Event consultarCTGCompleted As consultarCTGCompletedEventHandler
        
        Public Event consultarCTGRechazadosCompleted As consultarCTGRechazadosCompletedEventHandler
        
        Public Event consultarCTGActivosPorPatenteCompleted As consultarCTGActivosPorPatenteCompletedEventHandler
        
        Public Event consultarConstanciaCTGPDFCompleted As consultarConstanciaCTGPDFCompletedEventHandler
        
        Public Event consultarEstablecimientosCompleted As consultarEstablecimientosCompletedEventHandler
        
        Public Event consultarCosechasCompleted As consultarCosechasCompletedEventHandler
        
        Public Event consultarProvinciasCompleted As consultarProvinciasCompletedEventHandler
        
        Public Event consultarLocalidadesPorProvinciaCompleted As consultarLocalidadesPorProvinciaCompletedEventHandler
        
        Public Event consultarEspeciesCompleted As consultarEspeciesCompletedEventHandler
        
        Public Event consultarDetalleCTGCompleted As consultarDetalleCTGCompletedEventHandler
        
        ''' <summary>
        ''' Raised only for consultarCTGExcelAsync, even though that call takes the same request
        ''' type as consultarCTGAsync, because every operation has its own callback field and event.
        ''' </summary>
        Public Event consultarCTGExcelCompleted As consultarCTGExcelCompletedEventHandler
        
        Public Event regresarAOrigenCTGRechazadoCompleted As regresarAOrigenCTGRechazadoCompletedEventHandler
        
        ''' <summary>
        ''' Last of the Completed events; each one is raised in exactly one On...OperationCompleted
        ''' method below and nowhere else.
        ''' </summary>
        Public Event cambiarDestinoDestinatarioCTGRechazadoCompleted As cambiarDestinoDestinatarioCTGRechazadoCompletedEventHandler
        
        ''' <summary>
        ''' Unlike every other operation here, this one uses the Bare parameter style. The request
        ''' carries no argument element, and the reply element dummyResponse is read directly as the
        ''' return value instead of being unwrapped from a response child.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/dummy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("dummyResponse", [Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")> dummyResponseType
            ' New Object(-1) {} declares an upper bound of -1, which in VB makes a zero-length
            ' argument array, matching an operation with no parameters. Invoke returns the decoded
            ' reply values with the return value at index 0.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' SOAP faults and transport errors are thrown by Invoke, so this cast runs only on a
            ' normal reply; if results(0) is Nothing, CType returns Nothing rather than throwing.
            Return CType(results(0),dummyResponseType)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so completion handlers cannot tell this call apart from
        ''' other calls made the same way.
        ''' </summary>
        Public Overloads Sub dummyAsync()
            Me.dummyAsync(Nothing)
        End Sub
        
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' Builds the callback delegate once and caches it in the field, so repeated async
            ' calls reuse one delegate instead of creating a new one each time.
            If (Me.dummyOperationCompleted Is Nothing) Then
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' Returns at once while the request runs in the background. The base class later calls
            ' dummyOperationCompleted with an InvokeCompletedEventArgs, passing userState through
            ' unchanged so handlers can match replies to calls.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's completion data typed as Object and repackages it into the
        ''' operation-specific dummyCompletedEventArgs.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' dummyCompletedEvent is the delegate field that VB declares implicitly for the
            ' dummyCompleted event. Testing it first skips building arguments when no handler is
            ' attached, and in that case the reply, and any error, is dropped silently.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                ' The cast assumes the base class delivers InvokeCompletedEventArgs here; its
                ' Results array holds the decoded reply values, with the return value at index 0
                ' as on the synchronous path.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped style: the request element is named after the operation in the service
        ''' namespace, and the argument goes inside it as an unqualified child named request. The
        ''' return value is read from the reply's unqualified response child.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/solicitarCTGInicial", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function solicitarCTGInicial(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As solicitarCTGInicialRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> solicitarCTGReturnType
            Dim results() As Object = Me.Invoke("solicitarCTGInicial", New Object() {request})
            ' solicitarCTGReturnType is also what solicitarCTGDatoPendiente returns, so callers
            ' can handle both replies with one code path.
            Return CType(results(0),solicitarCTGReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState; both overloads share one cached callback and one
        ''' Completed event.
        ''' </summary>
        Public Overloads Sub solicitarCTGInicialAsync(ByVal request As solicitarCTGInicialRequestType)
            Me.solicitarCTGInicialAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub solicitarCTGInicialAsync(ByVal request As solicitarCTGInicialRequestType, ByVal userState As Object)
            If (Me.solicitarCTGInicialOperationCompleted Is Nothing) Then
                Me.solicitarCTGInicialOperationCompleted = AddressOf Me.OnsolicitarCTGInicialOperationCompleted
            End If
            ' The base class looks the operation up by this name string among the methods that
            ' carry SoapDocumentMethod attributes, so it must equal this Function's name; renaming
            ' only one of them makes the call fail at run time.
            Me.InvokeAsync("solicitarCTGInicial", New Object() {request}, Me.solicitarCTGInicialOperationCompleted, userState)
        End Sub
        
        Private Sub OnsolicitarCTGInicialOperationCompleted(ByVal arg As Object)
            If (Not (Me.solicitarCTGInicialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the proxy itself as sender, so one handler attached to
                ' several proxies can tell them apart.
                RaiseEvent solicitarCTGInicialCompleted(Me, New solicitarCTGInicialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapping and namespaces as solicitarCTGInicial; only the action, the operation name
        ''' and the request type differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/solicitarCTGDatoPendiente", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function solicitarCTGDatoPendiente(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As solicitarCTGDatoPendienteRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> solicitarCTGReturnType
            ' Invoke, like InvokeAsync, finds the serialization data for the call by this string,
            ' so its spelling must match the Function name exactly.
            Dim results() As Object = Me.Invoke("solicitarCTGDatoPendiente", New Object() {request})
            Return CType(results(0),solicitarCTGReturnType)
        End Function
        
        Public Overloads Sub solicitarCTGDatoPendienteAsync(ByVal request As solicitarCTGDatoPendienteRequestType)
            Me.solicitarCTGDatoPendienteAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub solicitarCTGDatoPendienteAsync(ByVal request As solicitarCTGDatoPendienteRequestType, ByVal userState As Object)
            If (Me.solicitarCTGDatoPendienteOperationCompleted Is Nothing) Then
                Me.solicitarCTGDatoPendienteOperationCompleted = AddressOf Me.OnsolicitarCTGDatoPendienteOperationCompleted
            End If
            ' Overlapping async calls are started freely; in the Completed event they are told
            ' apart only by userState, so each call that may run alongside others should get its
            ' own state object.
            Me.InvokeAsync("solicitarCTGDatoPendiente", New Object() {request}, Me.solicitarCTGDatoPendienteOperationCompleted, userState)
        End Sub
        
        Private Sub OnsolicitarCTGDatoPendienteOperationCompleted(ByVal arg As Object)
            If (Not (Me.solicitarCTGDatoPendienteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent solicitarCTGDatoPendienteCompleted(Me, New solicitarCTGDatoPendienteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns operacionCTGReturnType, the reply type shared by eight operations: anularCTG,
        ''' confirmarArribo, both desviar operations, rechazarCTG, confirmarDefinitivo,
        ''' regresarAOrigenCTGRechazado and cambiarDestinoDestinatarioCTGRechazado. Code that
        ''' inspects one of these replies therefore works for all of them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/anularCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function anularCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As anularCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' Any exception from Invoke propagates unchanged; this method adds no retry or
            ' handling of its own.
            Dim results() As Object = Me.Invoke("anularCTG", New Object() {request})
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        Public Overloads Sub anularCTGAsync(ByVal request As anularCTGRequestType)
            Me.anularCTGAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub anularCTGAsync(ByVal request As anularCTGRequestType, ByVal userState As Object)
            If (Me.anularCTGOperationCompleted Is Nothing) Then
                Me.anularCTGOperationCompleted = AddressOf Me.OnanularCTGOperationCompleted
            End If
            ' Both anularCTGAsync overloads end here, and the cached delegate in
            ' anularCTGOperationCompleted is passed on every call.
            Me.InvokeAsync("anularCTG", New Object() {request}, Me.anularCTGOperationCompleted, userState)
        End Sub
        
        Private Sub OnanularCTGOperationCompleted(ByVal arg As Object)
            ' Cancelled is True in the forwarded arguments when CancelAsync was called with this
            ' call's userState before the call finished.
            If (Not (Me.anularCTGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent anularCTGCompleted(Me, New anularCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/confirmarArribo", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function confirmarArribo(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As confirmarArriboRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            Dim results() As Object = Me.Invoke("confirmarArribo", New Object() {request})
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        Public Overloads Sub confirmarArriboAsync(ByVal request As confirmarArriboRequestType)
            Me.confirmarArriboAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub confirmarArriboAsync(ByVal request As confirmarArriboRequestType, ByVal userState As Object)
            If (Me.confirmarArriboOperationCompleted Is Nothing) Then
                Me.confirmarArriboOperationCompleted = AddressOf Me.OnconfirmarArriboOperationCompleted
            End If
            Me.InvokeAsync("confirmarArribo", New Object() {request}, Me.confirmarArriboOperationCompleted, userState)
        End Sub
        
        Private Sub OnconfirmarArriboOperationCompleted(ByVal arg As Object)
            If (Not (Me.confirmarArriboCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler that throws runs inside this callback with no Try around it, so its
                ' exception is not caught here.
                RaiseEvent confirmarArriboCompleted(Me, New confirmarArriboCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Pairs with desviarCTGAOtroDestino below: separate actions and request types, but the
        ''' same operacionCTGReturnType reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/desviarCTGAOtroEstablecimiento", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function desviarCTGAOtroEstablecimiento(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As desviarCTGAOtroEstablecimientoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            Dim results() As Object = Me.Invoke("desviarCTGAOtroEstablecimiento", New Object() {request})
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        Public Overloads Sub desviarCTGAOtroEstablecimientoAsync(ByVal request As desviarCTGAOtroEstablecimientoRequestType)
            Me.desviarCTGAOtroEstablecimientoAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub desviarCTGAOtroEstablecimientoAsync(ByVal request As desviarCTGAOtroEstablecimientoRequestType, ByVal userState As Object)
            If (Me.desviarCTGAOtroEstablecimientoOperationCompleted Is Nothing) Then
                Me.desviarCTGAOtroEstablecimientoOperationCompleted = AddressOf Me.OndesviarCTGAOtroEstablecimientoOperationCompleted
            End If
            Me.InvokeAsync("desviarCTGAOtroEstablecimiento", New Object() {request}, Me.desviarCTGAOtroEstablecimientoOperationCompleted, userState)
        End Sub
        
        Private Sub OndesviarCTGAOtroEstablecimientoOperationCompleted(ByVal arg As Object)
            If (Not (Me.desviarCTGAOtroEstablecimientoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent desviarCTGAOtroEstablecimientoCompleted(Me, New desviarCTGAOtroEstablecimientoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/desviarCTGAOtroDestino", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function desviarCTGAOtroDestino(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As desviarCTGAOtroDestinoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            Dim results() As Object = Me.Invoke("desviarCTGAOtroDestino", New Object() {request})
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        Public Overloads Sub desviarCTGAOtroDestinoAsync(ByVal request As desviarCTGAOtroDestinoRequestType)
            Me.desviarCTGAOtroDestinoAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub desviarCTGAOtroDestinoAsync(ByVal request As desviarCTGAOtroDestinoRequestType, ByVal userState As Object)
            If (Me.desviarCTGAOtroDestinoOperationCompleted Is Nothing) Then
                Me.desviarCTGAOtroDestinoOperationCompleted = AddressOf Me.OndesviarCTGAOtroDestinoOperationCompleted
            End If
            Me.InvokeAsync("desviarCTGAOtroDestino", New Object() {request}, Me.desviarCTGAOtroDestinoOperationCompleted, userState)
        End Sub
        
        Private Sub OndesviarCTGAOtroDestinoOperationCompleted(ByVal arg As Object)
            If (Not (Me.desviarCTGAOtroDestinoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent desviarCTGAOtroDestinoCompleted(Me, New desviarCTGAOtroDestinoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/rechazarCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rechazarCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As rechazarCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' CType checks the runtime type; if results(0) held an object of another type, it
            ' would throw InvalidCastException rather than return a partial value.
            Dim results() As Object = Me.Invoke("rechazarCTG", New Object() {request})
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        Public Overloads Sub rechazarCTGAsync(ByVal request As rechazarCTGRequestType)
            Me.rechazarCTGAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub rechazarCTGAsync(ByVal request As rechazarCTGRequestType, ByVal userState As Object)
            If (Me.rechazarCTGOperationCompleted Is Nothing) Then
                Me.rechazarCTGOperationCompleted = AddressOf Me.OnrechazarCTGOperationCompleted
            End If
            Me.InvokeAsync("rechazarCTG", New Object() {request}, Me.rechazarCTGOperationCompleted, userState)
        End Sub
        
        Private Sub OnrechazarCTGOperationCompleted(ByVal arg As Object)
            If (Not (Me.rechazarCTGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent rechazarCTGCompleted(Me, New rechazarCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/confirmarDefinitivo", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function confirmarDefinitivo(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As confirmarDefinitivoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            Dim results() As Object = Me.Invoke("confirmarDefinitivo", New Object() {request})
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        Public Overloads Sub confirmarDefinitivoAsync(ByVal request As confirmarDefinitivoRequestType)
            Me.confirmarDefinitivoAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub confirmarDefinitivoAsync(ByVal request As confirmarDefinitivoRequestType, ByVal userState As Object)
            If (Me.confirmarDefinitivoOperationCompleted Is Nothing) Then
                Me.confirmarDefinitivoOperationCompleted = AddressOf Me.OnconfirmarDefinitivoOperationCompleted
            End If
            Me.InvokeAsync("confirmarDefinitivo", New Object() {request}, Me.confirmarDefinitivoOperationCompleted, userState)
        End Sub
        
        Private Sub OnconfirmarDefinitivoOperationCompleted(ByVal arg As Object)
            If (Not (Me.confirmarDefinitivoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent confirmarDefinitivoCompleted(Me, New confirmarDefinitivoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' consultarCTGRequestType is also the argument of consultarCTGExcel, so one request object
        ''' can be built once and sent to either query; only the action and the reply type differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/consultarCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGReturnType
            Dim results() As Object = Me.Invoke("consultarCTG", New Object() {request})
            Return CType(results(0),consultarCTGReturnType)
        End Function
        
        Public Overloads Sub consultarCTGAsync(ByVal request As consultarCTGRequestType)
            Me.consultarCTGAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub consultarCTGAsync(ByVal request As consultarCTGRequestType, ByVal userState As Object)
            If (Me.consultarCTGOperationCompleted Is Nothing) Then
                Me.consultarCTGOperationCompleted = AddressOf Me.OnconsultarCTGOperationCompleted
            End If
            Me.InvokeAsync("consultarCTG", New Object() {request}, Me.consultarCTGOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarCTGOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCTGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarCTGCompleted(Me, New consultarCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/consultarCTGRechazados", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTGRechazados(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGRechazadosRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGRechazadosReturnType
            Dim results() As Object = Me.Invoke("consultarCTGRechazados", New Object() {request})
            Return CType(results(0),consultarCTGRechazadosReturnType)
        End Function
        
        Public Overloads Sub consultarCTGRechazadosAsync(ByVal request As consultarCTGRechazadosRequestType)
            Me.consultarCTGRechazadosAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub consultarCTGRechazadosAsync(ByVal request As consultarCTGRechazadosRequestType, ByVal userState As Object)
            If (Me.consultarCTGRechazadosOperationCompleted Is Nothing) Then
                Me.consultarCTGRechazadosOperationCompleted = AddressOf Me.OnconsultarCTGRechazadosOperationCompleted
            End If
            Me.InvokeAsync("consultarCTGRechazados", New Object() {request}, Me.consultarCTGRechazadosOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarCTGRechazadosOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCTGRechazadosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarCTGRechazadosCompleted(Me, New consultarCTGRechazadosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/consultarCTGActivosPorPatente", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTGActivosPorPatente(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGActivosPorPatenteRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGActivosPorPatenteReturnType
            Dim results() As Object = Me.Invoke("consultarCTGActivosPorPatente", New Object() {request})
            Return CType(results(0),consultarCTGActivosPorPatenteReturnType)
        End Function
        
        Public Overloads Sub consultarCTGActivosPorPatenteAsync(ByVal request As consultarCTGActivosPorPatenteRequestType)
            Me.consultarCTGActivosPorPatenteAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub consultarCTGActivosPorPatenteAsync(ByVal request As consultarCTGActivosPorPatenteRequestType, ByVal userState As Object)
            If (Me.consultarCTGActivosPorPatenteOperationCompleted Is Nothing) Then
                Me.consultarCTGActivosPorPatenteOperationCompleted = AddressOf Me.OnconsultarCTGActivosPorPatenteOperationCompleted
            End If
            Me.InvokeAsync("consultarCTGActivosPorPatente", New Object() {request}, Me.consultarCTGActivosPorPatenteOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarCTGActivosPorPatenteOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCTGActivosPorPatenteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarCTGActivosPorPatenteCompleted(Me, New consultarCTGActivosPorPatenteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns only the deserialized reply object; the proxy neither decodes nor saves any file
        ''' content from it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/consultarConstanciaCTGPDF", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarConstanciaCTGPDF(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarConstanciaCTGPDFRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarConstanciaCTGPDFReturnType
            Dim results() As Object = Me.Invoke("consultarConstanciaCTGPDF", New Object() {request})
            Return CType(results(0),consultarConstanciaCTGPDFReturnType)
        End Function
        
        Public Overloads Sub consultarConstanciaCTGPDFAsync(ByVal request As consultarConstanciaCTGPDFRequestType)
            Me.consultarConstanciaCTGPDFAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub consultarConstanciaCTGPDFAsync(ByVal request As consultarConstanciaCTGPDFRequestType, ByVal userState As Object)
            If (Me.consultarConstanciaCTGPDFOperationCompleted Is Nothing) Then
                Me.consultarConstanciaCTGPDFOperationCompleted = AddressOf Me.OnconsultarConstanciaCTGPDFOperationCompleted
            End If
            Me.InvokeAsync("consultarConstanciaCTGPDF", New Object() {request}, Me.consultarConstanciaCTGPDFOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarConstanciaCTGPDFOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarConstanciaCTGPDFCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarConstanciaCTGPDFCompleted(Me, New consultarConstanciaCTGPDFCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The lookup operations from here through consultarEspecies follow the same Invoke and
        ''' InvokeAsync pattern, each with its own request, reply, callback field and event.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/consultarEstablecimientos", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarEstablecimientos(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarEstablecimientosRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarEstablecimientosReturnType
            Dim results() As Object = Me.Invoke("consultarEstablecimientos", New Object() {request})
            Return CType(results(0),consultarEstablecimientosReturnType)
        End Function
        
        Public Overloads Sub consultarEstablecimientosAsync(ByVal request As consultarEstablecimientosRequestType)
            Me.consultarEstablecimientosAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub consultarEstablecimientosAsync(ByVal request As consultarEstablecimientosRequestType, ByVal userState As Object)
            If (Me.consultarEstablecimientosOperationCompleted Is Nothing) Then
                Me.consultarEstablecimientosOperationCompleted = AddressOf Me.OnconsultarEstablecimientosOperationCompleted
            End If
            Me.InvokeAsync("consultarEstablecimientos", New Object() {request}, Me.consultarEstablecimientosOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarEstablecimientosOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarEstablecimientosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarEstablecimientosCompleted(Me, New consultarEstablecimientosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/consultarCosechas", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCosechas(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCosechasRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCosechasReturnType
            Dim results() As Object = Me.Invoke("consultarCosechas", New Object() {request})
            Return CType(results(0),consultarCosechasReturnType)
        End Function
        
        Public Overloads Sub consultarCosechasAsync(ByVal request As consultarCosechasRequestType)
            Me.consultarCosechasAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub consultarCosechasAsync(ByVal request As consultarCosechasRequestType, ByVal userState As Object)
            If (Me.consultarCosechasOperationCompleted Is Nothing) Then
                Me.consultarCosechasOperationCompleted = AddressOf Me.OnconsultarCosechasOperationCompleted
            End If
            Me.InvokeAsync("consultarCosechas", New Object() {request}, Me.consultarCosechasOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarCosechasOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCosechasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarCosechasCompleted(Me, New consultarCosechasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The return element here is named consultarProvinciasResponse, not response as in the
        ''' other wrapped operations. The name must match the element the service sends, so it
        ''' cannot be changed to response without changing where the reply is read from.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/consultarProvincias", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarProvincias(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarProvinciasRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarProvinciasResponse", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarProvinciasReturnType
            Dim results() As Object = Me.Invoke("consultarProvincias", New Object() {request})
            Return CType(results(0),consultarProvinciasReturnType)
        End Function
        
        Public Overloads Sub consultarProvinciasAsync(ByVal request As consultarProvinciasRequestType)
            Me.consultarProvinciasAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub consultarProvinciasAsync(ByVal request As consultarProvinciasRequestType, ByVal userState As Object)
            If (Me.consultarProvinciasOperationCompleted Is Nothing) Then
                Me.consultarProvinciasOperationCompleted = AddressOf Me.OnconsultarProvinciasOperationCompleted
            End If
            Me.InvokeAsync("consultarProvincias", New Object() {request}, Me.consultarProvinciasOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarProvinciasOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarProvinciasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarProvinciasCompleted(Me, New consultarProvinciasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action string is split across two lines with &amp;; the pieces join into one
        ''' constant, so no space or line break ends up in the sent action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/consultarLocalidadesPorPr"& _ 
            "ovincia", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarLocalidadesPorProvincia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarLocalidadesPorProvinciaRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarLocalidadesPorProvinciaReturnType
            Dim results() As Object = Me.Invoke("consultarLocalidadesPorProvincia", New Object() {request})
            Return CType(results(0),consultarLocalidadesPorProvinciaReturnType)
        End Function
        
        Public Overloads Sub consultarLocalidadesPorProvinciaAsync(ByVal request As consultarLocalidadesPorProvinciaRequestType)
            Me.consultarLocalidadesPorProvinciaAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub consultarLocalidadesPorProvinciaAsync(ByVal request As consultarLocalidadesPorProvinciaRequestType, ByVal userState As Object)
            If (Me.consultarLocalidadesPorProvinciaOperationCompleted Is Nothing) Then
                Me.consultarLocalidadesPorProvinciaOperationCompleted = AddressOf Me.OnconsultarLocalidadesPorProvinciaOperationCompleted
            End If
            ' Same cached-callback pattern as every other operation; the delegate field is filled
            ' on the first call, and later calls reuse it.
            Me.InvokeAsync("consultarLocalidadesPorProvincia", New Object() {request}, Me.consultarLocalidadesPorProvinciaOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarLocalidadesPorProvinciaOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarLocalidadesPorProvinciaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarLocalidadesPorProvinciaCompleted(Me, New consultarLocalidadesPorProvinciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/consultarEspecies", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarEspecies(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarEspeciesRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarEspeciesReturnType
            Dim results() As Object = Me.Invoke("consultarEspecies", New Object() {request})
            Return CType(results(0),consultarEspeciesReturnType)
        End Function
        
        Public Overloads Sub consultarEspeciesAsync(ByVal request As consultarEspeciesRequestType)
            Me.consultarEspeciesAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub consultarEspeciesAsync(ByVal request As consultarEspeciesRequestType, ByVal userState As Object)
            If (Me.consultarEspeciesOperationCompleted Is Nothing) Then
                Me.consultarEspeciesOperationCompleted = AddressOf Me.OnconsultarEspeciesOperationCompleted
            End If
            Me.InvokeAsync("consultarEspecies", New Object() {request}, Me.consultarEspeciesOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarEspeciesOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarEspeciesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarEspeciesCompleted(Me, New consultarEspeciesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/consultarDetalleCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarDetalleCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarDetalleCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarDetalleCTGReturnType
            Dim results() As Object = Me.Invoke("consultarDetalleCTG", New Object() {request})
            Return CType(results(0),consultarDetalleCTGReturnType)
        End Function
        
        Public Overloads Sub consultarDetalleCTGAsync(ByVal request As consultarDetalleCTGRequestType)
            Me.consultarDetalleCTGAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub consultarDetalleCTGAsync(ByVal request As consultarDetalleCTGRequestType, ByVal userState As Object)
            If (Me.consultarDetalleCTGOperationCompleted Is Nothing) Then
                Me.consultarDetalleCTGOperationCompleted = AddressOf Me.OnconsultarDetalleCTGOperationCompleted
            End If
            Me.InvokeAsync("consultarDetalleCTG", New Object() {request}, Me.consultarDetalleCTGOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarDetalleCTGOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarDetalleCTGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarDetalleCTGCompleted(Me, New consultarDetalleCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes consultarCTGRequestType, the same request type as consultarCTG, but returns
        ''' consultarCTGExcelReturnType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/consultarCTGExcel", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTGExcel(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGExcelReturnType
            ' New Object() {request} always has length 1, and a Nothing request still occupies
            ' that single slot.
            Dim results() As Object = Me.Invoke("consultarCTGExcel", New Object() {request})
            Return CType(results(0),consultarCTGExcelReturnType)
        End Function
        
        Public Overloads Sub consultarCTGExcelAsync(ByVal request As consultarCTGRequestType)
            Me.consultarCTGExcelAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both Excel overloads take consultarCTGRequestType, yet they report through
        ''' consultarCTGExcelCompleted and never through consultarCTGCompleted.
        ''' </summary>
        Public Overloads Sub consultarCTGExcelAsync(ByVal request As consultarCTGRequestType, ByVal userState As Object)
            If (Me.consultarCTGExcelOperationCompleted Is Nothing) Then
                Me.consultarCTGExcelOperationCompleted = AddressOf Me.OnconsultarCTGExcelOperationCompleted
            End If
            Me.InvokeAsync("consultarCTGExcel", New Object() {request}, Me.consultarCTGExcelOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarCTGExcelOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCTGExcelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarCTGExcelCompleted(Me, New consultarCTGExcelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another action string split with &amp; across two lines; the halves join into one
        ''' constant equal to the service's action for this operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/regresarAOrigenCTGRechazad"& _ 
            "o", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function regresarAOrigenCTGRechazado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As regresarAOrigenCTGRechazadoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            Dim results() As Object = Me.Invoke("regresarAOrigenCTGRechazado", New Object() {request})
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        Public Overloads Sub regresarAOrigenCTGRechazadoAsync(ByVal request As regresarAOrigenCTGRechazadoRequestType)
            Me.regresarAOrigenCTGRechazadoAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub regresarAOrigenCTGRechazadoAsync(ByVal request As regresarAOrigenCTGRechazadoRequestType, ByVal userState As Object)
            If (Me.regresarAOrigenCTGRechazadoOperationCompleted Is Nothing) Then
                Me.regresarAOrigenCTGRechazadoOperationCompleted = AddressOf Me.OnregresarAOrigenCTGRechazadoOperationCompleted
            End If
            Me.InvokeAsync("regresarAOrigenCTGRechazado", New Object() {request}, Me.regresarAOrigenCTGRechazadoOperationCompleted, userState)
        End Sub
        
        Private Sub OnregresarAOrigenCTGRechazadoOperationCompleted(ByVal arg As Object)
            If (Not (Me.regresarAOrigenCTGRechazadoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent regresarAOrigenCTGRechazadoCompleted(Me, New regresarAOrigenCTGRechazadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Split the same way as the two long action strings above; the joined constant is the one
        ''' sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/cambiarDestinoDestinatarioC"& _ 
            "TGRechazado", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cambiarDestinoDestinatarioCTGRechazado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As cambiarDestinoDestinatarioCTGRechazadoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            Dim results() As Object = Me.Invoke("cambiarDestinoDestinatarioCTGRechazado", New Object() {request})
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        Public Overloads Sub cambiarDestinoDestinatarioCTGRechazadoAsync(ByVal request As cambiarDestinoDestinatarioCTGRechazadoRequestType)
            Me.cambiarDestinoDestinatarioCTGRechazadoAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub cambiarDestinoDestinatarioCTGRechazadoAsync(ByVal request As cambiarDestinoDestinatarioCTGRechazadoRequestType, ByVal userState As Object)
            If (Me.cambiarDestinoDestinatarioCTGRechazadoOperationCompleted Is Nothing) Then
                Me.cambiarDestinoDestinatarioCTGRechazadoOperationCompleted = AddressOf Me.OncambiarDestinoDestinatarioCTGRechazadoOperationCompleted
            End If
            ' A second async call while the first is still pending reuses the same callback, so
            ' each completion raises this operation's event once, in whatever order the replies
            ' finish.
            Me.InvokeAsync("cambiarDestinoDestinatarioCTGRechazado", New Object() {request}, Me.cambiarDestinoDestinatarioCTGRechazadoOperationCompleted, userState)
        End Sub
        
        Private Sub OncambiarDestinoDestinatarioCTGRechazadoOperationCompleted(ByVal arg As Object)
            If (Not (Me.cambiarDestinoDestinatarioCTGRechazadoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Last per-operation handler; every On...OperationCompleted method differs only in
                ' the event it raises and the argument class it builds.
                RaiseEvent cambiarDestinoDestinatarioCTGRechazadoCompleted(Me, New cambiarDestinoDestinatarioCTGRechazadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base method only to forward to it. It cancels the pending async call that
        ''' was started with this userState, which then completes with Cancelled set instead of a
        ''' result; synchronous calls are not affected.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats a URL as local only when its host name is localhost, in any letter case, and its
        ''' port is 1024 or higher. The result decides whether the constructor turns default
        ''' credentials on and whether the Url setter may turn them off.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and String.Empty give False without parsing, which keeps the Url setter from
            ' failing while the base URL is unset.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New System.Uri throws UriFormatException for a non-empty string that is not an
            ' absolute URI, so such a value makes the constructor or the Url setter throw from
            ' here.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Worked cases: localhost on port 8080 gives True, and LOCALHOST on 8080 also gives
            ' True because the compare ignores case. Localhost with no port uses the scheme
            ' default, 80 for http, which is below 1024 and gives False. A numeric loopback
            ' address gives False because only the name localhost is compared.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
        
    End Class
    
End Namespace
