Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace g2AFIPTest

    ''' <summary>
    ''' Client proxy for the CTG SOAP service. Each operation has a blocking call, two ...Async
    ''' overloads and a private completion handler that raises the matching ...Completed event. The
    ''' binding name and namespace here, and the SOAP action string on each method, are sent on the
    ''' wire and must agree with the service's description. Editing them breaks calls rather than
    ''' renaming anything locally. DebuggerStepThrough makes the debugger step over these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CTGServiceBinding", [Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class CTGService_v30
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' One cached callback per operation. Each starts as Nothing, is filled on the first
        ''' ...Async call for its operation, and is reused by every later call, so no delegate is
        ''' created per request.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Assigned by the two-argument solicitarCTGInicialAsync. The one-argument overload goes
        ''' through that overload, so both share this single delegate.
        ''' </summary>
        Private solicitarCTGInicialOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Kept apart from the solicitarCTGInicial field even though both operations reply with
        ''' solicitarCTGReturnType. The separate delegate is what routes each completion to its own
        ''' event.
        ''' </summary>
        Private solicitarCTGDatoPendienteOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Each operation that replies with operacionCTGReturnType, starting with anularCTG, keeps
        ''' its own field like this one, so their completions never reach each other's events.
        ''' </summary>
        Private anularCTGOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Read only by confirmarArriboAsync. The blocking confirmarArribo never touches it.
        ''' </summary>
        Private confirmarArriboOperationCompleted As System.Threading.SendOrPostCallback

        Private desviarCTGAOtroEstablecimientoOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' desviarCTGAOtroDestino and desviarCTGAOtroEstablecimiento share a reply type but have
        ''' separate callbacks, so a handler for one never receives the other's result.
        ''' </summary>
        Private desviarCTGAOtroDestinoOperationCompleted As System.Threading.SendOrPostCallback

        Private rechazarCTGOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' The callback behind confirmarDefinitivoCompleted, the one state-changing operation whose
        ''' reply type is not shared with the others.
        ''' </summary>
        Private confirmarDefinitivoOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Used only by consultarCTGAsync. consultarCTGExcelAsync accepts the same request type but
        ''' fills its own field.
        ''' </summary>
        Private consultarCTGOperationCompleted As System.Threading.SendOrPostCallback

        Private consultarCTGRechazadosOperationCompleted As System.Threading.SendOrPostCallback

        Private consultarCTGActivosPorPatenteOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Holds Nothing until the first consultarConstanciaCTGPDFAsync call on this instance. No
        ''' other member reads it, so the Nothing state needs no guard elsewhere.
        ''' </summary>
        Private consultarConstanciaCTGPDFOperationCompleted As System.Threading.SendOrPostCallback

        Private consultarEstablecimientosOperationCompleted As System.Threading.SendOrPostCallback

        Private consultarCosechasOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Points at the handler for consultarProvincias. The async path uses the same method
        ''' metadata as the blocking call, so it also expects the consultarProvinciasResponse reply
        ''' element.
        ''' </summary>
        Private consultarProvinciasOperationCompleted As System.Threading.SendOrPostCallback

        Private consultarLocalidadesPorProvinciaOperationCompleted As System.Threading.SendOrPostCallback

        Private consultarEspeciesOperationCompleted As System.Threading.SendOrPostCallback

        Private consultarDetalleCTGOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' consultarCTGExcel shares consultarCTG's request type, and this distinct field is what
        ''' keeps its completion on consultarCTGExcelCompleted.
        ''' </summary>
        Private consultarCTGExcelOperationCompleted As System.Threading.SendOrPostCallback

        Private regresarAOrigenCTGRechazadoOperationCompleted As System.Threading.SendOrPostCallback

        Private cambiarDestinoDestinatarioCTGRechazadoOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Spelled with a capital CTGs like its operation. The handler stored here is
        ''' OnCTGsPendientesResolucionOperationCompleted.
        ''' </summary>
        Private CTGsPendientesResolucionOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Adding an operation to this proxy takes one field like this, an event, a blocking
        ''' function, two ...Async overloads and a completion handler, all following the same
        ''' pattern.
        ''' </summary>
        Private modificarRemitenteComercialOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once the caller has set UseDefaultCredentials, or when the starting URL was not
        ''' local. While it is False, moving Url from a local address to a remote one turns default
        ''' credentials back off. Once it is True, Url changes never touch credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' Reads the endpoint from application settings. A configured value that is not an absolute
        ''' URI fails here, during construction, through the Uri check.
        ''' </summary>
        Public Sub New()
            ' The useDefaultCredentialsSetExplicitly field is still at its Boolean default of
            ' False when this returns, and the Url setter reads it during the next statement. That
            ' default is what lets the first Url assignment leave credentials alone.
            MyBase.New
            ' This goes through the shadowed Url setter. MyBase.Url is still unset here, so the
            ' setter's local-to-remote test is False and credentials are not touched before the
            ' check below.
            Me.Url = Global.WSAFIPFE.My.MySettings.Default.WSAFIPFE_g2AFIPTest_CTGService_v3_0
            ' A localhost endpoint on port 1024 or higher gets the current Windows credentials
            ' automatically. The flag stays False so that a later switch to a remote Url can undo
            ' this default.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed UseDefaultCredentials setter, which sets
                ' useDefaultCredentialsSetExplicitly to True as a side effect of any assignment.
                Me.UseDefaultCredentials = true
                ' Undoes that side effect right away. Without this line the flag would stay True,
                ' and moving Url to a remote host later would keep sending the current Windows
                ' credentials there.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any other starting URL counts as an explicit choice. From then on, the Url
                ' setter never resets credentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows, not Overrides. Code that holds this object as SoapHttpClientProtocol, or as
        ''' another base type, sets the base Url directly and skips the credential reset below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reading is unaffected by the shadowing. A base-type reference and this class
                ' both return the same base value.
                Return MyBase.Url
            End Get
            Set
                ' Worked case: the proxy starts at localhost on port 8080, so credentials are on
                ' and the flag is False. Setting Url to a remote host passes all three tests and
                ' turns credentials off. Setting it back to localhost later fails the first test,
                ' because the old URL is now remote, so credentials stay off until set again.
                ' Because AndAlso short-circuits, the new value is parsed only when the old URL is
                ' local and the flag is False, and only then can a malformed value throw here
                ' before MyBase.Url changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False. Going
                    ' through the shadowed property would record this as the caller's own choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' This must come after the test above, because the test reads the old MyBase.Url.
                ' Assigning first would compare the new URL with itself, and the reset would never
                ' happen.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Shadows, like Url. Setting this through a base-type reference changes credentials
        ''' without recording the choice, so the Url setter may still turn them off later.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reads only the base value. The flag is neither consulted nor changed on a read.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any assignment, True or False, marks the setting as explicit. After that, Url
                ' changes leave it as set.
                MyBase.UseDefaultCredentials = value
                ' Example: after a localhost start, assigning True is recorded, so moving Url to a
                ' remote host afterwards keeps credentials on. Assigning False is recorded too,
                ' and nothing turns credentials back on automatically after that.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Completion events. The callbacks given to InvokeAsync are SendOrPostCallback delegates,
        ''' so the base class posts them through the SynchronizationContext captured when the
        ''' ...Async call was made. When that call comes from a Windows Forms UI thread, the
        ''' handlers run on that thread.
        ''' </summary>
        Public Event dummyCompleted As dummyCompletedEventHandler

        ''' <summary>
        ''' Fires once for each solicitarCTGInicialAsync call. Its args are built from the Results
        ''' array that holds the solicitarCTGReturnType reply when the call succeeded.
        ''' </summary>
        Public Event solicitarCTGInicialCompleted As solicitarCTGInicialCompletedEventHandler

        ''' <summary>
        ''' If every handler is removed before a pending solicitarCTGDatoPendiente call completes,
        ''' its reply and any error are dropped without notice, because the completion handler then
        ''' returns early.
        ''' </summary>
        Public Event solicitarCTGDatoPendienteCompleted As solicitarCTGDatoPendienteCompletedEventHandler

        ''' <summary>
        ''' Handlers run in the order they were attached, as for any VB event, and each one receives
        ''' the same anularCTGCompletedEventArgs instance.
        ''' </summary>
        Public Event anularCTGCompleted As anularCTGCompletedEventHandler

        ''' <summary>
        ''' Raised with sender set to this proxy, so one handler shared by several proxy instances
        ''' can tell them apart through sender.
        ''' </summary>
        Public Event confirmarArriboCompleted As confirmarArriboCompletedEventHandler

        Public Event desviarCTGAOtroEstablecimientoCompleted As desviarCTGAOtroEstablecimientoCompletedEventHandler

        ''' <summary>
        ''' Raised only for desviarCTGAOtroDestinoAsync calls. The blocking desviarCTGAOtroDestino
        ''' never raises it.
        ''' </summary>
        Public Event desviarCTGAOtroDestinoCompleted As desviarCTGAOtroDestinoCompletedEventHandler

        Public Event rechazarCTGCompleted As rechazarCTGCompletedEventHandler

        ''' <summary>
        ''' Each completed confirmarDefinitivoAsync call raises this exactly once, whether it ended
        ''' in success, a fault or a cancellation.
        ''' </summary>
        Public Event confirmarDefinitivoCompleted As confirmarDefinitivoCompletedEventHandler

        ''' <summary>
        ''' Not raised by consultarCTGExcelAsync, even though both calls take
        ''' consultarCTGRequestType.
        ''' </summary>
        Public Event consultarCTGCompleted As consultarCTGCompletedEventHandler

        Public Event consultarCTGRechazadosCompleted As consultarCTGRechazadosCompletedEventHandler

        Public Event consultarCTGActivosPorPatenteCompleted As consultarCTGActivosPorPatenteCompletedEventHandler

        ''' <summary>
        ''' Args here come from the same four values as every other completion event: Results,
        ''' Error, Cancelled and UserState.
        ''' </summary>
        Public Event consultarConstanciaCTGPDFCompleted As consultarConstanciaCTGPDFCompletedEventHandler

        Public Event consultarEstablecimientosCompleted As consultarEstablecimientosCompletedEventHandler

        Public Event consultarCosechasCompleted As consultarCosechasCompletedEventHandler

        ''' <summary>
        ''' Carries the consultarProvincias reply, read from its consultarProvinciasResponse element
        ''' rather than from an element named response.
        ''' </summary>
        Public Event consultarProvinciasCompleted As consultarProvinciasCompletedEventHandler

        Public Event consultarLocalidadesPorProvinciaCompleted As consultarLocalidadesPorProvinciaCompletedEventHandler

        Public Event consultarEspeciesCompleted As consultarEspeciesCompletedEventHandler

        Public Event consultarDetalleCTGCompleted As consultarDetalleCTGCompletedEventHandler

        ''' <summary>
        ''' Fires for consultarCTGExcelAsync only. consultarCTGCompleted serves the other operation
        ''' that uses the same request type.
        ''' </summary>
        Public Event consultarCTGExcelCompleted As consultarCTGExcelCompletedEventHandler

        Public Event regresarAOrigenCTGRechazadoCompleted As regresarAOrigenCTGRechazadoCompletedEventHandler

        Public Event cambiarDestinoDestinatarioCTGRechazadoCompleted As cambiarDestinoDestinatarioCTGRechazadoCompletedEventHandler

        ''' <summary>
        ''' Named like its operation, with a capital CTGs. VB matches it regardless of case in
        ''' AddHandler and Handles clauses, but the operation string given to InvokeAsync gets no
        ''' such leniency.
        ''' </summary>
        Public Event CTGsPendientesResolucionCompleted As CTGsPendientesResolucionCompletedEventHandler

        ''' <summary>
        ''' One event per operation, matching the one callback field each operation has.
        ''' </summary>
        Public Event modificarRemitenteComercialCompleted As modificarRemitenteComercialCompletedEventHandler

        ''' <summary>
        ''' Unlike the other operations, dummy is Bare. There is no wrapping request element, and
        ''' the reply is read from a dummyResponse element in the service namespace instead of an
        ''' unqualified response element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/dummy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("dummyResponse", [Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")> dummyResponseType
            ' New Object(-1) {} is an empty array, because dummy sends no parameters. Invoke
            ' throws SoapException on a SOAP fault and WebException on a transport failure, so
            ' only a successful reply reaches the cast.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' If the reply body deserializes to Nothing, CType returns Nothing instead of
            ' throwing, and the caller gets Nothing.
            Return CType(results(0),dummyResponseType)
        End Function

        ''' <summary>
        ''' Forwards Nothing as userState, so neither a handler nor CancelAsync has a state object
        ''' that tells this call apart from others.
        ''' </summary>
        Public Overloads Sub dummyAsync()
            Me.dummyAsync(Nothing)
        End Sub

        ''' <summary>
        ''' userState goes unchanged to the completion event args. It is also the key that
        ''' CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' This test is not locked. Two threads reaching it together may each assign a
            ' delegate, but both wrap the same method on this instance, so either result works the
            ' same.
            If (Me.dummyOperationCompleted Is Nothing) Then
                ' AddressOf yields a delegate bound to this instance, so the field keeps a
                ' reference back to the proxy for as long as it holds the delegate.
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' InvokeAsync returns at once. The reply, or the failure, arrives only through
            ' OndummyOperationCompleted and the dummyCompleted event.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' The parameter is typed Object because SendOrPostCallback passes a single Object. The
        ''' base class fills it with the call's completion data.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' dummyCompletedEvent is the backing field VB creates for the event, and it is Nothing
            ' when no handler is attached. RaiseEvent would do nothing in that case anyway. The
            ' check only avoids building event args nobody will read.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                ' The base class passes InvokeCompletedEventArgs here. Results holds the
                ' deserialized reply, and Error holds the exception when the call failed.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are passed through unchanged, so a handler sees a
                ' failed or cancelled call through this same event rather than through an
                ' exception.
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Wrapped literal style: the request is sent inside an operation element in the service
        ''' namespace. The parameter becomes an unqualified element named after the VB parameter, so
        ''' renaming request changes the XML that is sent. The reply is read from an unqualified
        ''' element named response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/solicitarCTGInicial", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function solicitarCTGInicial(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As solicitarCTGInicialRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> solicitarCTGReturnType
            ' The first argument must equal this function's own name. Invoke uses that string to
            ' look up the SOAP attributes declared on this method, so renaming the function
            ' without the string makes every call fail. results(0) is the return value, since
            ' these operations have no ByRef parameters.
            Dim results() As Object = Me.Invoke("solicitarCTGInicial", New Object() {request})
            ' Invoke blocks the calling thread until the reply arrives or the base Timeout
            ' elapses. On a UI thread the form stops responding for that time.
            Return CType(results(0),solicitarCTGReturnType)
        End Function

        ''' <summary>
        ''' Overload resolution picks this form when only a request is passed. It ends in the
        ''' two-argument overload, so the callback setup lives in one place.
        ''' </summary>
        Public Overloads Sub solicitarCTGInicialAsync(ByVal request As solicitarCTGInicialRequestType)
            ' No userState is given. Handlers therefore see Nothing in UserState and cannot tell
            ' concurrent solicitarCTGInicial calls apart.
            Me.solicitarCTGInicialAsync(request, Nothing)
        End Sub

        ''' <summary>
        ''' The base class keeps the request and userState referenced until the call completes, so
        ''' neither is collected while the reply is pending.
        ''' </summary>
        Public Overloads Sub solicitarCTGInicialAsync(ByVal request As solicitarCTGInicialRequestType, ByVal userState As Object)
            ' Only the first async solicitarCTGInicial call on this instance creates the delegate.
            ' Later calls reuse the stored one.
            If (Me.solicitarCTGInicialOperationCompleted Is Nothing) Then
                ' Created on first use and kept for the life of the instance. Every
                ' solicitarCTGInicial async call shares this one callback.
                Me.solicitarCTGInicialOperationCompleted = AddressOf Me.OnsolicitarCTGInicialOperationCompleted
            End If
            ' The request object is handed to the base class as is. Changing it before the
            ' completion event fires may change what is serialized.
            Me.InvokeAsync("solicitarCTGInicial", New Object() {request}, Me.solicitarCTGInicialOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs once per finished solicitarCTGInicialAsync call, in the synchronization context
        ''' captured when that call was made.
        ''' </summary>
        Private Sub OnsolicitarCTGInicialOperationCompleted(ByVal arg As Object)
            ' The event field is read when the reply comes in, not when the call started, so a
            ' handler attached after the call but before its completion still runs.
            If (Not (Me.solicitarCTGInicialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler gets the reply together with Error and Cancelled. It has to check
                ' those two before relying on the result.
                RaiseEvent solicitarCTGInicialCompleted(Me, New solicitarCTGInicialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Returns the same solicitarCTGReturnType as solicitarCTGInicial, so both replies can be
        ''' read by the same code.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/solicitarCTGDatoPendiente", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function solicitarCTGDatoPendiente(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As solicitarCTGDatoPendienteRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> solicitarCTGReturnType
            ' The SOAP action sent with this request is the string in the attribute above. The
            ' service routes the call by that value and by the wrapper element name, so both must
            ' name solicitarCTGDatoPendiente.
            Dim results() As Object = Me.Invoke("solicitarCTGDatoPendiente", New Object() {request})
            ' Passing Nothing as request is not checked anywhere on this path. With no IsNullable
            ' setting on the parameter, the serializer writes the wrapper without a request child,
            ' and the service decides how to answer.
            Return CType(results(0),solicitarCTGReturnType)
        End Function

        Public Overloads Sub solicitarCTGDatoPendienteAsync(ByVal request As solicitarCTGDatoPendienteRequestType)
            ' Delegates with Nothing as userState, so the completion args report Nothing in
            ' UserState for calls made through this overload.
            Me.solicitarCTGDatoPendienteAsync(request, Nothing)
        End Sub

        Public Overloads Sub solicitarCTGDatoPendienteAsync(ByVal request As solicitarCTGDatoPendienteRequestType, ByVal userState As Object)
            ' Checked on each call, so the delegate is created lazily and never twice in a
            ' single-threaded caller.
            If (Me.solicitarCTGDatoPendienteOperationCompleted Is Nothing) Then
                Me.solicitarCTGDatoPendienteOperationCompleted = AddressOf Me.OnsolicitarCTGDatoPendienteOperationCompleted
            End If
            ' Returns before any reply exists. A caller that reads results right after this line
            ' has nothing to read yet and must wait for solicitarCTGDatoPendienteCompleted.
            Me.InvokeAsync("solicitarCTGDatoPendiente", New Object() {request}, Me.solicitarCTGDatoPendienteOperationCompleted, userState)
        End Sub

        Private Sub OnsolicitarCTGDatoPendienteOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the method returns without touching arg, so an error from
            ' this call goes unseen.
            If (Not (Me.solicitarCTGDatoPendienteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is Nothing on success. A handler that reads the reply without checking
                ' Error and Cancelled first may act on a call that never produced one.
                RaiseEvent solicitarCTGDatoPendienteCompleted(Me, New solicitarCTGDatoPendienteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' anularCTG, confirmarArribo, both desviar operations, rechazarCTG,
        ''' regresarAOrigenCTGRechazado and cambiarDestinoDestinatarioCTGRechazado all return
        ''' operacionCTGReturnType. Only their request types differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/anularCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function anularCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As anularCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' A timeout or dropped connection throws WebException even if the service has already
            ' acted on the request, so the exception alone does not show that nothing changed on
            ' the service side.
            Dim results() As Object = Me.Invoke("anularCTG", New Object() {request})
            ' The reply is read as operacionCTGReturnType, the type shared with the other
            ' state-changing operations listed above, so one routine can inspect any of their
            ' replies.
            Return CType(results(0),operacionCTGReturnType)
        End Function

        Public Overloads Sub anularCTGAsync(ByVal request As anularCTGRequestType)
            ' The one-argument form passes Nothing as userState, so two pending anularCTG calls
            ' made this way cannot be told apart in anularCTGCompleted.
            Me.anularCTGAsync(request, Nothing)
        End Sub

        Public Overloads Sub anularCTGAsync(ByVal request As anularCTGRequestType, ByVal userState As Object)
            ' The same lazy-fill step as the other operations, kept per operation so each delegate
            ' leads to its own completion handler.
            If (Me.anularCTGOperationCompleted Is Nothing) Then
                Me.anularCTGOperationCompleted = AddressOf Me.OnanularCTGOperationCompleted
            End If
            ' The operation name must match the blocking function's name. InvokeAsync looks up the
            ' same method metadata as Invoke, so the SOAP action and wrapper come from the
            ' anularCTG function.
            Me.InvokeAsync("anularCTG", New Object() {request}, Me.anularCTGOperationCompleted, userState)
        End Sub

        Private Sub OnanularCTGOperationCompleted(ByVal arg As Object)
            ' VB creates the backing field anularCTGCompletedEvent for the anularCTGCompleted
            ' event, and reading it here is only possible from inside this class.
            If (Not (Me.anularCTGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' RaiseEvent calls handlers synchronously on the thread where this method runs, so
                ' a slow handler holds that thread until it returns.
                RaiseEvent anularCTGCompleted(Me, New anularCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same binding settings as anularCTG: wrapped literal, with request and response wrappers
        ''' in the service namespace. Only the action string and wrapper name differ, and both must
        ''' agree with the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/confirmarArribo", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function confirmarArribo(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As confirmarArriboRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' The wrapper element sent on the wire takes its name from this method's metadata,
            ' found through the string passed here.
            Dim results() As Object = Me.Invoke("confirmarArribo", New Object() {request})
            ' As with anularCTG, a reply whose response element is missing comes back as Nothing,
            ' so callers should test the result before reading its members.
            Return CType(results(0),operacionCTGReturnType)
        End Function

        Public Overloads Sub confirmarArriboAsync(ByVal request As confirmarArriboRequestType)
            Me.confirmarArriboAsync(request, Nothing)
        End Sub

        ''' <summary>
        ''' Any object can serve as userState. Reusing one object across several pending
        ''' confirmarArribo calls makes them indistinguishable both in the handler and to
        ''' CancelAsync.
        ''' </summary>
        Public Overloads Sub confirmarArriboAsync(ByVal request As confirmarArriboRequestType, ByVal userState As Object)
            If (Me.confirmarArriboOperationCompleted Is Nothing) Then
                Me.confirmarArriboOperationCompleted = AddressOf Me.OnconfirmarArriboOperationCompleted
            End If
            ' The call is queued and sent by the base class. Failures that happen after this
            ' point, including SOAP faults, come back only through confirmarArriboCompleted.
            Me.InvokeAsync("confirmarArribo", New Object() {request}, Me.confirmarArriboOperationCompleted, userState)
        End Sub

        Private Sub OnconfirmarArriboOperationCompleted(ByVal arg As Object)
            ' When the call was started outside any synchronization context, this handler runs on
            ' a thread-pool thread, so handlers that touch UI controls must marshal to the UI
            ' thread themselves.
            If (Not (Me.confirmarArriboCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent confirmarArriboCompleted(Me, New confirmarArriboCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The action strings of the two desviar operations differ only in their last word.
        ''' Swapping them would send each request under the other operation's action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/desviarCTGAOtroEstablecimiento", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function desviarCTGAOtroEstablecimiento(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As desviarCTGAOtroEstablecimientoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' A SoapException here carries the fault text sent back by the service in its Message,
            ' and no operacionCTGReturnType reaches the caller in that case.
            Dim results() As Object = Me.Invoke("desviarCTGAOtroEstablecimiento", New Object() {request})
            Return CType(results(0),operacionCTGReturnType)
        End Function

        Public Overloads Sub desviarCTGAOtroEstablecimientoAsync(ByVal request As desviarCTGAOtroEstablecimientoRequestType)
            ' Routes through the two-argument overload with no state object, the same as every
            ' one-argument ...Async form in this class.
            Me.desviarCTGAOtroEstablecimientoAsync(request, Nothing)
        End Sub

        Public Overloads Sub desviarCTGAOtroEstablecimientoAsync(ByVal request As desviarCTGAOtroEstablecimientoRequestType, ByVal userState As Object)
            If (Me.desviarCTGAOtroEstablecimientoOperationCompleted Is Nothing) Then
                Me.desviarCTGAOtroEstablecimientoOperationCompleted = AddressOf Me.OndesviarCTGAOtroEstablecimientoOperationCompleted
            End If
            ' The request array has exactly one element because the operation takes a single
            ' parameter. A wrong count would not match the method's parameters.
            Me.InvokeAsync("desviarCTGAOtroEstablecimiento", New Object() {request}, Me.desviarCTGAOtroEstablecimientoOperationCompleted, userState)
        End Sub

        Private Sub OndesviarCTGAOtroEstablecimientoOperationCompleted(ByVal arg As Object)
            If (Not (Me.desviarCTGAOtroEstablecimientoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A new args object is built per completion, so handlers may keep it without it
                ' being overwritten by a later desviarCTGAOtroEstablecimiento call.
                RaiseEvent desviarCTGAOtroEstablecimientoCompleted(Me, New desviarCTGAOtroEstablecimientoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Wrapped with the desviarCTGAOtroDestino element. The request type is
        ''' desviarCTGAOtroDestinoRequestType, distinct from the establecimiento variant even though
        ''' the reply type matches.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/desviarCTGAOtroDestino", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function desviarCTGAOtroDestino(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As desviarCTGAOtroDestinoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' Each call sends a fresh HTTP request. Nothing from earlier calls is cached, so
            ' calling twice sends the request twice.
            Dim results() As Object = Me.Invoke("desviarCTGAOtroDestino", New Object() {request})
            Return CType(results(0),operacionCTGReturnType)
        End Function

        Public Overloads Sub desviarCTGAOtroDestinoAsync(ByVal request As desviarCTGAOtroDestinoRequestType)
            Me.desviarCTGAOtroDestinoAsync(request, Nothing)
        End Sub

        ''' <summary>
        ''' userState reaches the handler untouched, so it can carry whatever the caller needs to
        ''' match the reply to its own records.
        ''' </summary>
        Public Overloads Sub desviarCTGAOtroDestinoAsync(ByVal request As desviarCTGAOtroDestinoRequestType, ByVal userState As Object)
            If (Me.desviarCTGAOtroDestinoOperationCompleted Is Nothing) Then
                Me.desviarCTGAOtroDestinoOperationCompleted = AddressOf Me.OndesviarCTGAOtroDestinoOperationCompleted
            End If
            Me.InvokeAsync("desviarCTGAOtroDestino", New Object() {request}, Me.desviarCTGAOtroDestinoOperationCompleted, userState)
        End Sub

        Private Sub OndesviarCTGAOtroDestinoOperationCompleted(ByVal arg As Object)
            ' The check skips building args when nobody listens, and the cost saved is one
            ' allocation per completion.
            If (Not (Me.desviarCTGAOtroDestinoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent desviarCTGAOtroDestinoCompleted(Me, New desviarCTGAOtroDestinoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' rechazarCTG uses the same wrapped literal binding and shared operacionCTGReturnType
        ''' reply as anularCTG and the desviar operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/rechazarCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rechazarCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As rechazarCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' A malformed endpoint in Url fails on this call, during the request, rather than when
            ' Url was assigned.
            Dim results() As Object = Me.Invoke("rechazarCTG", New Object() {request})
            Return CType(results(0),operacionCTGReturnType)
        End Function

        Public Overloads Sub rechazarCTGAsync(ByVal request As rechazarCTGRequestType)
            Me.rechazarCTGAsync(request, Nothing)
        End Sub

        ''' <summary>
        ''' Cancelling a pending rechazarCTG call requires the same userState object given here.
        ''' Calls made through the one-argument overload leave no such object.
        ''' </summary>
        Public Overloads Sub rechazarCTGAsync(ByVal request As rechazarCTGRequestType, ByVal userState As Object)
            If (Me.rechazarCTGOperationCompleted Is Nothing) Then
                Me.rechazarCTGOperationCompleted = AddressOf Me.OnrechazarCTGOperationCompleted
            End If
            ' The delegate stored in rechazarCTGOperationCompleted is passed on each call, which
            ' is why the field is filled just before this line.
            Me.InvokeAsync("rechazarCTG", New Object() {request}, Me.rechazarCTGOperationCompleted, userState)
        End Sub

        Private Sub OnrechazarCTGOperationCompleted(ByVal arg As Object)
            If (Not (Me.rechazarCTGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is True when CancelAsync was called with this call's userState before
                ' the reply arrived. The handler learns it here rather than through an exception.
                RaiseEvent rechazarCTGCompleted(Me, New rechazarCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' confirmarDefinitivo has its own return type. The other state-changing operations share
        ''' operacionCTGReturnType instead.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/confirmarDefinitivo", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function confirmarDefinitivo(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As confirmarDefinitivoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> confirmarDefinitivoReturnType
            ' Sends the request inside a confirmarDefinitivo wrapper and blocks until the service
            ' answers or the call fails.
            Dim results() As Object = Me.Invoke("confirmarDefinitivo", New Object() {request})
            ' Code that handles operacionCTGReturnType from the other state-changing calls cannot
            ' take this reply as is, because the cast here yields confirmarDefinitivoReturnType.
            Return CType(results(0),confirmarDefinitivoReturnType)
        End Function

        Public Overloads Sub confirmarDefinitivoAsync(ByVal request As confirmarDefinitivoRequestType)
            Me.confirmarDefinitivoAsync(request, Nothing)
        End Sub

        Public Overloads Sub confirmarDefinitivoAsync(ByVal request As confirmarDefinitivoRequestType, ByVal userState As Object)
            ' Filled on first use like every other callback field. The delegate targets
            ' OnconfirmarDefinitivoOperationCompleted on this instance.
            If (Me.confirmarDefinitivoOperationCompleted Is Nothing) Then
                Me.confirmarDefinitivoOperationCompleted = AddressOf Me.OnconfirmarDefinitivoOperationCompleted
            End If
            Me.InvokeAsync("confirmarDefinitivo", New Object() {request}, Me.confirmarDefinitivoOperationCompleted, userState)
        End Sub

        Private Sub OnconfirmarDefinitivoOperationCompleted(ByVal arg As Object)
            If (Not (Me.confirmarDefinitivoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives confirmarDefinitivoCompletedEventArgs, whose construction
                ' here mirrors every other operation and passes the whole Results array along.
                RaiseEvent confirmarDefinitivoCompleted(Me, New confirmarDefinitivoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The consultarCTG request is wrapped in a consultarCTG element. consultarCTGExcel sends
        ''' the same request type under its own wrapper and action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/consultarCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGReturnType
            ' Blocks like every other blocking call here. For long-running queries the ...Async
            ' form keeps the caller's thread free and reports through consultarCTGCompleted.
            Dim results() As Object = Me.Invoke("consultarCTG", New Object() {request})
            ' The reply type is consultarCTGReturnType, while consultarCTGExcel, given the same
            ' request, returns consultarCTGExcelReturnType.
            Return CType(results(0),consultarCTGReturnType)
        End Function

        Public Overloads Sub consultarCTGAsync(ByVal request As consultarCTGRequestType)
            Me.consultarCTGAsync(request, Nothing)
        End Sub

        Public Overloads Sub consultarCTGAsync(ByVal request As consultarCTGRequestType, ByVal userState As Object)
            If (Me.consultarCTGOperationCompleted Is Nothing) Then
                Me.consultarCTGOperationCompleted = AddressOf Me.OnconsultarCTGOperationCompleted
            End If
            ' Uses consultarCTGOperationCompleted, never the Excel field, which is what keeps the
            ' two completions on separate events.
            Me.InvokeAsync("consultarCTG", New Object() {request}, Me.consultarCTGOperationCompleted, userState)
        End Sub

        Private Sub OnconsultarCTGOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCTGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarCTGCompleted(Me, New consultarCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Wrapped literal like its neighbours. Its reply type, consultarCTGRechazadosReturnType,
        ''' is used by no other operation here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/consultarCTGRechazados", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTGRechazados(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGRechazadosRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGRechazadosReturnType
            ' The request goes out under the consultarCTGRechazados action, and a fault from the
            ' service surfaces here as an exception rather than as a Nothing result.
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
            ' The state object is stored with the pending call and handed back in
            ' consultarCTGRechazadosCompleted, so it can tie the reply to whatever started the
            ' query.
            Me.InvokeAsync("consultarCTGRechazados", New Object() {request}, Me.consultarCTGRechazadosOperationCompleted, userState)
        End Sub

        Private Sub OnconsultarCTGRechazadosOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCTGRechazadosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled come straight from the base class. This method adds no
                ' checks of its own before raising the event.
                RaiseEvent consultarCTGRechazadosCompleted(Me, New consultarCTGRechazadosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Request and reply types for consultarCTGActivosPorPatente are used only by this
        ''' operation and its async overloads.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/consultarCTGActivosPorPatente", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTGActivosPorPatente(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGActivosPorPatenteRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGActivosPorPatenteReturnType
            ' As elsewhere, the string must equal the function name exactly. A mismatch fails at
            ' run time, not at compile time, because the compiler never checks it.
            Dim results() As Object = Me.Invoke("consultarCTGActivosPorPatente", New Object() {request})
            Return CType(results(0),consultarCTGActivosPorPatenteReturnType)
        End Function

        Public Overloads Sub consultarCTGActivosPorPatenteAsync(ByVal request As consultarCTGActivosPorPatenteRequestType)
            Me.consultarCTGActivosPorPatenteAsync(request, Nothing)
        End Sub

        ''' <summary>
        ''' Both overloads end here, so any change to how this operation starts asynchronously
        ''' belongs only in this method.
        ''' </summary>
        Public Overloads Sub consultarCTGActivosPorPatenteAsync(ByVal request As consultarCTGActivosPorPatenteRequestType, ByVal userState As Object)
            If (Me.consultarCTGActivosPorPatenteOperationCompleted Is Nothing) Then
                Me.consultarCTGActivosPorPatenteOperationCompleted = AddressOf Me.OnconsultarCTGActivosPorPatenteOperationCompleted
            End If
            Me.InvokeAsync("consultarCTGActivosPorPatente", New Object() {request}, Me.consultarCTGActivosPorPatenteOperationCompleted, userState)
        End Sub

        Private Sub OnconsultarCTGActivosPorPatenteOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCTGActivosPorPatenteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive consultarCTGActivosPorPatenteCompletedEventArgs built from the
                ' base class's completion data, with this proxy as sender.
                RaiseEvent consultarCTGActivosPorPatenteCompleted(Me, New consultarCTGActivosPorPatenteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Wrapped literal with a reply element named response, the same layout as most operations
        ''' here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/consultarConstanciaCTGPDF", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarConstanciaCTGPDF(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarConstanciaCTGPDFRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarConstanciaCTGPDFReturnType
            ' The whole reply is deserialized before this returns, so its full size is held in
            ' memory at once.
            Dim results() As Object = Me.Invoke("consultarConstanciaCTGPDF", New Object() {request})
            ' The cast produces consultarConstanciaCTGPDFReturnType. A reply that did not bind to
            ' the response element yields Nothing here.
            Return CType(results(0),consultarConstanciaCTGPDFReturnType)
        End Function

        Public Overloads Sub consultarConstanciaCTGPDFAsync(ByVal request As consultarConstanciaCTGPDFRequestType)
            Me.consultarConstanciaCTGPDFAsync(request, Nothing)
        End Sub

        Public Overloads Sub consultarConstanciaCTGPDFAsync(ByVal request As consultarConstanciaCTGPDFRequestType, ByVal userState As Object)
            If (Me.consultarConstanciaCTGPDFOperationCompleted Is Nothing) Then
                Me.consultarConstanciaCTGPDFOperationCompleted = AddressOf Me.OnconsultarConstanciaCTGPDFOperationCompleted
            End If
            ' The reply for this call arrives only through consultarConstanciaCTGPDFCompleted.
            ' Nothing is returned to the caller of this method.
            Me.InvokeAsync("consultarConstanciaCTGPDF", New Object() {request}, Me.consultarConstanciaCTGPDFOperationCompleted, userState)
        End Sub

        Private Sub OnconsultarConstanciaCTGPDFOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarConstanciaCTGPDFCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised in the synchronization context captured at the start of the call, the
                ' same as every completion event in this class.
                RaiseEvent consultarConstanciaCTGPDFCompleted(Me, New consultarConstanciaCTGPDFCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same binding settings as the other wrapped operations. Only the action string and
        ''' wrapper element name are specific to consultarEstablecimientos.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/consultarEstablecimientos", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarEstablecimientos(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarEstablecimientosRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarEstablecimientosReturnType
            ' Invoke writes the request, waits for the HTTP reply and reads the response element
            ' back into the array returned here.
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
            ' Each pending call keeps its own userState. Several consultarEstablecimientos calls
            ' can be outstanding, and each completion carries its own state back.
            Me.InvokeAsync("consultarEstablecimientos", New Object() {request}, Me.consultarEstablecimientosOperationCompleted, userState)
        End Sub

        Private Sub OnconsultarEstablecimientosOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarEstablecimientosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' When no handler exists, this whole block is skipped, and a completed call leaves
                ' no trace.
                RaiseEvent consultarEstablecimientosCompleted(Me, New consultarEstablecimientosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Wrapped literal, with consultarCosechasReturnType as the reply. No other operation here
        ''' shares that type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/consultarCosechas", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCosechas(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCosechasRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCosechasReturnType
            ' A blocking call made from inside a completion handler on a UI thread still freezes
            ' that thread until it returns.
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
            ' The first async consultarCosechas call fills consultarCosechasOperationCompleted
            ' just above. Later calls reuse it.
            Me.InvokeAsync("consultarCosechas", New Object() {request}, Me.consultarCosechasOperationCompleted, userState)
        End Sub

        Private Sub OnconsultarCosechasOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCosechasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args carry the Results array whole. UserState is whatever the caller passed
                ' to the two-argument overload, or Nothing.
                RaiseEvent consultarCosechasCompleted(Me, New consultarCosechasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Unlike the other operations, the reply element here is consultarProvinciasResponse, not
        ''' response. It has to match the element name the service actually sends.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/consultarProvincias", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarProvincias(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarProvinciasRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarProvinciasResponse", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarProvinciasReturnType
            ' Because the reply attribute names consultarProvinciasResponse, an element named
            ' response in the reply would not bind, and the result would come back as Nothing.
            Dim results() As Object = Me.Invoke("consultarProvincias", New Object() {request})
            ' The cast to consultarProvinciasReturnType behaves like every other operation once
            ' the element has been read.
            Return CType(results(0),consultarProvinciasReturnType)
        End Function

        Public Overloads Sub consultarProvinciasAsync(ByVal request As consultarProvinciasRequestType)
            Me.consultarProvinciasAsync(request, Nothing)
        End Sub

        Public Overloads Sub consultarProvinciasAsync(ByVal request As consultarProvinciasRequestType, ByVal userState As Object)
            If (Me.consultarProvinciasOperationCompleted Is Nothing) Then
                Me.consultarProvinciasOperationCompleted = AddressOf Me.OnconsultarProvinciasOperationCompleted
            End If
            ' The async call reads the same method metadata, so it expects the
            ' consultarProvinciasResponse element as well.
            Me.InvokeAsync("consultarProvincias", New Object() {request}, Me.consultarProvinciasOperationCompleted, userState)
        End Sub

        Private Sub OnconsultarProvinciasOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarProvinciasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarProvinciasCompleted(Me, New consultarProvinciasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Replies under the usual response element, unlike consultarProvincias, even though the
        ''' two operations sit side by side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/consultarLocalidadesPorProvincia", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarLocalidadesPorProvincia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarLocalidadesPorProvinciaRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarLocalidadesPorProvinciaReturnType
            ' Request and reply are specific to consultarLocalidadesPorProvincia. The proxy adds
            ' nothing between the caller's request and the serializer.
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
            ' Sends the request in the background under the consultarLocalidadesPorProvincia
            ' action and returns at once.
            Me.InvokeAsync("consultarLocalidadesPorProvincia", New Object() {request}, Me.consultarLocalidadesPorProvinciaOperationCompleted, userState)
        End Sub

        Private Sub OnconsultarLocalidadesPorProvinciaOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarLocalidadesPorProvinciaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Args are created only when a handler exists, and are passed with this proxy as
                ' sender.
                RaiseEvent consultarLocalidadesPorProvinciaCompleted(Me, New consultarLocalidadesPorProvinciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Wrapped literal with consultarEspeciesReturnType as the reply type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/consultarEspecies", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarEspecies(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarEspeciesRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarEspeciesReturnType
            ' Throws SoapException on a fault reply and WebException on transport failures, the
            ' same split as every blocking call here.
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
            ' The completion arrives on consultarEspeciesCompleted, with the same userState object
            ' given to this overload.
            Me.InvokeAsync("consultarEspecies", New Object() {request}, Me.consultarEspeciesOperationCompleted, userState)
        End Sub

        Private Sub OnconsultarEspeciesOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarEspeciesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler attached here sees replies from every consultarEspeciesAsync call on
                ' this instance, not only the most recent one.
                RaiseEvent consultarEspeciesCompleted(Me, New consultarEspeciesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' consultarDetalleCTG has its own request and reply types. Its wrapper element and action
        ''' end in consultarDetalleCTG.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/consultarDetalleCTG", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarDetalleCTG(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarDetalleCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarDetalleCTGReturnType
            ' Blocks until the reply or a failure. The timeout used is the base Timeout property
            ' of this instance.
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
            ' Uses its own callback field, so detail queries never complete on
            ' consultarCTGCompleted.
            Me.InvokeAsync("consultarDetalleCTG", New Object() {request}, Me.consultarDetalleCTGOperationCompleted, userState)
        End Sub

        Private Sub OnconsultarDetalleCTGOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarDetalleCTGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised in the captured synchronization context, with
                ' consultarDetalleCTGCompletedEventArgs as the args type.
                RaiseEvent consultarDetalleCTGCompleted(Me, New consultarDetalleCTGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes the same consultarCTGRequestType as consultarCTG, so one request object can serve
        ''' both calls. Only the reply type differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/consultarCTGExcel", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCTGExcel(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As consultarCTGRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarCTGExcelReturnType
            ' Sends the consultarCTGRequestType under the consultarCTGExcel wrapper and action, so
            ' the service treats it as a separate operation from consultarCTG.
            Dim results() As Object = Me.Invoke("consultarCTGExcel", New Object() {request})
            ' The reply is read as consultarCTGExcelReturnType, the one thing besides the wire
            ' names that differs from consultarCTG.
            Return CType(results(0),consultarCTGExcelReturnType)
        End Function

        ''' <summary>
        ''' Same request type as consultarCTGAsync, but the completion arrives through
        ''' consultarCTGExcelCompleted. A handler on consultarCTGCompleted does not see it.
        ''' </summary>
        Public Overloads Sub consultarCTGExcelAsync(ByVal request As consultarCTGRequestType)
            Me.consultarCTGExcelAsync(request, Nothing)
        End Sub

        Public Overloads Sub consultarCTGExcelAsync(ByVal request As consultarCTGRequestType, ByVal userState As Object)
            If (Me.consultarCTGExcelOperationCompleted Is Nothing) Then
                Me.consultarCTGExcelOperationCompleted = AddressOf Me.OnconsultarCTGExcelOperationCompleted
            End If
            ' The operation string here is consultarCTGExcel, and passing consultarCTG instead
            ' would send the request to the other operation while still completing on this event.
            Me.InvokeAsync("consultarCTGExcel", New Object() {request}, Me.consultarCTGExcelOperationCompleted, userState)
        End Sub

        Private Sub OnconsultarCTGExcelOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCTGExcelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get consultarCTGExcelCompletedEventArgs, built the same way as every
                ' other completion here.
                RaiseEvent consultarCTGExcelCompleted(Me, New consultarCTGExcelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' regresarAOrigenCTGRechazado replies with operacionCTGReturnType, like anularCTG and the
        ''' other operations that share that type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/regresarAOrigenCTGRechazado", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function regresarAOrigenCTGRechazado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As regresarAOrigenCTGRechazadoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' As with the other state-changing calls, a transport failure after sending does not
            ' show whether the service applied the request.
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
            ' Pending calls are tracked by their userState in the base class. The same object also
            ' comes back in the completion args.
            Me.InvokeAsync("regresarAOrigenCTGRechazado", New Object() {request}, Me.regresarAOrigenCTGRechazadoOperationCompleted, userState)
        End Sub

        Private Sub OnregresarAOrigenCTGRechazadoOperationCompleted(ByVal arg As Object)
            If (Not (Me.regresarAOrigenCTGRechazadoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event fires once per completed call, including calls that failed or were
                ' cancelled.
                RaiseEvent regresarAOrigenCTGRechazadoCompleted(Me, New regresarAOrigenCTGRechazadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' cambiarDestinoDestinatarioCTGRechazado shares the wrapped literal layout and
        ''' operacionCTGReturnType reply with regresarAOrigenCTGRechazado.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/cambiarDestinoDestinatarioCTGRechazado", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cambiarDestinoDestinatarioCTGRechazado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As cambiarDestinoDestinatarioCTGRechazadoRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> operacionCTGReturnType
            ' The request type is specific to this operation, while the reply type is shared, so
            ' reply handling can be reused across operations but request building cannot.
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
            ' Queues the call under the cambiarDestinoDestinatarioCTGRechazado action and returns
            ' without waiting.
            Me.InvokeAsync("cambiarDestinoDestinatarioCTGRechazado", New Object() {request}, Me.cambiarDestinoDestinatarioCTGRechazadoOperationCompleted, userState)
        End Sub

        Private Sub OncambiarDestinoDestinatarioCTGRechazadoOperationCompleted(ByVal arg As Object)
            If (Not (Me.cambiarDestinoDestinatarioCTGRechazadoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive cambiarDestinoDestinatarioCTGRechazadoCompletedEventArgs with
                ' this proxy as sender.
                RaiseEvent cambiarDestinoDestinatarioCTGRechazadoCompleted(Me, New cambiarDestinoDestinatarioCTGRechazadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The request parameter's type is spelled ctgsPendientesResolucionRequestType, which VB
        ''' resolves regardless of case. The wire names come from the attributes, not from that
        ''' spelling.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/CTGsPendientesResolucion", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CTGsPendientesResolucion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As ctgsPendientesResolucionRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> CTGsPendientesResolucionReturnType
            ' The string matches the function's declared name, capital CTGs included, which the
            ' metadata lookup needs.
            Dim results() As Object = Me.Invoke("CTGsPendientesResolucion", New Object() {request})
            ' The reply is read as CTGsPendientesResolucionReturnType from the response element.
            Return CType(results(0),CTGsPendientesResolucionReturnType)
        End Function

        Public Overloads Sub CTGsPendientesResolucionAsync(ByVal request As ctgsPendientesResolucionRequestType)
            Me.CTGsPendientesResolucionAsync(request, Nothing)
        End Sub

        Public Overloads Sub CTGsPendientesResolucionAsync(ByVal request As ctgsPendientesResolucionRequestType, ByVal userState As Object)
            If (Me.CTGsPendientesResolucionOperationCompleted Is Nothing) Then
                Me.CTGsPendientesResolucionOperationCompleted = AddressOf Me.OnCTGsPendientesResolucionOperationCompleted
            End If
            ' Reflection matches this string case-sensitively, so it must keep the capital CTGs of
            ' the function's declared name, even though VB itself ignores case.
            Me.InvokeAsync("CTGsPendientesResolucion", New Object() {request}, Me.CTGsPendientesResolucionOperationCompleted, userState)
        End Sub

        Private Sub OnCTGsPendientesResolucionOperationCompleted(ByVal arg As Object)
            If (Not (Me.CTGsPendientesResolucionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args type keeps the capital CTGs, and the event is raised only when a
                ' handler exists.
                RaiseEvent CTGsPendientesResolucionCompleted(Me, New CTGsPendientesResolucionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Wrapped literal with modificarRemitenteComercialReturnType, a reply type no other
        ''' operation shares.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/modificarRemitenteComercial", RequestNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", ResponseNamespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function modificarRemitenteComercial(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As modificarRemitenteComercialRequestType) As <System.Xml.Serialization.XmlElementAttribute("response", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> modificarRemitenteComercialReturnType
            ' Blocks until the service answers. A failure after sending leaves the outcome on the
            ' service side unknown, as for the other state-changing calls.
            Dim results() As Object = Me.Invoke("modificarRemitenteComercial", New Object() {request})
            Return CType(results(0),modificarRemitenteComercialReturnType)
        End Function

        Public Overloads Sub modificarRemitenteComercialAsync(ByVal request As modificarRemitenteComercialRequestType)
            Me.modificarRemitenteComercialAsync(request, Nothing)
        End Sub

        Public Overloads Sub modificarRemitenteComercialAsync(ByVal request As modificarRemitenteComercialRequestType, ByVal userState As Object)
            If (Me.modificarRemitenteComercialOperationCompleted Is Nothing) Then
                Me.modificarRemitenteComercialOperationCompleted = AddressOf Me.OnmodificarRemitenteComercialOperationCompleted
            End If
            ' Each async call shares the one delegate in
            ' modificarRemitenteComercialOperationCompleted but keeps its own userState.
            Me.InvokeAsync("modificarRemitenteComercial", New Object() {request}, Me.modificarRemitenteComercialOperationCompleted, userState)
        End Sub

        Private Sub OnmodificarRemitenteComercialOperationCompleted(ByVal arg As Object)
            If (Not (Me.modificarRemitenteComercialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the captured synchronization context, with the same four values every
                ' completion event carries.
                RaiseEvent modificarRemitenteComercialCompleted(Me, New modificarRemitenteComercialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The base CancelAsync is Protected, and shadowing it as Public lets callers use it. To
        ''' cancel a pending ...Async call, pass back the same userState object that was given to
        ''' that call.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Only ...Async calls can be cancelled this way. A blocking call has no state object
            ' to pass and keeps running until it returns or fails.
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Decides the credential default: True only for an absolute URI whose host is localhost,
        ''' in any letter case, and whose port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False here, so an unset URL never counts as local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' An unset or empty URL is treated as remote, so the constructor then marks
                ' credentials as explicitly chosen and the Url setter never touches them
                ' afterwards.
                Return false
            End If
            ' A relative or malformed string makes this constructor throw UriFormatException.
            ' Nothing here catches it, so it reaches the constructor or the Url setter that made
            ' the call.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Worked cases: localhost with port 8080 gives True. Localhost with no port in an http
            ' URL uses the default port 80, below 1024, so False. A numeric loopback address fails
            ' the host comparison, so False as well. A file URI reports port -1, also False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' The only path that counts a URL as local. Both the constructor and the Url
                ' setter rely on it.
                Return true
            End If
            ' Any other absolute URI, including localhost on a port below 1024, counts as remote.
            Return false
        End Function
    End Class

End Namespace
