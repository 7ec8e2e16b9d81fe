Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace g1AFIPTest
    
    ''' <summary>
    ''' Generated SOAP client for the CTGService_v1.0 binding. Every operation comes in three forms:
    ''' a blocking function, a pair of XAsync methods that return at once and later raise
    ''' XCompleted, and a private callback that turns the base class's completion arguments into the
    ''' typed event. The serializer builds the envelope from the SOAP action strings, namespaces and
    ''' element names in the attributes. Editing one by hand changes what is sent and what reply can
    ''' be read.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CTGServiceBinding", [Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/")>  _
    Public Class CTGService_v10
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One completion delegate per operation. Each stays Nothing until the matching XAsync
        ''' method first runs, then is reused for every later asynchronous call of that operation on
        ''' this instance.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set by solicitarCTGInicialAsync to point at OnsolicitarCTGInicialOperationCompleted. The
        ''' delegate carries no per-call data, so one instance serves several overlapping calls, and
        ''' the calls are told apart only by their userState.
        ''' </summary>
        Private solicitarCTGInicialOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Kept apart from the solicitarCTGInicial field even though both operations return
        ''' solicitarCTGReturnType. A completion of this operation therefore raises only
        ''' solicitarCTGDatoPendienteCompleted, never the other event.
        ''' </summary>
        Private solicitarCTGDatoPendienteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Ties anularCTGAsync to OnanularCTGOperationCompleted. Renaming that callback means
        ''' changing the AddressOf that fills this field.
        ''' </summary>
        Private anularCTGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private confirmarArriboOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The two desviar operations have separate fields, callbacks and events although both
        ''' return operacionCTGReturnType. A handler meant to see both results has to subscribe to
        ''' both events.
        ''' </summary>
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
        ''' The last of the per-operation delegate fields. Adding an operation needs another field
        ''' like these, plus a matching event, callback and pair of XAsync overloads.
        ''' </summary>
        Private cambiarDestinoDestinatarioCTGRechazadoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credential setting counts as decided: either the caller assigned
        ''' UseDefaultCredentials, or the constructor found a non-localhost endpoint. While it is
        ''' False, the Url setter may turn default credentials back off when the client is pointed
        ''' away from localhost.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first, so the Url assignment below compares against the
            ' starting base Url. If that value is Nothing or empty, IsLocalFileSystemWebService
            ' returns False for it and this first assignment cannot clear UseDefaultCredentials.
            MyBase.New
            ' The endpoint comes from application settings. Assigning through Me.Url runs the
            ' shadowed setter below, not the base property directly.
            Me.Url = My.MySettings.Default.WSAFIPFE_g1AFIPTest_CTGService_v1_0
            ' Default credentials are switched on automatically only for a localhost endpoint on
            ' port 1024 or above. Any other endpoint keeps the base default.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which marks the flag True. That is why
                ' the next line has to come after it: it marks this choice as automatic rather
                ' than made by the caller.
                Me.UseDefaultCredentials = true
                ' Reached only when the settings endpoint is host localhost on a port of 1024 or
                ' above. Example: host localhost, port 8080 gives True, so credentials go on and
                ' the flag ends False. That False is the only state in which a later Url
                ' assignment may switch them off again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-localhost endpoint the setting counts as decided, so later Url changes
                ' never touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides. The credential reset only happens when Url is set through a
        ''' reference typed as CTGService_v10. Code holding the instance as SoapHttpClientProtocol
        ''' reaches the base property and skips it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads the base value directly. The getter has no side effects and never consults
                ' the credential flag.
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are dropped only when all three hold: the current endpoint
                ' is localhost on port 1024 or above, they were switched on automatically, and the
                ' new endpoint is not such a localhost one. Example: moving from localhost port
                ' 8080 to any other host turns them off. Moving between two localhost ports, or
                ' away from a remote endpoint, leaves them as they are. AndAlso parses the new
                ' value only when the first two conditions hold, so a malformed URL is not
                ' rejected here in the other cases.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase rather than Me.UseDefaultCredentials, so the flag stays False.
                    ' The shadowed setter would mark the choice as the caller's and block every
                    ' later reset. Credentials are only switched off here, never back on. Going
                    ' from localhost 8080 to a remote host and then to localhost 9000 leaves them
                    ' off, because on the last step the old URL is remote and the first test
                    ' fails.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The condition above reads the old MyBase.Url, so this assignment must stay after
                ' it.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows, like Url. Setting UseDefaultCredentials through a SoapHttpClientProtocol
        ''' reference writes the base value but leaves the flag as it was, so a later Url change
        ''' through this type may still turn the credentials off.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Returns the live base value, which an earlier Url assignment may have switched
                ' to False without the caller touching this property.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The class keeps no copy of its own. The base property is the single place the
                ' setting lives, and it is what the request code reads when a call is sent.
                MyBase.UseDefaultCredentials = value
                ' Any assignment, True or False, counts as the caller's choice. After it the Url
                ' setter never changes the setting again.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        '''<remarks/>
        Public Event solicitarCTGInicialCompleted As solicitarCTGInicialCompletedEventHandler
        
        '''<remarks/>
        Public Event solicitarCTGDatoPendienteCompleted As solicitarCTGDatoPendienteCompletedEventHandler
        
        '''<remarks/>
        Public Event anularCTGCompleted As anularCTGCompletedEventHandler
        
        '''<remarks/>
        Public Event confirmarArriboCompleted As confirmarArriboCompletedEventHandler
        
        '''<remarks/>
        Public Event desviarCTGAOtroEstablecimientoCompleted As desviarCTGAOtroEstablecimientoCompletedEventHandler
        
        '''<remarks/>
        Public Event desviarCTGAOtroDestinoCompleted As desviarCTGAOtroDestinoCompletedEventHandler
        
        '''<remarks/>
        Public Event rechazarCTGCompleted As rechazarCTGCompletedEventHandler
        
        '''<remarks/>
        Public Event confirmarDefinitivoCompleted As confirmarDefinitivoCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarCTGCompleted As consultarCTGCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarCTGRechazadosCompleted As consultarCTGRechazadosCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarCTGActivosPorPatenteCompleted As consultarCTGActivosPorPatenteCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarConstanciaCTGPDFCompleted As consultarConstanciaCTGPDFCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarEstablecimientosCompleted As consultarEstablecimientosCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarCosechasCompleted As consultarCosechasCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarProvinciasCompleted As consultarProvinciasCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarLocalidadesPorProvinciaCompleted As consultarLocalidadesPorProvinciaCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarEspeciesCompleted As consultarEspeciesCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarDetalleCTGCompleted As consultarDetalleCTGCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarCTGExcelCompleted As consultarCTGExcelCompletedEventHandler
        
        '''<remarks/>
        Public Event regresarAOrigenCTGRechazadoCompleted As regresarAOrigenCTGRechazadoCompletedEventHandler
        
        '''<remarks/>
        Public Event cambiarDestinoDestinatarioCTGRechazadoCompleted As cambiarDestinoDestinatarioCTGRechazadoCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/dummy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("dummyResponse", [Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/")> dummyResponseType
            ' Bare parameter style with a zero-length argument array (New Object(-1) {} has no
            ' elements; it is not Nothing). The request body carries no parameter elements, and
            ' the reply is read as a single dummyResponse element in the service namespace.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' Invoke returns the deserialized return value and out values in order, and the return
            ' value is element 0. A Nothing element casts to Nothing without error, so callers get
            ' Nothing rather than an exception in that case.
            Return CType(results(0),dummyResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dummyAsync()
            ' Passes Nothing as userState. See the two-argument overload for how the state is
            ' used.
            Me.dummyAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' The delegate is built on the first asynchronous call and cached in the field for
            ' later calls.
            If (Me.dummyOperationCompleted Is Nothing) Then
                ' AddressOf binds the callback to this instance. The field is tested on every
                ' call, so the delegate is created once per instance for this operation, not once
                ' per call.
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' The base class captures the current synchronization context here and posts the
            ' completion delegate back through it. When started on a UI thread, the Completed
            ' event is raised on that thread. userState comes back unchanged in the event
            ' arguments and is the key CancelAsync uses. A non-Nothing state should be unique
            ' among calls still pending on this instance.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context captured when the call started. arg is the InvokeCompletedEventArgs
        ''' the base class built for this call.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' dummyCompletedEvent is the hidden backing field VB creates for the dummyCompleted
            ' event. When it is Nothing no handler is attached, and the result is dropped without
            ' building event arguments, including any error the call carried.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                ' The cast relies on the base class handing an InvokeCompletedEventArgs to
                ' delegates passed to InvokeAsync. Any other object would raise
                ' InvalidCastException on the context that runs this callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged. A failed
                ' asynchronous call shows up only in the event's Error, never as an exception from
                ' dummyAsync.
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/solicitarCTGInicial", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function solicitarCTGInicial(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As solicitarCTGInicialRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> solicitarCTGReturnType
            ' The first argument to Invoke must be this function's own name. The base class finds
            ' the method by that name to read its SOAP attribute and parameter types, so renaming
            ' the function without changing the string breaks the call. Wrapped style puts the
            ' request inside a solicitarCTGInicial element as an unqualified request child, and
            ' reads the result from an unqualified response element. A SOAP fault from the service
            ' is thrown from Invoke as SoapException before the next line runs.
            Dim results() As Object = Me.Invoke("solicitarCTGInicial", New Object() {request})
            ' The cast has to match the return type declared above. The serializer builds
            ' results(0) from that declaration.
            Return CType(results(0),solicitarCTGReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub solicitarCTGInicialAsync(ByVal request As solicitarCTGInicialRequestType)
            ' With Nothing as state, concurrent calls look the same in the Completed handler and
            ' have no key of their own for CancelAsync. Use the two-argument overload when either
            ' matters.
            Me.solicitarCTGInicialAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub solicitarCTGInicialAsync(ByVal request As solicitarCTGInicialRequestType, ByVal userState As Object)
            ' A Nothing field means no asynchronous solicitarCTGInicial has been started on this
            ' instance yet.
            If (Me.solicitarCTGInicialOperationCompleted Is Nothing) Then
                ' Every later solicitarCTGInicialAsync reuses this delegate, so every completion
                ' of the operation passes through the same callback.
                Me.solicitarCTGInicialOperationCompleted = AddressOf Me.OnsolicitarCTGInicialOperationCompleted
            End If
            ' InvokeAsync finds the operation by the same method name as the blocking form, so
            ' this string must also stay "solicitarCTGInicial". The argument array must match the
            ' blocking method's parameters in count and order.
            Me.InvokeAsync("solicitarCTGInicial", New Object() {request}, Me.solicitarCTGInicialOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this once for each solicitarCTGInicialAsync call that ends, whether
        ''' it succeeded, failed or was cancelled. In the test below, Is binds more tightly than
        ''' Not, so it reads as Not (event Is Nothing).
        ''' </summary>
        Private Sub OnsolicitarCTGInicialOperationCompleted(ByVal arg As Object)
            ' As in the dummy callback, without a subscriber the completed result and any error
            ' are discarded.
            If (Not (Me.solicitarCTGInicialCompletedEvent) Is Nothing) Then
                ' The handler check happens at completion time, not when the call starts. A
                ' handler attached after solicitarCTGInicialAsync was called still receives this
                ' result.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the deserialized values, with the solicitarCTGReturnType reply at
                ' index 0, the same value the blocking form returns. When the call failed or was
                ' cancelled, Error or Cancelled carries that outcome instead.
                RaiseEvent solicitarCTGInicialCompleted(Me, New solicitarCTGInicialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/solicitarCTGDatoPendiente", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function solicitarCTGDatoPendiente(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As solicitarCTGDatoPendienteRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> solicitarCTGReturnType
            ' Returns the same solicitarCTGReturnType as solicitarCTGInicial, so both ways of
            ' requesting a code can share one result handler.
            Dim results() As Object = Me.Invoke("solicitarCTGDatoPendiente", New Object() {request})
            ' This line runs only after Invoke has read a reply. A timeout or network failure
            ' throws WebException out of Invoke, and a service fault throws SoapException, so
            ' neither reaches this cast.
            Return CType(results(0),solicitarCTGReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub solicitarCTGDatoPendienteAsync(ByVal request As solicitarCTGDatoPendienteRequestType)
            ' Forwards with Nothing as state, with the same limits described for the one-argument
            ' solicitarCTGInicialAsync.
            Me.solicitarCTGDatoPendienteAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub solicitarCTGDatoPendienteAsync(ByVal request As solicitarCTGDatoPendienteRequestType, ByVal userState As Object)
            ' Only the first asynchronous solicitarCTGDatoPendiente on this instance finds the
            ' field empty and builds the delegate.
            If (Me.solicitarCTGDatoPendienteOperationCompleted Is Nothing) Then
                Me.solicitarCTGDatoPendienteOperationCompleted = AddressOf Me.OnsolicitarCTGDatoPendienteOperationCompleted
            End If
            ' Returns once the call is started. The reply, a fault or a timeout reaches the caller
            ' later through solicitarCTGDatoPendienteCompleted.
            Me.InvokeAsync("solicitarCTGDatoPendiente", New Object() {request}, Me.solicitarCTGDatoPendienteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the synchronization context that was current when solicitarCTGDatoPendienteAsync
        ''' was called. On a UI thread, the handler can touch controls directly.
        ''' </summary>
        Private Sub OnsolicitarCTGDatoPendienteOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the completed solicitarCTGDatoPendiente call leaves no
            ' trace, including any fault it carried.
            If (Not (Me.solicitarCTGDatoPendienteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments receive the four values unchanged. UserState is the
                ' object passed to solicitarCTGDatoPendienteAsync, or Nothing from the
                ' one-argument overload.
                RaiseEvent solicitarCTGDatoPendienteCompleted(Me, New solicitarCTGDatoPendienteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/anularCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function anularCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As anularCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' operacionCTGReturnType is shared by anularCTG, confirmarArribo, both desviar
            ' operations, rechazarCTG, confirmarDefinitivo, regresarAOrigenCTGRechazado and
            ' cambiarDestinoDestinatarioCTGRechazado.
            Dim results() As Object = Me.Invoke("anularCTG", New Object() {request})
            ' The request is sent as an unqualified request child inside an anularCTG wrapper, and
            ' the reply is read from an unqualified response child into operacionCTGReturnType.
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub anularCTGAsync(ByVal request As anularCTGRequestType)
            ' The one-argument form, with Nothing as state.
            Me.anularCTGAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub anularCTGAsync(ByVal request As anularCTGRequestType, ByVal userState As Object)
            ' Test and assignment are not locked. The field only ever receives a delegate to the
            ' same callback, so the value it ends with is equivalent either way.
            If (Me.anularCTGOperationCompleted Is Nothing) Then
                Me.anularCTGOperationCompleted = AddressOf Me.OnanularCTGOperationCompleted
            End If
            ' CancelAsync takes no operation name, so userState picks out a pending call across
            ' every operation on this instance, not just anularCTG.
            Me.InvokeAsync("anularCTG", New Object() {request}, Me.anularCTGOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion point for anularCTGAsync. Its shape matches every other callback in this
        ''' class, differing only in the event and argument types.
        ''' </summary>
        Private Sub OnanularCTGOperationCompleted(ByVal arg As Object)
            ' The event's backing field is tested here instead of relying on RaiseEvent alone, so
            ' no argument object is built when nobody listens.
            If (Not (Me.anularCTGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A call stopped by CancelAsync reaches this line with Cancelled set, and its
                ' UserState is the key passed to CancelAsync.
                RaiseEvent anularCTGCompleted(Me, New anularCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/confirmarArribo", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function confirmarArribo(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As confirmarArriboRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' Wrapped literal style: the confirmarArribo wrapper element goes in the service
            ' namespace and its request child stays unqualified, as the parameter attribute
            ' states.
            Dim results() As Object = Me.Invoke("confirmarArribo", New Object() {request})
            ' confirmarArribo returns operacionCTGReturnType, so its reply can go through the same
            ' code as anularCTG and the other state-changing operations.
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub confirmarArriboAsync(ByVal request As confirmarArriboRequestType)
            ' Passes Nothing as state to the two-argument overload.
            Me.confirmarArriboAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub confirmarArriboAsync(ByVal request As confirmarArriboRequestType, ByVal userState As Object)
            ' Lazily builds the confirmarArribo delegate on the first asynchronous call.
            If (Me.confirmarArriboOperationCompleted Is Nothing) Then
                Me.confirmarArriboOperationCompleted = AddressOf Me.OnconfirmarArriboOperationCompleted
            End If
            ' The operation name string must match the blocking method's name exactly, because the
            ' base class looks up that method to find the SOAP action and serializer.
            Me.InvokeAsync("confirmarArribo", New Object() {request}, Me.confirmarArriboOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked once per finished confirmarArriboAsync call, on the context captured at its
        ''' start.
        ''' </summary>
        Private Sub OnconfirmarArriboOperationCompleted(ByVal arg As Object)
            ' No subscriber means the outcome of this confirmarArribo call is dropped.
            If (Not (Me.confirmarArriboCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is Nothing on success. When it is set, the reply value should be treated
                ' as absent.
                RaiseEvent confirmarArriboCompleted(Me, New confirmarArriboCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/desviarCTGAOtroEstablecimi" & _
            "ento", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function desviarCTGAOtroEstablecimiento(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As desviarCTGAOtroEstablecimientoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' The SOAP action in the attribute above is split over two source lines only for
            ' length. The & joins the halves into one constant that must read as a single unbroken
            ' action.
            Dim results() As Object = Me.Invoke("desviarCTGAOtroEstablecimiento", New Object() {request})
            ' The reply element name and type match anularCTG's. Only the SOAP action and wrapper
            ' element name tell the service which operation was meant.
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub desviarCTGAOtroEstablecimientoAsync(ByVal request As desviarCTGAOtroEstablecimientoRequestType)
            ' One-argument form; the call cannot be cancelled by a state key of its own.
            Me.desviarCTGAOtroEstablecimientoAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub desviarCTGAOtroEstablecimientoAsync(ByVal request As desviarCTGAOtroEstablecimientoRequestType, ByVal userState As Object)
            ' The first asynchronous desviarCTGAOtroEstablecimiento on this instance builds the
            ' delegate, and later calls reuse it.
            If (Me.desviarCTGAOtroEstablecimientoOperationCompleted Is Nothing) Then
                Me.desviarCTGAOtroEstablecimientoOperationCompleted = AddressOf Me.OndesviarCTGAOtroEstablecimientoOperationCompleted
            End If
            ' The array passed here must list the arguments in the same order as the blocking
            ' method's parameters, which here is just the request.
            Me.InvokeAsync("desviarCTGAOtroEstablecimiento", New Object() {request}, Me.desviarCTGAOtroEstablecimientoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion point for desviarCTGAOtroEstablecimientoAsync.
        ''' </summary>
        Private Sub OndesviarCTGAOtroEstablecimientoOperationCompleted(ByVal arg As Object)
            ' The handler list is read when the call finishes, so handlers removed in the meantime
            ' are not called.
            If (Not (Me.desviarCTGAOtroEstablecimientoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with this client as sender, so one handler shared by several client
                ' instances can tell which one finished.
                RaiseEvent desviarCTGAOtroEstablecimientoCompleted(Me, New desviarCTGAOtroEstablecimientoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/desviarCTGAOtroDestino", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function desviarCTGAOtroDestino(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As desviarCTGAOtroDestinoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' Sends a desviarCTGAOtroDestino wrapper. The request type differs from
            ' desviarCTGAOtroEstablecimiento's, but the reply type is the same.
            Dim results() As Object = Me.Invoke("desviarCTGAOtroDestino", New Object() {request})
            ' Returns operacionCTGReturnType like the other desviar operation.
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub desviarCTGAOtroDestinoAsync(ByVal request As desviarCTGAOtroDestinoRequestType)
            ' Delegates to the two-argument overload with Nothing.
            Me.desviarCTGAOtroDestinoAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub desviarCTGAOtroDestinoAsync(ByVal request As desviarCTGAOtroDestinoRequestType, ByVal userState As Object)
            ' Builds the desviarCTGAOtroDestino delegate only on the first asynchronous call.
            If (Me.desviarCTGAOtroDestinoOperationCompleted Is Nothing) Then
                Me.desviarCTGAOtroDestinoOperationCompleted = AddressOf Me.OndesviarCTGAOtroDestinoOperationCompleted
            End If
            ' The operation starts in the background and this method returns straight away.
            ' Results arrive through desviarCTGAOtroDestinoCompleted.
            Me.InvokeAsync("desviarCTGAOtroDestino", New Object() {request}, Me.desviarCTGAOtroDestinoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion point for desviarCTGAOtroDestinoAsync.
        ''' </summary>
        Private Sub OndesviarCTGAOtroDestinoOperationCompleted(ByVal arg As Object)
            ' Drops the result when no handler is attached.
            If (Not (Me.desviarCTGAOtroDestinoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled, Error and UserState reach the handler exactly as the base class
                ' reported them.
                RaiseEvent desviarCTGAOtroDestinoCompleted(Me, New desviarCTGAOtroDestinoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/rechazarCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rechazarCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As rechazarCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' The rechazarCTG wrapper carries the request as an unqualified child. The service
            ' namespace applies only to the wrapper itself.
            Dim results() As Object = Me.Invoke("rechazarCTG", New Object() {request})
            ' Returns the shared operacionCTGReturnType.
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rechazarCTGAsync(ByVal request As rechazarCTGRequestType)
            ' State-less convenience overload.
            Me.rechazarCTGAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rechazarCTGAsync(ByVal request As rechazarCTGRequestType, ByVal userState As Object)
            ' First use builds the rechazarCTG delegate.
            If (Me.rechazarCTGOperationCompleted Is Nothing) Then
                Me.rechazarCTGOperationCompleted = AddressOf Me.OnrechazarCTGOperationCompleted
            End If
            ' A non-Nothing userState should not match any call still pending on this instance,
            ' whatever its operation, because CancelAsync finds calls by that object alone.
            Me.InvokeAsync("rechazarCTG", New Object() {request}, Me.rechazarCTGOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion point for rechazarCTGAsync.
        ''' </summary>
        Private Sub OnrechazarCTGOperationCompleted(ByVal arg As Object)
            ' No handler means the outcome is lost.
            If (Not (Me.rechazarCTGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments are built fresh for each completed call, so handlers of
                ' different calls never share an argument object.
                RaiseEvent rechazarCTGCompleted(Me, New rechazarCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/confirmarDefinitivo", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function confirmarDefinitivo(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As confirmarDefinitivoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' Sends a confirmarDefinitivo wrapper. A SOAP fault from the service is thrown from
            ' Invoke, not returned.
            Dim results() As Object = Me.Invoke("confirmarDefinitivo", New Object() {request})
            ' Returns the shared operacionCTGReturnType.
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub confirmarDefinitivoAsync(ByVal request As confirmarDefinitivoRequestType)
            ' Passes Nothing as state.
            Me.confirmarDefinitivoAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub confirmarDefinitivoAsync(ByVal request As confirmarDefinitivoRequestType, ByVal userState As Object)
            ' First asynchronous confirmarDefinitivo builds the delegate.
            If (Me.confirmarDefinitivoOperationCompleted Is Nothing) Then
                Me.confirmarDefinitivoOperationCompleted = AddressOf Me.OnconfirmarDefinitivoOperationCompleted
            End If
            ' Returns once the call is started. The handler receives the outcome on the captured
            ' context.
            Me.InvokeAsync("confirmarDefinitivo", New Object() {request}, Me.confirmarDefinitivoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion point for confirmarDefinitivoAsync.
        ''' </summary>
        Private Sub OnconfirmarDefinitivoOperationCompleted(ByVal arg As Object)
            ' The result is discarded unless a handler is attached.
            If (Not (Me.confirmarDefinitivoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Each completed call raises the event once.
                RaiseEvent confirmarDefinitivoCompleted(Me, New confirmarDefinitivoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/consultarCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGReturnType
            ' consultarCTG sends a consultarCTGRequestType, the same type consultarCTGExcel
            ' accepts, and reads back consultarCTGReturnType.
            Dim results() As Object = Me.Invoke("consultarCTG", New Object() {request})
            ' The cast must stay consultarCTGReturnType. The Excel variant returns a different
            ' type even though its request is the same.
            Return CType(results(0),consultarCTGReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarCTGAsync(ByVal request As consultarCTGRequestType)
            ' Forwards with Nothing as state.
            Me.consultarCTGAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarCTGAsync(ByVal request As consultarCTGRequestType, ByVal userState As Object)
            ' First asynchronous consultarCTG builds the delegate.
            If (Me.consultarCTGOperationCompleted Is Nothing) Then
                Me.consultarCTGOperationCompleted = AddressOf Me.OnconsultarCTGOperationCompleted
            End If
            ' Uses the consultarCTG delegate, never the consultarCTGExcel one, so this call's
            ' completion raises consultarCTGCompleted.
            Me.InvokeAsync("consultarCTG", New Object() {request}, Me.consultarCTGOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion point for consultarCTGAsync.
        ''' </summary>
        Private Sub OnconsultarCTGOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the consultarCTG result is dropped.
            If (Not (Me.consultarCTGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results index 0 holds the consultarCTGReturnType reply when Error is Nothing and
                ' Cancelled is False.
                RaiseEvent consultarCTGCompleted(Me, New consultarCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/consultarCTGRechazados", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTGRechazados(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGRechazadosRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGRechazadosReturnType
            ' Wrapped call to consultarCTGRechazados with its own request type, reading back
            ' consultarCTGRechazadosReturnType.
            Dim results() As Object = Me.Invoke("consultarCTGRechazados", New Object() {request})
            ' The cast matches the declared return type, which the serializer used to build the
            ' reply.
            Return CType(results(0),consultarCTGRechazadosReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarCTGRechazadosAsync(ByVal request As consultarCTGRechazadosRequestType)
            ' State-less overload.
            Me.consultarCTGRechazadosAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarCTGRechazadosAsync(ByVal request As consultarCTGRechazadosRequestType, ByVal userState As Object)
            ' First use builds the consultarCTGRechazados delegate.
            If (Me.consultarCTGRechazadosOperationCompleted Is Nothing) Then
                Me.consultarCTGRechazadosOperationCompleted = AddressOf Me.OnconsultarCTGRechazadosOperationCompleted
            End If
            ' Starts the call and returns. consultarCTGRechazadosCompleted reports the outcome.
            Me.InvokeAsync("consultarCTGRechazados", New Object() {request}, Me.consultarCTGRechazadosOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion point for consultarCTGRechazadosAsync.
        ''' </summary>
        Private Sub OnconsultarCTGRechazadosOperationCompleted(ByVal arg As Object)
            ' Dropped when no handler is attached.
            If (Not (Me.consultarCTGRechazadosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Values are passed through unchanged from the base class's completion arguments.
                RaiseEvent consultarCTGRechazadosCompleted(Me, New consultarCTGRechazadosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/consultarCTGActivosPorPat" & _
            "ente", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTGActivosPorPatente(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGActivosPorPatenteRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGActivosPorPatenteReturnType
            ' The SOAP action for this call is the joined text of the two pieces in the attribute,
            ' while the method name string here is written whole.
            Dim results() As Object = Me.Invoke("consultarCTGActivosPorPatente", New Object() {request})
            ' Returns consultarCTGActivosPorPatenteReturnType.
            Return CType(results(0),consultarCTGActivosPorPatenteReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarCTGActivosPorPatenteAsync(ByVal request As consultarCTGActivosPorPatenteRequestType)
            ' Forwards with Nothing as state.
            Me.consultarCTGActivosPorPatenteAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarCTGActivosPorPatenteAsync(ByVal request As consultarCTGActivosPorPatenteRequestType, ByVal userState As Object)
            ' First asynchronous consultarCTGActivosPorPatente builds the delegate.
            If (Me.consultarCTGActivosPorPatenteOperationCompleted Is Nothing) Then
                Me.consultarCTGActivosPorPatenteOperationCompleted = AddressOf Me.OnconsultarCTGActivosPorPatenteOperationCompleted
            End If
            ' The name string must equal the blocking method's name, not the split attribute text.
            Me.InvokeAsync("consultarCTGActivosPorPatente", New Object() {request}, Me.consultarCTGActivosPorPatenteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion point for consultarCTGActivosPorPatenteAsync.
        ''' </summary>
        Private Sub OnconsultarCTGActivosPorPatenteOperationCompleted(ByVal arg As Object)
            ' Dropped without a handler.
            If (Not (Me.consultarCTGActivosPorPatenteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the captured context with this client as sender.
                RaiseEvent consultarCTGActivosPorPatenteCompleted(Me, New consultarCTGActivosPorPatenteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/consultarConstanciaCTGPDF" & _
            "", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarConstanciaCTGPDF(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarConstanciaCTGPDFRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarConstanciaCTGPDFReturnType
            ' As with the other split actions, the concatenated pieces, including the trailing
            ' empty string, form one action constant. Only the joined text matters.
            Dim results() As Object = Me.Invoke("consultarConstanciaCTGPDF", New Object() {request})
            ' Returns consultarConstanciaCTGPDFReturnType. The cast relies on the serializer
            ' having built that type from the declared return.
            Return CType(results(0),consultarConstanciaCTGPDFReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarConstanciaCTGPDFAsync(ByVal request As consultarConstanciaCTGPDFRequestType)
            ' Passes Nothing as state.
            Me.consultarConstanciaCTGPDFAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarConstanciaCTGPDFAsync(ByVal request As consultarConstanciaCTGPDFRequestType, ByVal userState As Object)
            ' First asynchronous consultarConstanciaCTGPDF builds the delegate.
            If (Me.consultarConstanciaCTGPDFOperationCompleted Is Nothing) Then
                Me.consultarConstanciaCTGPDFOperationCompleted = AddressOf Me.OnconsultarConstanciaCTGPDFOperationCompleted
            End If
            ' Starts the call and returns. The reply is delivered through
            ' consultarConstanciaCTGPDFCompleted.
            Me.InvokeAsync("consultarConstanciaCTGPDF", New Object() {request}, Me.consultarConstanciaCTGPDFOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion point for consultarConstanciaCTGPDFAsync.
        ''' </summary>
        Private Sub OnconsultarConstanciaCTGPDFOperationCompleted(ByVal arg As Object)
            ' Dropped without a handler.
            If (Not (Me.consultarConstanciaCTGPDFCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged.
                RaiseEvent consultarConstanciaCTGPDFCompleted(Me, New consultarConstanciaCTGPDFCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/consultarEstablecimientos", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarEstablecimientos(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarEstablecimientosRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarEstablecimientosReturnType
            ' Sends the consultarEstablecimientos wrapper with an unqualified request child.
            Dim results() As Object = Me.Invoke("consultarEstablecimientos", New Object() {request})
            ' Returns consultarEstablecimientosReturnType.
            Return CType(results(0),consultarEstablecimientosReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarEstablecimientosAsync(ByVal request As consultarEstablecimientosRequestType)
            ' State-less overload.
            Me.consultarEstablecimientosAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarEstablecimientosAsync(ByVal request As consultarEstablecimientosRequestType, ByVal userState As Object)
            ' First use builds the consultarEstablecimientos delegate.
            If (Me.consultarEstablecimientosOperationCompleted Is Nothing) Then
                Me.consultarEstablecimientosOperationCompleted = AddressOf Me.OnconsultarEstablecimientosOperationCompleted
            End If
            ' Returns once the call is started.
            Me.InvokeAsync("consultarEstablecimientos", New Object() {request}, Me.consultarEstablecimientosOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion point for consultarEstablecimientosAsync.
        ''' </summary>
        Private Sub OnconsultarEstablecimientosOperationCompleted(ByVal arg As Object)
            ' Dropped without a handler.
            If (Not (Me.consultarEstablecimientosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Each completed call builds its own argument object.
                RaiseEvent consultarEstablecimientosCompleted(Me, New consultarEstablecimientosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/consultarCosechas", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCosechas(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCosechasRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCosechasReturnType
            ' Sends the consultarCosechas wrapper and reads consultarCosechasReturnType from the
            ' response child.
            Dim results() As Object = Me.Invoke("consultarCosechas", New Object() {request})
            ' The cast matches the declared return type.
            Return CType(results(0),consultarCosechasReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarCosechasAsync(ByVal request As consultarCosechasRequestType)
            ' Passes Nothing as state.
            Me.consultarCosechasAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarCosechasAsync(ByVal request As consultarCosechasRequestType, ByVal userState As Object)
            ' First asynchronous consultarCosechas builds the delegate.
            If (Me.consultarCosechasOperationCompleted Is Nothing) Then
                Me.consultarCosechasOperationCompleted = AddressOf Me.OnconsultarCosechasOperationCompleted
            End If
            ' The outcome arrives through consultarCosechasCompleted.
            Me.InvokeAsync("consultarCosechas", New Object() {request}, Me.consultarCosechasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion point for consultarCosechasAsync.
        ''' </summary>
        Private Sub OnconsultarCosechasOperationCompleted(ByVal arg As Object)
            ' Dropped without a handler.
            If (Not (Me.consultarCosechasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised once per completed call.
                RaiseEvent consultarCosechasCompleted(Me, New consultarCosechasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/consultarProvincias", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarProvincias(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarProvinciasRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarProvinciasResponse", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarProvinciasReturnType
            ' Unlike the other operations, the reply element here is consultarProvinciasResponse,
            ' not response. The attribute must keep this name for the reply to be read into the
            ' result.
            Dim results() As Object = Me.Invoke("consultarProvincias", New Object() {request})
            ' The cast is unaffected by the different reply element name. The element name only
            ' tells the serializer where to find the value.
            Return CType(results(0),consultarProvinciasReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarProvinciasAsync(ByVal request As consultarProvinciasRequestType)
            ' Forwards with Nothing as state.
            Me.consultarProvinciasAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarProvinciasAsync(ByVal request As consultarProvinciasRequestType, ByVal userState As Object)
            ' First asynchronous consultarProvincias builds the delegate.
            If (Me.consultarProvinciasOperationCompleted Is Nothing) Then
                Me.consultarProvinciasOperationCompleted = AddressOf Me.OnconsultarProvinciasOperationCompleted
            End If
            ' The asynchronous path reads the reply with the same consultarProvinciasResponse
            ' element rule as the blocking form, because both go through the method found by this
            ' name.
            Me.InvokeAsync("consultarProvincias", New Object() {request}, Me.consultarProvinciasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion point for consultarProvinciasAsync.
        ''' </summary>
        Private Sub OnconsultarProvinciasOperationCompleted(ByVal arg As Object)
            ' Dropped without a handler.
            If (Not (Me.consultarProvinciasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results index 0 holds the consultarProvinciasReturnType value when the call
                ' succeeded.
                RaiseEvent consultarProvinciasCompleted(Me, New consultarProvinciasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/consultarLocalidadesPorPro" & _
            "vincia", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarLocalidadesPorProvincia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarLocalidadesPorProvinciaRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarLocalidadesPorProvinciaReturnType
            ' Wrapped call to consultarLocalidadesPorProvincia. Its SOAP action is the joined text
            ' of the split attribute string.
            Dim results() As Object = Me.Invoke("consultarLocalidadesPorProvincia", New Object() {request})
            ' Returns consultarLocalidadesPorProvinciaReturnType.
            Return CType(results(0),consultarLocalidadesPorProvinciaReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarLocalidadesPorProvinciaAsync(ByVal request As consultarLocalidadesPorProvinciaRequestType)
            ' State-less overload.
            Me.consultarLocalidadesPorProvinciaAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarLocalidadesPorProvinciaAsync(ByVal request As consultarLocalidadesPorProvinciaRequestType, ByVal userState As Object)
            ' First use builds the consultarLocalidadesPorProvincia delegate.
            If (Me.consultarLocalidadesPorProvinciaOperationCompleted Is Nothing) Then
                Me.consultarLocalidadesPorProvinciaOperationCompleted = AddressOf Me.OnconsultarLocalidadesPorProvinciaOperationCompleted
            End If
            ' Starts the call and returns immediately.
            Me.InvokeAsync("consultarLocalidadesPorProvincia", New Object() {request}, Me.consultarLocalidadesPorProvinciaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion point for consultarLocalidadesPorProvinciaAsync.
        ''' </summary>
        Private Sub OnconsultarLocalidadesPorProvinciaOperationCompleted(ByVal arg As Object)
            ' Dropped without a handler.
            If (Not (Me.consultarLocalidadesPorProvinciaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Values pass through unchanged.
                RaiseEvent consultarLocalidadesPorProvinciaCompleted(Me, New consultarLocalidadesPorProvinciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/consultarEspecies", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarEspecies(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarEspeciesRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarEspeciesReturnType
            ' Sends the consultarEspecies wrapper and reads the response child.
            Dim results() As Object = Me.Invoke("consultarEspecies", New Object() {request})
            ' Returns consultarEspeciesReturnType.
            Return CType(results(0),consultarEspeciesReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarEspeciesAsync(ByVal request As consultarEspeciesRequestType)
            ' Passes Nothing as state.
            Me.consultarEspeciesAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarEspeciesAsync(ByVal request As consultarEspeciesRequestType, ByVal userState As Object)
            ' First asynchronous consultarEspecies builds the delegate.
            If (Me.consultarEspeciesOperationCompleted Is Nothing) Then
                Me.consultarEspeciesOperationCompleted = AddressOf Me.OnconsultarEspeciesOperationCompleted
            End If
            ' The outcome arrives through consultarEspeciesCompleted.
            Me.InvokeAsync("consultarEspecies", New Object() {request}, Me.consultarEspeciesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion point for consultarEspeciesAsync.
        ''' </summary>
        Private Sub OnconsultarEspeciesOperationCompleted(ByVal arg As Object)
            ' Dropped without a handler.
            If (Not (Me.consultarEspeciesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the captured context.
                RaiseEvent consultarEspeciesCompleted(Me, New consultarEspeciesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/consultarDetalleCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarDetalleCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarDetalleCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarDetalleCTGReturnType
            ' Wrapped call to consultarDetalleCTG with its own request type.
            Dim results() As Object = Me.Invoke("consultarDetalleCTG", New Object() {request})
            ' Returns consultarDetalleCTGReturnType.
            Return CType(results(0),consultarDetalleCTGReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarDetalleCTGAsync(ByVal request As consultarDetalleCTGRequestType)
            ' Forwards with Nothing as state.
            Me.consultarDetalleCTGAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarDetalleCTGAsync(ByVal request As consultarDetalleCTGRequestType, ByVal userState As Object)
            ' First asynchronous consultarDetalleCTG builds the delegate.
            If (Me.consultarDetalleCTGOperationCompleted Is Nothing) Then
                Me.consultarDetalleCTGOperationCompleted = AddressOf Me.OnconsultarDetalleCTGOperationCompleted
            End If
            ' Returns once the call is started.
            Me.InvokeAsync("consultarDetalleCTG", New Object() {request}, Me.consultarDetalleCTGOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion point for consultarDetalleCTGAsync.
        ''' </summary>
        Private Sub OnconsultarDetalleCTGOperationCompleted(ByVal arg As Object)
            ' Dropped without a handler.
            If (Not (Me.consultarDetalleCTGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Each completed call raises the event once.
                RaiseEvent consultarDetalleCTGCompleted(Me, New consultarDetalleCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/consultarCTGExcel", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTGExcel(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGExcelReturnType
            ' Takes the same consultarCTGRequestType as consultarCTG, so one request object can be
            ' sent to either operation. Only the operation name and result type differ.
            Dim results() As Object = Me.Invoke("consultarCTGExcel", New Object() {request})
            ' The cast to consultarCTGExcelReturnType differs from consultarCTG's, even though the
            ' request passed in can be the same object.
            Return CType(results(0),consultarCTGExcelReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarCTGExcelAsync(ByVal request As consultarCTGRequestType)
            ' Passes Nothing as state.
            Me.consultarCTGExcelAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarCTGExcelAsync(ByVal request As consultarCTGRequestType, ByVal userState As Object)
            ' Its own delegate field, separate from consultarCTG's, even though the request type
            ' is shared.
            If (Me.consultarCTGExcelOperationCompleted Is Nothing) Then
                Me.consultarCTGExcelOperationCompleted = AddressOf Me.OnconsultarCTGExcelOperationCompleted
            End If
            ' Uses the consultarCTGExcel name and delegate, so the completion raises
            ' consultarCTGExcelCompleted and not consultarCTGCompleted.
            Me.InvokeAsync("consultarCTGExcel", New Object() {request}, Me.consultarCTGExcelOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion point for consultarCTGExcelAsync.
        ''' </summary>
        Private Sub OnconsultarCTGExcelOperationCompleted(ByVal arg As Object)
            ' Dropped without a handler.
            If (Not (Me.consultarCTGExcelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results index 0 holds the consultarCTGExcelReturnType reply on success.
                RaiseEvent consultarCTGExcelCompleted(Me, New consultarCTGExcelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/regresarAOrigenCTGRechazad" & _
            "o", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function regresarAOrigenCTGRechazado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As regresarAOrigenCTGRechazadoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' Wrapped call whose SOAP action is the joined text of the two attribute pieces.
            Dim results() As Object = Me.Invoke("regresarAOrigenCTGRechazado", New Object() {request})
            ' Returns the shared operacionCTGReturnType.
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub regresarAOrigenCTGRechazadoAsync(ByVal request As regresarAOrigenCTGRechazadoRequestType)
            ' State-less overload.
            Me.regresarAOrigenCTGRechazadoAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub regresarAOrigenCTGRechazadoAsync(ByVal request As regresarAOrigenCTGRechazadoRequestType, ByVal userState As Object)
            ' First use builds the regresarAOrigenCTGRechazado delegate.
            If (Me.regresarAOrigenCTGRechazadoOperationCompleted Is Nothing) Then
                Me.regresarAOrigenCTGRechazadoOperationCompleted = AddressOf Me.OnregresarAOrigenCTGRechazadoOperationCompleted
            End If
            ' Starts the call and returns. regresarAOrigenCTGRechazadoCompleted reports the
            ' outcome.
            Me.InvokeAsync("regresarAOrigenCTGRechazado", New Object() {request}, Me.regresarAOrigenCTGRechazadoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion point for regresarAOrigenCTGRechazadoAsync.
        ''' </summary>
        Private Sub OnregresarAOrigenCTGRechazadoOperationCompleted(ByVal arg As Object)
            ' Dropped without a handler.
            If (Not (Me.regresarAOrigenCTGRechazadoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Values pass through unchanged.
                RaiseEvent regresarAOrigenCTGRechazadoCompleted(Me, New regresarAOrigenCTGRechazadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/cambiarDestinoDestinatario" & _
            "CTGRechazado", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cambiarDestinoDestinatarioCTGRechazado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As cambiarDestinoDestinatarioCTGRechazadoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' The last operation, also split in its attribute. Its method name string here is
            ' written whole.
            Dim results() As Object = Me.Invoke("cambiarDestinoDestinatarioCTGRechazado", New Object() {request})
            ' Returns the shared operacionCTGReturnType.
            Return CType(results(0),operacionCTGReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub cambiarDestinoDestinatarioCTGRechazadoAsync(ByVal request As cambiarDestinoDestinatarioCTGRechazadoRequestType)
            ' Forwards with Nothing as state.
            Me.cambiarDestinoDestinatarioCTGRechazadoAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub cambiarDestinoDestinatarioCTGRechazadoAsync(ByVal request As cambiarDestinoDestinatarioCTGRechazadoRequestType, ByVal userState As Object)
            ' First asynchronous cambiarDestinoDestinatarioCTGRechazado builds the delegate.
            If (Me.cambiarDestinoDestinatarioCTGRechazadoOperationCompleted Is Nothing) Then
                Me.cambiarDestinoDestinatarioCTGRechazadoOperationCompleted = AddressOf Me.OncambiarDestinoDestinatarioCTGRechazadoOperationCompleted
            End If
            ' Returns once the call is started.
            Me.InvokeAsync("cambiarDestinoDestinatarioCTGRechazado", New Object() {request}, Me.cambiarDestinoDestinatarioCTGRechazadoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion point for cambiarDestinoDestinatarioCTGRechazadoAsync.
        ''' </summary>
        Private Sub OncambiarDestinoDestinatarioCTGRechazadoOperationCompleted(ByVal arg As Object)
            ' Dropped without a handler.
            If (Not (Me.cambiarDestinoDestinatarioCTGRechazadoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised once per completed call with this client as sender.
                RaiseEvent cambiarDestinoDestinatarioCTGRechazadoCompleted(Me, New cambiarDestinoDestinatarioCTGRechazadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows only forwards to the base. userState selects which pending call to cancel,
            ' so it must be the same object passed to the XAsync method.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing must be caught here, before the Uri constructor, which does not accept
            ' Nothing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' An empty or missing endpoint is treated as not local, so the constructor takes
                ' its Else branch and marks the credential setting as decided.
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed string. Such a URL
            ' from settings makes the constructor fail here.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri.Port reports the scheme's default port when none is written, so a localhost URL
            ' with no port has Port 80 and gives False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Both tests must hold. Port 1024 with host localhost is the lowest port that
                ' passes, and port 1023 fails.
                Return true
            End If
            ' Every other host, and localhost on a port below 1024, ends here.
            Return false
        End Function
    End Class
    
End Namespace
