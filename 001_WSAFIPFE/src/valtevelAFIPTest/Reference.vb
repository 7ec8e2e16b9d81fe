' Provides a SOAP client for a remote "wsicdb" service, plus the XML-mapped types that one of its
' operations returns. Each remote operation has three entry points: a blocking method that calls
' Invoke, a pair of ...Async overloads that call InvokeAsync, and a private completion callback
' that turns the framework's completion arguments into a typed ...Completed event. The callbacks
' are cached in per-operation delegate fields the first time an async call is made. The Url and
' UseDefaultCredentials properties share one flag, so that credentials enabled automatically for a
' localhost endpoint are dropped when the client moves to a non-local endpoint.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace valtevelAFIPTest

    ''' <summary>
    ''' SOAP proxy over SoapHttpClientProtocol, bound as "wsicdbSOAP". All request and response
    ''' elements live in the service namespace given here, and parameters are written unqualified.
    ''' Every call goes through the base Invoke or InvokeAsync, keyed by the operation name string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsicdbSOAP", [Namespace]:="http://serviciosjava.afip.gob.ar/wsicdb/")> _
    Public Class IcdbService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion delegates, one per operation. Each stays Nothing until the first ...Async
        ''' call for that operation creates it, and it is then reused for every later async call on
        ''' this instance.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback

        Private consultarNovedadesPorFechaOperationCompleted As System.Threading.SendOrPostCallback

        Private consultarEstadoCuentaPorFechaOperationCompleted As System.Threading.SendOrPostCallback

        Private consultarBeneficiosOperationCompleted As System.Threading.SendOrPostCallback

        Private consultarEstadosOperationCompleted As System.Threading.SendOrPostCallback

        Private consultarEnteExentoLey25413OperationCompleted As System.Threading.SendOrPostCallback

        Private consultarInscriptosRegistroOperationCompleted As System.Threading.SendOrPostCallback

        Private consultarEntesExentosLey25413OperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True when UseDefaultCredentials is under the caller's control, either because the caller
        ''' set it or because the constructor found a non-local URL. False only while the
        ''' constructor's automatic localhost setting is in force, which is the one case the Url
        ''' setter may undo.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' The endpoint comes from application settings. The assignment goes through the shadowed
        ''' Url setter, which compares against whatever the base URL holds at that moment.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.WSAFIPFE_valtevelAFIPTest_IcdbService
            ' For a localhost endpoint on port 1024 or higher, default credentials are turned on
            ' and the flag is left false, so a later switch to a remote URL turns them back off.
            ' For any other endpoint the flag becomes true, so the Url setter never touches
            ' credentials for this instance.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Hides the base Url so that changing the endpoint can also reset credentials. For
        ''' example: the constructor loaded a localhost URL on port 8080 and nobody set
        ''' UseDefaultCredentials. Assigning a remote host then passes all three tests, so default
        ''' credentials are switched off before the new URL is stored. Assigning another localhost
        ''' URL on port 9000 fails the third test and leaves credentials on.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true) _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false)) _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes MyBase directly so the shadowed setter is bypassed and the flag
                    ' stays false.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Any explicit assignment, true or false, marks the setting as caller-owned. From then on
        ''' the Url setter leaves it alone for the rest of the instance's life.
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
        ''' These events fire only from the private On...OperationCompleted callbacks, so they
        ''' report async calls only, never the blocking methods.
        ''' </summary>
        Public Event dummyCompleted As dummyCompletedEventHandler

        Public Event consultarNovedadesPorFechaCompleted As consultarNovedadesPorFechaCompletedEventHandler

        Public Event consultarEstadoCuentaPorFechaCompleted As consultarEstadoCuentaPorFechaCompletedEventHandler

        Public Event consultarBeneficiosCompleted As consultarBeneficiosCompletedEventHandler

        Public Event consultarEstadosCompleted As consultarEstadosCompletedEventHandler

        Public Event consultarEnteExentoLey25413Completed As consultarEnteExentoLey25413CompletedEventHandler

        Public Event consultarInscriptosRegistroCompleted As consultarInscriptosRegistroCompletedEventHandler

        Public Event consultarEntesExentosLey25413Completed As consultarEntesExentosLey25413CompletedEventHandler

        ''' <summary>
        ''' Uses the Bare parameter style with no parameters, so the request body is empty and the
        ''' response body is a single DummyResp element read into DummyResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wsicdb/dummy", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)> _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("DummyResp", [Namespace]:="http://serviciosjava.afip.gob.ar/wsicdb/")> DummyResponse
            ' Invoke returns the deserialized out values; element 0 is the return value. CType
            ' leaves a Nothing result as Nothing and throws InvalidCastException if the element is
            ' of another type. SOAP faults and transport errors come out of Invoke as exceptions.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            Return CType(results(0), DummyResponse)
        End Function

        ''' <summary>
        ''' Starts the call with no user state. Because CancelAsync identifies calls by their state
        ''' object, a call started this way is identified by Nothing.
        ''' </summary>
        Public Overloads Sub dummyAsync()
            Me.dummyAsync(Nothing)
        End Sub

        ''' <summary>
        ''' The userState travels with the call and comes back in the event arguments. It is also
        ''' the token CancelAsync uses to find the pending call.
        ''' </summary>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            If (Me.dummyOperationCompleted Is Nothing) Then
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' Returns at once. The result is delivered later through OndummyOperationCompleted by
            ' way of the cached delegate.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Receives the framework's InvokeCompletedEventArgs as a plain Object and repackages its
        ''' results, error, cancellation flag and user state into the operation's own event
        ''' arguments.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' dummyCompletedEvent is the hidden field Visual Basic creates for the dummyCompleted
            ' event. The check skips building arguments when no handler is attached, so an
            ' unobserved call ends silently, failures included.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Wrapped style: auth and solicitud are written as children of a
        ''' ConsultarNovedadesPorFechaReq element. The reply's "respuesta" child inside
        ''' ConsultarNovedadesPorFechaResp becomes the return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wsicdb/consultarNovedadesPorFecha", _
            RequestElementName:="ConsultarNovedadesPorFechaReq", _
            RequestNamespace:="http://serviciosjava.afip.gob.ar/wsicdb/", _
            ResponseElementName:="ConsultarNovedadesPorFechaResp", _
            ResponseNamespace:="http://serviciosjava.afip.gob.ar/wsicdb/", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function consultarNovedadesPorFecha(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As ConsultarNovedadesPorFechaSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarNovedadesPorFechaRespuesta
            ' The array order must match the parameter order in the signature, because the
            ' serializer maps array entries to the parameters by position.
            Dim results() As Object = Me.Invoke("consultarNovedadesPorFecha", New Object() {auth, solicitud})
            Return CType(results(0), ConsultarNovedadesPorFechaRespuesta)
        End Function

        ''' <summary>
        ''' This overload forwards to the three-argument overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub consultarNovedadesPorFechaAsync(ByVal auth As Auth, ByVal solicitud As ConsultarNovedadesPorFechaSolicitud)
            Me.consultarNovedadesPorFechaAsync(auth, solicitud, Nothing)
        End Sub

        ''' <summary>
        ''' The async path sends the same argument array as the blocking method above, so both paths
        ''' produce the same request.
        ''' </summary>
        Public Overloads Sub consultarNovedadesPorFechaAsync(ByVal auth As Auth, ByVal solicitud As ConsultarNovedadesPorFechaSolicitud, ByVal userState As Object)
            If (Me.consultarNovedadesPorFechaOperationCompleted Is Nothing) Then
                Me.consultarNovedadesPorFechaOperationCompleted = AddressOf Me.OnconsultarNovedadesPorFechaOperationCompleted
            End If
            Me.InvokeAsync("consultarNovedadesPorFecha", New Object() {auth, solicitud}, Me.consultarNovedadesPorFechaOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion for consultarNovedadesPorFecha. It raises the event only when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnconsultarNovedadesPorFechaOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarNovedadesPorFechaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarNovedadesPorFechaCompleted(Me, New consultarNovedadesPorFechaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same envelope pattern as consultarNovedadesPorFecha, using the
        ''' ConsultarEstadoCuentaPorFechaReq and ConsultarEstadoCuentaPorFechaResp wrapper elements
        ''' and an auth plus a solicitud argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wsicdb/consultarEstadoCuentaPorFecha", _
            RequestElementName:="ConsultarEstadoCuentaPorFechaReq", _
            RequestNamespace:="http://serviciosjava.afip.gob.ar/wsicdb/", _
            ResponseElementName:="ConsultarEstadoCuentaPorFechaResp", _
            ResponseNamespace:="http://serviciosjava.afip.gob.ar/wsicdb/", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function consultarEstadoCuentaPorFecha(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As ConsultarEstadoCuentaPorFechaSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarEstadoCuentaPorFechaRespuesta
            ' If the reply lacks a "respuesta" element, results(0) is Nothing and so is the
            ' returned value.
            Dim results() As Object = Me.Invoke("consultarEstadoCuentaPorFecha", New Object() {auth, solicitud})
            Return CType(results(0), ConsultarEstadoCuentaPorFechaRespuesta)
        End Function

        Public Overloads Sub consultarEstadoCuentaPorFechaAsync(ByVal auth As Auth, ByVal solicitud As ConsultarEstadoCuentaPorFechaSolicitud)
            Me.consultarEstadoCuentaPorFechaAsync(auth, solicitud, Nothing)
        End Sub

        ''' <summary>
        ''' Several calls may be pending at once, but they all share one cached callback and are
        ''' told apart only by userState.
        ''' </summary>
        Public Overloads Sub consultarEstadoCuentaPorFechaAsync(ByVal auth As Auth, ByVal solicitud As ConsultarEstadoCuentaPorFechaSolicitud, ByVal userState As Object)
            If (Me.consultarEstadoCuentaPorFechaOperationCompleted Is Nothing) Then
                Me.consultarEstadoCuentaPorFechaOperationCompleted = AddressOf Me.OnconsultarEstadoCuentaPorFechaOperationCompleted
            End If
            Me.InvokeAsync("consultarEstadoCuentaPorFecha", New Object() {auth, solicitud}, Me.consultarEstadoCuentaPorFechaOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion for consultarEstadoCuentaPorFecha. Errors and cancellation reach handlers
        ''' through the event arguments, not as thrown exceptions.
        ''' </summary>
        Private Sub OnconsultarEstadoCuentaPorFechaOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarEstadoCuentaPorFechaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarEstadoCuentaPorFechaCompleted(Me, New consultarEstadoCuentaPorFechaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes only auth, so the request wrapper holds a single child element, unlike the
        ''' two-argument operations above.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wsicdb/consultarBeneficios", _
            RequestElementName:="ConsultarBeneficiosReq", _
            RequestNamespace:="http://serviciosjava.afip.gob.ar/wsicdb/", _
            ResponseElementName:="ConsultarBeneficiosResp", _
            ResponseNamespace:="http://serviciosjava.afip.gob.ar/wsicdb/", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function consultarBeneficios(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarBeneficiosRespuesta
            ' This is a one-element argument array, matching the single auth parameter.
            Dim results() As Object = Me.Invoke("consultarBeneficios", New Object() {auth})
            Return CType(results(0), ConsultarBeneficiosRespuesta)
        End Function

        Public Overloads Sub consultarBeneficiosAsync(ByVal auth As Auth)
            Me.consultarBeneficiosAsync(auth, Nothing)
        End Sub

        ''' <summary>
        ''' The async path passes the same single auth argument to InvokeAsync.
        ''' </summary>
        Public Overloads Sub consultarBeneficiosAsync(ByVal auth As Auth, ByVal userState As Object)
            If (Me.consultarBeneficiosOperationCompleted Is Nothing) Then
                Me.consultarBeneficiosOperationCompleted = AddressOf Me.OnconsultarBeneficiosOperationCompleted
            End If
            Me.InvokeAsync("consultarBeneficios", New Object() {auth}, Me.consultarBeneficiosOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion for consultarBeneficios. The cast to InvokeCompletedEventArgs assumes the
        ''' framework always passes that type here.
        ''' </summary>
        Private Sub OnconsultarBeneficiosOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarBeneficiosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarBeneficiosCompleted(Me, New consultarBeneficiosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This operation takes auth only, like consultarBeneficios, and its reply is read from the
        ''' ConsultarEstadosResp wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wsicdb/consultarEstados", _
            RequestElementName:="ConsultarEstadosReq", _
            RequestNamespace:="http://serviciosjava.afip.gob.ar/wsicdb/", _
            ResponseElementName:="ConsultarEstadosResp", _
            ResponseNamespace:="http://serviciosjava.afip.gob.ar/wsicdb/", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function consultarEstados(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarEstadosRespuesta
            ' The result is returned exactly as deserialized.
            Dim results() As Object = Me.Invoke("consultarEstados", New Object() {auth})
            Return CType(results(0), ConsultarEstadosRespuesta)
        End Function

        Public Overloads Sub consultarEstadosAsync(ByVal auth As Auth)
            Me.consultarEstadosAsync(auth, Nothing)
        End Sub

        ''' <summary>
        ''' The cached delegate is created the first time this overload runs and reused for every
        ''' later call.
        ''' </summary>
        Public Overloads Sub consultarEstadosAsync(ByVal auth As Auth, ByVal userState As Object)
            If (Me.consultarEstadosOperationCompleted Is Nothing) Then
                Me.consultarEstadosOperationCompleted = AddressOf Me.OnconsultarEstadosOperationCompleted
            End If
            Me.InvokeAsync("consultarEstados", New Object() {auth}, Me.consultarEstadosOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion for consultarEstados. Nothing is raised when no handler is attached.
        ''' </summary>
        Private Sub OnconsultarEstadosOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarEstadosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarEstadosCompleted(Me, New consultarEstadosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This is the two-argument form: auth plus a ConsultarEnteExentoLey25413Solicitud, wrapped
        ''' in ConsultarEnteExentoLey25413Req.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wsicdb/consultarEnteExentoLey25413", _
            RequestElementName:="ConsultarEnteExentoLey25413Req", _
            RequestNamespace:="http://serviciosjava.afip.gob.ar/wsicdb/", _
            ResponseElementName:="ConsultarEnteExentoLey25413Resp", _
            ResponseNamespace:="http://serviciosjava.afip.gob.ar/wsicdb/", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function consultarEnteExentoLey25413(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As ConsultarEnteExentoLey25413Solicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarEnteExentoLey25413Respuesta
            ' The argument order in the array must follow the signature, auth first and solicitud
            ' second.
            Dim results() As Object = Me.Invoke("consultarEnteExentoLey25413", New Object() {auth, solicitud})
            Return CType(results(0), ConsultarEnteExentoLey25413Respuesta)
        End Function

        Public Overloads Sub consultarEnteExentoLey25413Async(ByVal auth As Auth, ByVal solicitud As ConsultarEnteExentoLey25413Solicitud)
            Me.consultarEnteExentoLey25413Async(auth, solicitud, Nothing)
        End Sub

        ''' <summary>
        ''' The async path reuses the same argument order and delivers the result through the cached
        ''' callback.
        ''' </summary>
        Public Overloads Sub consultarEnteExentoLey25413Async(ByVal auth As Auth, ByVal solicitud As ConsultarEnteExentoLey25413Solicitud, ByVal userState As Object)
            If (Me.consultarEnteExentoLey25413OperationCompleted Is Nothing) Then
                Me.consultarEnteExentoLey25413OperationCompleted = AddressOf Me.OnconsultarEnteExentoLey25413OperationCompleted
            End If
            Me.InvokeAsync("consultarEnteExentoLey25413", New Object() {auth, solicitud}, Me.consultarEnteExentoLey25413OperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion for consultarEnteExentoLey25413.
        ''' </summary>
        Private Sub OnconsultarEnteExentoLey25413OperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarEnteExentoLey25413CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarEnteExentoLey25413Completed(Me, New consultarEnteExentoLey25413CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This operation takes auth only and reads its reply from the
        ''' ConsultarInscriptosRegistroResp wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wsicdb/consultarInscriptosRegistro", _
            RequestElementName:="ConsultarInscriptosRegistroReq", _
            RequestNamespace:="http://serviciosjava.afip.gob.ar/wsicdb/", _
            ResponseElementName:="ConsultarInscriptosRegistroResp", _
            ResponseNamespace:="http://serviciosjava.afip.gob.ar/wsicdb/", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function consultarInscriptosRegistro(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarInscriptosRegistroRespuesta
            ' Faults from the service come out of Invoke as exceptions, so callers of this
            ' blocking method must catch them.
            Dim results() As Object = Me.Invoke("consultarInscriptosRegistro", New Object() {auth})
            Return CType(results(0), ConsultarInscriptosRegistroRespuesta)
        End Function

        Public Overloads Sub consultarInscriptosRegistroAsync(ByVal auth As Auth)
            Me.consultarInscriptosRegistroAsync(auth, Nothing)
        End Sub

        ''' <summary>
        ''' This overload lazily creates the cached callback and starts the call with the given
        ''' userState.
        ''' </summary>
        Public Overloads Sub consultarInscriptosRegistroAsync(ByVal auth As Auth, ByVal userState As Object)
            If (Me.consultarInscriptosRegistroOperationCompleted Is Nothing) Then
                Me.consultarInscriptosRegistroOperationCompleted = AddressOf Me.OnconsultarInscriptosRegistroOperationCompleted
            End If
            Me.InvokeAsync("consultarInscriptosRegistro", New Object() {auth}, Me.consultarInscriptosRegistroOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion for consultarInscriptosRegistro.
        ''' </summary>
        Private Sub OnconsultarInscriptosRegistroOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarInscriptosRegistroCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarInscriptosRegistroCompleted(Me, New consultarInscriptosRegistroCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This operation takes auth only. Its reply maps to
        ''' ConsultarEntesExentosLey25413Respuesta, defined at the end of the namespace, which can
        ''' hold several ente entries together with an errores list.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wsicdb/consultarEntesExentosLey25413", _
            RequestElementName:="ConsultarEntesExentosLey25413Req", _
            RequestNamespace:="http://serviciosjava.afip.gob.ar/wsicdb/", _
            ResponseElementName:="ConsultarEntesExentosLey25413Resp", _
            ResponseNamespace:="http://serviciosjava.afip.gob.ar/wsicdb/", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function consultarEntesExentosLey25413(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarEntesExentosLey25413Respuesta
            ' When the reply has no "respuesta" element, results(0) is Nothing and so is the
            ' returned value.
            Dim results() As Object = Me.Invoke("consultarEntesExentosLey25413", New Object() {auth})
            Return CType(results(0), ConsultarEntesExentosLey25413Respuesta)
        End Function

        Public Overloads Sub consultarEntesExentosLey25413Async(ByVal auth As Auth)
            Me.consultarEntesExentosLey25413Async(auth, Nothing)
        End Sub

        ''' <summary>
        ''' The async form delivers its result through consultarEntesExentosLey25413Completed.
        ''' </summary>
        Public Overloads Sub consultarEntesExentosLey25413Async(ByVal auth As Auth, ByVal userState As Object)
            If (Me.consultarEntesExentosLey25413OperationCompleted Is Nothing) Then
                Me.consultarEntesExentosLey25413OperationCompleted = AddressOf Me.OnconsultarEntesExentosLey25413OperationCompleted
            End If
            Me.InvokeAsync("consultarEntesExentosLey25413", New Object() {auth}, Me.consultarEntesExentosLey25413OperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion for consultarEntesExentosLey25413. It raises the event only when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnconsultarEntesExentosLey25413OperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarEntesExentosLey25413CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarEntesExentosLey25413Completed(Me, New consultarEntesExentosLey25413CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Forwards to the base cancellation. The userState must be the same object passed to the
        ''' ...Async call; calls started without a state use Nothing. A cancelled call still
        ''' completes, and its event arguments report Cancelled as true.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing) _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw UriFormatException. That
            ' exception passes out through the constructor or the Url setter that called this
            ' method.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024) _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' Root of the reply to the dummy operation, read from the DummyResp element, with a single
    ''' unqualified respuesta child.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wsicdb/")> _
    Public Class DummyResponse

        ''' <summary>
        ''' Stays Nothing when the reply has no respuesta element.
        ''' </summary>
        Private respuestaField As DummyRespuesta

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property respuesta() As DummyRespuesta
            Get
                Return Me.respuestaField
            End Get
            Set
                Me.respuestaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Body of the dummy reply: three optional string elements, each mapped to the property of the
    ''' same name. Any element missing from the XML leaves its property as Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wsicdb/")> _
    Public Class DummyRespuesta

        Private appserverField As String

        Private authserverField As String

        Private dbserverField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property appserver() As String
            Get
                Return Me.appserverField
            End Get
            Set
                Me.appserverField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property authserver() As String
            Get
                Return Me.authserverField
            End Get
            Set
                Me.authserverField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property dbserver() As String
            Get
                Return Me.dbserverField
            End Get
            Set
                Me.dbserverField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply type for consultarEntesExentosLey25413, carrying zero or more ente results and an
    ''' optional list of errors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wsicdb/")> _
    Public Class ConsultarEntesExentosLey25413Respuesta

        ''' <summary>
        ''' Holds the ente entries from the reply; this stays Nothing when the reply contains none.
        ''' </summary>
        Private enteField() As EnteExentoLey25413Respuesta

        Private erroresField() As CodigoDescripcion

        ''' <summary>
        ''' XmlElement on an array means each ente appears directly inside respuesta as a repeated
        ''' sibling, with no surrounding list element. Three ente elements in the reply produce an
        ''' array of length three.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ente", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property ente() As EnteExentoLey25413Respuesta()
            Get
                Return Me.enteField
            End Get
            Set
                Me.enteField = value
            End Set
        End Property

        ''' <summary>
        ''' By contrast, XmlArray means the errors are nested as error items inside a single errores
        ''' wrapper element. IsNullable False means the serializer does not write an xsi:nil marker
        ''' for a Nothing item.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false), _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property errores() As CodigoDescripcion()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
    End Class

End Namespace
