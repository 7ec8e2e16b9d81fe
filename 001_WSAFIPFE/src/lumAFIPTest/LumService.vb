' Client proxy for the wslum SOAP binding. Each remote operation has a blocking function that
' passes its arguments to the base protocol's Invoke and casts the first result, plus two Async
' overloads that start the same call in the background and report back through a matching
' Completed event. Every operation except dummy sends an Auth element, and operations that take a
' solicitud send it as a second element inside the request wrapper. An async call goes from the
' public overload into InvokeAsync with a cached SendOrPostCallback, then into a private handler
' that copies the InvokeCompletedEventArgs into the operation's own event args type. The Url and
' UseDefaultCredentials properties share a flag: default credentials are turned on for a localhost
' endpoint on a high port, and turned off again when the URL moves elsewhere, unless the caller
' set them explicitly.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lumAFIPTest
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wslumSOAP", [Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Partial Public Class LumService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of the ten OperationCompleted fields caches the delegate for one operation's
        ''' private completion handler. A field starts as Nothing and is filled on that operation's
        ''' first async call, so later calls reuse the same delegate instead of creating a new one
        ''' each time.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarProvinciasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarLocalidadesPorProvinciaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private generarLiquidacionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarPuntosVentaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarBonificacionesPenalizacionesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarOtrosImpuestosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarLiquidacionPorCaeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarLiquidacionPorNroComprobanteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarUltimoNroComprobantePorPtoVtaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This flag is True once credentials count as chosen on purpose, either by the caller
        ''' through the shadowed UseDefaultCredentials or by the constructor for a non-local
        ''' endpoint. While it stays False, the Url setter may turn default credentials off when the
        ''' endpoint moves off localhost.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' Runs the SoapHttpClientProtocol constructor first, so base properties such as Url
            ' and UseDefaultCredentials exist before they are assigned below.
            MyBase.New
            ' The endpoint comes from application settings and is assigned through the shadowed
            ' Url setter. At this point MyBase.Url has not been set, so the setter's local check
            ' on the old value is False and credentials are left alone.
            Me.Url = My.MySettings.Default.WSAFIPFE_lumAFIPTest_LumService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed UseDefaultCredentials property, whose
                ' setter also sets useDefaultCredentialsSetExplicitly to True.
                Me.UseDefaultCredentials = true
                ' Must come after the assignment above, which has just set the flag to True.
                ' Resetting it to False lets a later Url change away from localhost turn these
                ' automatic credentials off again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint, credentials are treated as already decided, so later
                ' Url changes never alter UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base Url rather than overriding it. Only code holding a
        ''' LumService-typed reference runs this setter; assigning through a base-typed reference
        ''' skips the credential adjustment.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current endpoint is local, the credentials
                ' were turned on by the constructor and not by the caller, and the new endpoint is
                ' not local. Example: built with localhost:8080, then Url set to a remote https
                ' address, so default credentials go off.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False. The
                    ' setter only ever turns credentials off: moving back to localhost later does
                    ' not turn them on again.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned only after the check, because the check reads the previous endpoint
                ' through MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment by the caller is recorded as explicit.
        ''' From then on the Url setter will not override the caller's choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is stored first. The flag set on the next line then blocks
                ' automatic changes from the Url setter.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarProvinciasCompleted As consultarProvinciasCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarLocalidadesPorProvinciaCompleted As consultarLocalidadesPorProvinciaCompletedEventHandler
        
        '''<remarks/>
        Public Event generarLiquidacionCompleted As generarLiquidacionCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarPuntosVentaCompleted As consultarPuntosVentaCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarBonificacionesPenalizacionesCompleted As consultarBonificacionesPenalizacionesCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarOtrosImpuestosCompleted As consultarOtrosImpuestosCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarLiquidacionPorCaeCompleted As consultarLiquidacionPorCaeCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarLiquidacionPorNroComprobanteCompleted As consultarLiquidacionPorNroComprobanteCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarUltimoNroComprobantePorPtoVtaCompleted As consultarUltimoNroComprobantePorPtoVtaCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslum/dummy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("DummyResp", [Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")> DummyResponse
            ' New Object(-1) {} is an array with zero elements, because dummy sends no parameters.
            ' With the Bare parameter style, the response body element DummyResp is deserialized
            ' directly as the return value. SOAP faults and transport failures surface as
            ' exceptions thrown from Invoke.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' Invoke returns the deserialized outputs in order, and element 0 holds the return
            ' value, so this cast fails only if the response maps to a different type.
            Return CType(results(0),DummyResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dummyAsync()
            ' Passes Nothing as userState, so this call cannot be singled out later by CancelAsync
            ' with a specific state object.
            Me.dummyAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' The completion delegate is created on first use and kept in its field, so every
            ' later dummyAsync call passes the same instance.
            If (Me.dummyOperationCompleted Is Nothing) Then
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' Returns at once. The base class runs the request and later invokes the cached
            ' callback with an InvokeCompletedEventArgs, on the synchronization context that was
            ' current when the call started.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's completion data as Object and converts it into the typed
        ''' dummyCompleted notification.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' dummyCompletedEvent is the backing delegate that Visual Basic creates for the event.
            ' It is Nothing when no handler is attached, and in that case the result is dropped
            ' without allocating event args.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. A failed
                ' call still raises the event, with Error set, instead of throwing on the caller's
                ' thread.
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslum/consultarProvincias", RequestElementName:="ConsultarProvinciasReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslum/", ResponseElementName:="ConsultarProvinciasResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslum/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarProvincias(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarProvinciasRespuesta
            ' Uses the Wrapped style: auth is serialized as an unqualified child of
            ' ConsultarProvinciasReq, and the reply is read from the unqualified respuesta element
            ' inside ConsultarProvinciasResp.
            Dim results() As Object = Me.Invoke("consultarProvincias", New Object() {auth})
            ' Element 0 of the results is the deserialized respuesta, cast to the declared
            ' response type.
            Return CType(results(0),ConsultarProvinciasRespuesta)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarProvinciasAsync(ByVal auth As Auth)
            ' Forwards with a Nothing userState to the overload that does the work.
            Me.consultarProvinciasAsync(auth, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarProvinciasAsync(ByVal auth As Auth, ByVal userState As Object)
            ' Same lazy caching as for dummy, here for the consultarProvincias handler.
            If (Me.consultarProvinciasOperationCompleted Is Nothing) Then
                Me.consultarProvinciasOperationCompleted = AddressOf Me.OnconsultarProvinciasOperationCompleted
            End If
            ' The base class keys pending calls by userState and rejects a state object that is
            ' already in use by a pending call. Give each concurrent call its own state if calls
            ' are to be told apart or cancelled one by one.
            Me.InvokeAsync("consultarProvincias", New Object() {auth}, Me.consultarProvinciasOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarProvinciasOperationCompleted(ByVal arg As Object)
            ' Skips all work when no consultarProvinciasCompleted handler is attached.
            If (Not (Me.consultarProvinciasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should check Error and Cancelled before reading the result, because
                ' this event is raised on success, failure and cancellation alike.
                RaiseEvent consultarProvinciasCompleted(Me, New consultarProvinciasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslum/consultarLocalidadesPorProvincia", RequestElementName:="ConsultarLocalidadesPorProvinciaReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslum/", ResponseElementName:="ConsultarLocalidadesPorProvinciaResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslum/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarLocalidadesPorProvincia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As ConsultarLocalidadesPorProvinciaSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarLocalidadesPorProvinciaRespuesta
            ' The array order must match the method's parameter order, auth then solicitud,
            ' because Invoke serializes the values against the method's parameter list.
            Dim results() As Object = Me.Invoke("consultarLocalidadesPorProvincia", New Object() {auth, solicitud})
            ' Casts the respuesta element that was unwrapped from
            ' ConsultarLocalidadesPorProvinciaResp.
            Return CType(results(0),ConsultarLocalidadesPorProvinciaRespuesta)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarLocalidadesPorProvinciaAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLocalidadesPorProvinciaSolicitud)
            ' Forwards with a Nothing userState to the three-argument overload.
            Me.consultarLocalidadesPorProvinciaAsync(auth, solicitud, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarLocalidadesPorProvinciaAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLocalidadesPorProvinciaSolicitud, ByVal userState As Object)
            ' The handler delegate is created once per client instance and kept for reuse.
            If (Me.consultarLocalidadesPorProvinciaOperationCompleted Is Nothing) Then
                Me.consultarLocalidadesPorProvinciaOperationCompleted = AddressOf Me.OnconsultarLocalidadesPorProvinciaOperationCompleted
            End If
            ' Arguments are passed in the same auth, solicitud order as in the synchronous call.
            Me.InvokeAsync("consultarLocalidadesPorProvincia", New Object() {auth, solicitud}, Me.consultarLocalidadesPorProvinciaOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarLocalidadesPorProvinciaOperationCompleted(ByVal arg As Object)
            ' Builds event args only when a handler is attached.
            If (Not (Me.consultarLocalidadesPorProvinciaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the base completion data into the typed args for
                ' consultarLocalidadesPorProvinciaCompleted.
                RaiseEvent consultarLocalidadesPorProvinciaCompleted(Me, New consultarLocalidadesPorProvinciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslum/generarLiquidacion", RequestElementName:="GenerarLiquidacionReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslum/", ResponseElementName:="GenerarLiquidacionResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslum/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarLiquidacion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As GenerarLiquidacionSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LiquidacionDetalleRespuesta
            ' Returns LiquidacionDetalleRespuesta, the same type returned by
            ' consultarLiquidacionPorCae and consultarLiquidacionPorNroComprobante, so code that
            ' handles the result can serve all three operations.
            Dim results() As Object = Me.Invoke("generarLiquidacion", New Object() {auth, solicitud})
            ' Element 0 is the deserialized respuesta from GenerarLiquidacionResp.
            Return CType(results(0),LiquidacionDetalleRespuesta)
        End Function
        
        '''<remarks/>
        Public Overloads Sub generarLiquidacionAsync(ByVal auth As Auth, ByVal solicitud As GenerarLiquidacionSolicitud)
            ' Forwards with a Nothing userState.
            Me.generarLiquidacionAsync(auth, solicitud, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub generarLiquidacionAsync(ByVal auth As Auth, ByVal solicitud As GenerarLiquidacionSolicitud, ByVal userState As Object)
            ' Lazy creation of the cached completion delegate for generarLiquidacion.
            If (Me.generarLiquidacionOperationCompleted Is Nothing) Then
                Me.generarLiquidacionOperationCompleted = AddressOf Me.OngenerarLiquidacionOperationCompleted
            End If
            ' Starts the request in the background. The base class calls the cached delegate when
            ' the request finishes, fails or is cancelled.
            Me.InvokeAsync("generarLiquidacion", New Object() {auth, solicitud}, Me.generarLiquidacionOperationCompleted, userState)
        End Sub
        
        Private Sub OngenerarLiquidacionOperationCompleted(ByVal arg As Object)
            ' Nothing is raised if no generarLiquidacionCompleted handler is attached.
            If (Not (Me.generarLiquidacionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base completion data in generarLiquidacionCompletedEventArgs and
                ' raises the event with this client as sender.
                RaiseEvent generarLiquidacionCompleted(Me, New generarLiquidacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslum/consultarPuntosVenta", RequestElementName:="ConsultarPuntosVentaReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslum/", ResponseElementName:="ConsultarPuntosVentaResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslum/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarPuntosVenta(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarPuntosVentaRespuesta
            ' Sends only auth, wrapped in ConsultarPuntosVentaReq.
            Dim results() As Object = Me.Invoke("consultarPuntosVenta", New Object() {auth})
            ' Casts the unwrapped respuesta to ConsultarPuntosVentaRespuesta.
            Return CType(results(0),ConsultarPuntosVentaRespuesta)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarPuntosVentaAsync(ByVal auth As Auth)
            ' Forwards with a Nothing userState.
            Me.consultarPuntosVentaAsync(auth, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarPuntosVentaAsync(ByVal auth As Auth, ByVal userState As Object)
            ' Creates the handler delegate on the first async call only.
            If (Me.consultarPuntosVentaOperationCompleted Is Nothing) Then
                Me.consultarPuntosVentaOperationCompleted = AddressOf Me.OnconsultarPuntosVentaOperationCompleted
            End If
            ' The single auth argument is passed as a one-element array.
            Me.InvokeAsync("consultarPuntosVenta", New Object() {auth}, Me.consultarPuntosVentaOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarPuntosVentaOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing delegate so event args are built only when someone
            ' listens.
            If (Not (Me.consultarPuntosVentaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Repackages the base completion data for consultarPuntosVentaCompleted.
                RaiseEvent consultarPuntosVentaCompleted(Me, New consultarPuntosVentaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslum/consultarBonificacionesPenalizaciones", RequestElementName:="ConsultarBonificacionesPenalizacionesReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslum/", ResponseElementName:="ConsultarBonificacionesPenalizacionesResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslum/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarBonificacionesPenalizaciones(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarBonificacionesPenalizacionesRespuesta
            ' Like the other single-argument queries, this sends only auth inside its request
            ' wrapper.
            Dim results() As Object = Me.Invoke("consultarBonificacionesPenalizaciones", New Object() {auth})
            ' Element 0 is cast to ConsultarBonificacionesPenalizacionesRespuesta.
            Return CType(results(0),ConsultarBonificacionesPenalizacionesRespuesta)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarBonificacionesPenalizacionesAsync(ByVal auth As Auth)
            ' Forwards with a Nothing userState.
            Me.consultarBonificacionesPenalizacionesAsync(auth, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarBonificacionesPenalizacionesAsync(ByVal auth As Auth, ByVal userState As Object)
            ' Lazy caching of the completion delegate.
            If (Me.consultarBonificacionesPenalizacionesOperationCompleted Is Nothing) Then
                Me.consultarBonificacionesPenalizacionesOperationCompleted = AddressOf Me.OnconsultarBonificacionesPenalizacionesOperationCompleted
            End If
            ' Queues the call with the cached handler and the caller's userState.
            Me.InvokeAsync("consultarBonificacionesPenalizaciones", New Object() {auth}, Me.consultarBonificacionesPenalizacionesOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarBonificacionesPenalizacionesOperationCompleted(ByVal arg As Object)
            ' Exits quietly when no handler is attached.
            If (Not (Me.consultarBonificacionesPenalizacionesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarBonificacionesPenalizacionesCompleted with the copied completion
                ' data.
                RaiseEvent consultarBonificacionesPenalizacionesCompleted(Me, New consultarBonificacionesPenalizacionesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslum/consultarOtrosImpuestos", RequestElementName:="ConsultarOtrosImpuestosReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslum/", ResponseElementName:="ConsultarOtrosImpuestosResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslum/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarOtrosImpuestos(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarOtrosImpuestosRespuesta
            ' Sends auth inside ConsultarOtrosImpuestosReq and reads respuesta from
            ' ConsultarOtrosImpuestosResp.
            Dim results() As Object = Me.Invoke("consultarOtrosImpuestos", New Object() {auth})
            ' Casts the first result to ConsultarOtrosImpuestosRespuesta.
            Return CType(results(0),ConsultarOtrosImpuestosRespuesta)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarOtrosImpuestosAsync(ByVal auth As Auth)
            ' Forwards with a Nothing userState.
            Me.consultarOtrosImpuestosAsync(auth, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarOtrosImpuestosAsync(ByVal auth As Auth, ByVal userState As Object)
            ' Creates the completion delegate once per client instance.
            If (Me.consultarOtrosImpuestosOperationCompleted Is Nothing) Then
                Me.consultarOtrosImpuestosOperationCompleted = AddressOf Me.OnconsultarOtrosImpuestosOperationCompleted
            End If
            ' Starts the background call.
            Me.InvokeAsync("consultarOtrosImpuestos", New Object() {auth}, Me.consultarOtrosImpuestosOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarOtrosImpuestosOperationCompleted(ByVal arg As Object)
            ' Event args are built only when a handler is attached.
            If (Not (Me.consultarOtrosImpuestosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarOtrosImpuestosCompleted with the copied completion data.
                RaiseEvent consultarOtrosImpuestosCompleted(Me, New consultarOtrosImpuestosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslum/consultarLiquidacionPorCae", RequestElementName:="ConsultarLiquidacionPorCaeReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslum/", ResponseElementName:="ConsultarLiquidacionPorCaeResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslum/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarLiquidacionPorCae(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As ConsultarLiquidacionPorCaeSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LiquidacionDetalleRespuesta
            ' Sends auth and then solicitud, and returns the same detail type that
            ' generarLiquidacion returns.
            Dim results() As Object = Me.Invoke("consultarLiquidacionPorCae", New Object() {auth, solicitud})
            ' Element 0 of the results is cast to LiquidacionDetalleRespuesta.
            Return CType(results(0),LiquidacionDetalleRespuesta)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarLiquidacionPorCaeAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLiquidacionPorCaeSolicitud)
            ' Forwards with a Nothing userState.
            Me.consultarLiquidacionPorCaeAsync(auth, solicitud, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarLiquidacionPorCaeAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLiquidacionPorCaeSolicitud, ByVal userState As Object)
            ' Lazy caching of the completion delegate for consultarLiquidacionPorCae.
            If (Me.consultarLiquidacionPorCaeOperationCompleted Is Nothing) Then
                Me.consultarLiquidacionPorCaeOperationCompleted = AddressOf Me.OnconsultarLiquidacionPorCaeOperationCompleted
            End If
            ' Argument order matches the synchronous method: auth, then solicitud.
            Me.InvokeAsync("consultarLiquidacionPorCae", New Object() {auth, solicitud}, Me.consultarLiquidacionPorCaeOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarLiquidacionPorCaeOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is attached.
            If (Not (Me.consultarLiquidacionPorCaeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarLiquidacionPorCaeCompleted with the copied completion data.
                RaiseEvent consultarLiquidacionPorCaeCompleted(Me, New consultarLiquidacionPorCaeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslum/consultarLiquidacionPorNroComprobante", RequestElementName:="ConsultarLiquidacionPorNroComprobanteReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslum/", ResponseElementName:="ConsultarLiquidacionPorNroComprobanteResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslum/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarLiquidacionPorNroComprobante(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As ConsultarLiquidacionPorNroComprobanteSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LiquidacionDetalleRespuesta
            ' Same request shape and result type as consultarLiquidacionPorCae; only the solicitud
            ' type and the request and response element names differ.
            Dim results() As Object = Me.Invoke("consultarLiquidacionPorNroComprobante", New Object() {auth, solicitud})
            ' Casts the unwrapped respuesta to LiquidacionDetalleRespuesta.
            Return CType(results(0),LiquidacionDetalleRespuesta)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarLiquidacionPorNroComprobanteAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLiquidacionPorNroComprobanteSolicitud)
            ' Forwards with a Nothing userState.
            Me.consultarLiquidacionPorNroComprobanteAsync(auth, solicitud, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarLiquidacionPorNroComprobanteAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLiquidacionPorNroComprobanteSolicitud, ByVal userState As Object)
            ' Creates the cached handler delegate on first use.
            If (Me.consultarLiquidacionPorNroComprobanteOperationCompleted Is Nothing) Then
                Me.consultarLiquidacionPorNroComprobanteOperationCompleted = AddressOf Me.OnconsultarLiquidacionPorNroComprobanteOperationCompleted
            End If
            ' Queues the call with auth and solicitud in declared order.
            Me.InvokeAsync("consultarLiquidacionPorNroComprobante", New Object() {auth, solicitud}, Me.consultarLiquidacionPorNroComprobanteOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarLiquidacionPorNroComprobanteOperationCompleted(ByVal arg As Object)
            ' Skips building event args if nobody listens.
            If (Not (Me.consultarLiquidacionPorNroComprobanteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarLiquidacionPorNroComprobanteCompleted with the copied completion
                ' data.
                RaiseEvent consultarLiquidacionPorNroComprobanteCompleted(Me, New consultarLiquidacionPorNroComprobanteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslum/consultarUltimoNroComprobantePorPtoVta", RequestElementName:="ConsultarUltimoNroComprobantePorPtoVtaReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslum/", ResponseElementName:="ConsultarUltimoNroComprobantePorPtoVtaResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslum/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarUltimoNroComprobantePorPtoVta(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As ConsultarUltNroComprobantePorPtoVtaSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarUltimoNroComprobantePorPtoVtaRespuesta
            ' The solicitud type here is named ConsultarUltNroComprobantePorPtoVtaSolicitud,
            ' shorter than the operation name, while the response type uses the full Ultimo
            ' spelling.
            Dim results() As Object = Me.Invoke("consultarUltimoNroComprobantePorPtoVta", New Object() {auth, solicitud})
            ' Casts element 0 to ConsultarUltimoNroComprobantePorPtoVtaRespuesta.
            Return CType(results(0),ConsultarUltimoNroComprobantePorPtoVtaRespuesta)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarUltimoNroComprobantePorPtoVtaAsync(ByVal auth As Auth, ByVal solicitud As ConsultarUltNroComprobantePorPtoVtaSolicitud)
            ' Forwards with a Nothing userState.
            Me.consultarUltimoNroComprobantePorPtoVtaAsync(auth, solicitud, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarUltimoNroComprobantePorPtoVtaAsync(ByVal auth As Auth, ByVal solicitud As ConsultarUltNroComprobantePorPtoVtaSolicitud, ByVal userState As Object)
            ' Lazy caching of the completion delegate.
            If (Me.consultarUltimoNroComprobantePorPtoVtaOperationCompleted Is Nothing) Then
                Me.consultarUltimoNroComprobantePorPtoVtaOperationCompleted = AddressOf Me.OnconsultarUltimoNroComprobantePorPtoVtaOperationCompleted
            End If
            ' Starts the background call with auth and solicitud.
            Me.InvokeAsync("consultarUltimoNroComprobantePorPtoVta", New Object() {auth, solicitud}, Me.consultarUltimoNroComprobantePorPtoVtaOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarUltimoNroComprobantePorPtoVtaOperationCompleted(ByVal arg As Object)
            ' Exits when no handler is attached.
            If (Not (Me.consultarUltimoNroComprobantePorPtoVtaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarUltimoNroComprobantePorPtoVtaCompleted with the copied
                ' completion data.
                RaiseEvent consultarUltimoNroComprobantePorPtoVtaCompleted(Me, New consultarUltimoNroComprobantePorPtoVtaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending call that was started with this userState. Its Completed event
            ' is then raised with Cancelled set, through the same private handler.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for an absolute URL whose host is literally localhost (in any letter
        ''' case) and whose port is 1024 or higher. The constructor and the Url setter use it to
        ''' decide whether default credentials are handled automatically.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or the String.Empty instance, returns False before the Uri constructor
            ' runs, because the constructor throws on Nothing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw UriFormatException,
            ' which propagates out of the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Any other host, or a localhost URL on a port below 1024 such as the default 80,
            ' counts as non-local.
            Return false
        End Function
    End Class
    
End Namespace
