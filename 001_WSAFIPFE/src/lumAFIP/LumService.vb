Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lumAFIP
    
    ''' <summary>
    ''' SOAP client for the wslum binding. Each operation has a blocking form that returns the
    ''' response and an Async pair that reports through the matching Completed event. Every
    ''' operation except dummy takes an Auth as its first argument.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wslumSOAP", [Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class LumService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One completion delegate per operation, and the nine fields below follow the same rule.
        ''' Each stays Nothing until that operation's first Async call creates it. The base class
        ''' calls it back with an InvokeCompletedEventArgs, and it does nothing but forward to the
        ''' matching Completed event.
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
        
        ''' <summary>
        ''' This is the last of the per-operation delegates. Adding an operation means adding a
        ''' field like these, an event, and the sync, Async and On...OperationCompleted methods, all
        ''' using the same operation name string.
        ''' </summary>
        Private consultarUltimoNroComprobantePorPtoVtaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the constructor made the default-credentials choice for a localhost
        ''' URL. The Url setter reads it to know whether it may undo that choice. Once a caller sets
        ''' UseDefaultCredentials, it stays True.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint comes from application settings, and credentials are then chosen from that
        ''' URL alone. Pointing the setting at a localhost address with a high port therefore
        ''' changes which credentials every new client sends.
        ''' </summary>
        Public Sub New()
            ' Base construction leaves UseDefaultCredentials at its default of False. The Else
            ' branch below relies on that and keeps it without assigning it.
            MyBase.New
            ' MyBase.Url is still Nothing at this point, so the Url setter's local check returns
            ' False and this assignment never changes credentials. The constructor decides them
            ' itself just below.
            Me.Url = Global.WSAFIPFE.My.MySettings.Default.WSAFIPFE_lumAFIP_LumService
            ' A localhost endpoint on port 1024 or above gets the current Windows credentials by
            ' default. Any other URL keeps the base default and counts as explicitly set, so later
            ' Url changes never touch credentials.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which also raises the explicit-set flag
                ' as a side effect.
                Me.UseDefaultCredentials = true
                ' This must come after the line above, because it lowers the flag the setter just
                ' raised. The flag then records that the constructor, not the caller, made this
                ' choice. With the two lines swapped, the flag would end True, and a later move
                ' away from localhost would keep sending Windows credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Example: a public https endpoint on port 443 is not local. The flag becomes True
                ' here, so the Url setter's reset condition can never hold for this instance
                ' unless the constructor path above was taken.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than overrides the base Url. The credential logic runs only when the
        ''' property is reached through a LumService reference; code holding the object as
        ''' SoapHttpClientProtocol sets the base property and skips it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' This reads straight from the base, so it returns a URL set through either this
                ' property or the base one.
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit-set flag stays False.
                    ' Going through the shadowed setter would record this change as the caller's
                    ' choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The check above reads the old MyBase.Url, so this assignment has to come after
                ' it.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property, so the explicit-set flag is recorded only when set through a
        ''' LumService reference.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' This returns the base value, which the Url setter may have turned off without
                ' touching the explicit-set flag.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Setting False also counts as explicit. The flag records that a choice was made,
                ' not which choice.
                MyBase.UseDefaultCredentials = value
                ' Marks the choice as the caller's, so a later Url change away from localhost no
                ' longer resets it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event is raised only by its own On...OperationCompleted method, once for each Async
        ''' call that finishes, fails or is cancelled while a handler is attached. The ten events
        ''' below pair one-to-one with the ten operations.
        ''' </summary>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        Public Event consultarProvinciasCompleted As consultarProvinciasCompletedEventHandler
        
        Public Event consultarLocalidadesPorProvinciaCompleted As consultarLocalidadesPorProvinciaCompletedEventHandler
        
        Public Event generarLiquidacionCompleted As generarLiquidacionCompletedEventHandler
        
        Public Event consultarPuntosVentaCompleted As consultarPuntosVentaCompletedEventHandler
        
        Public Event consultarBonificacionesPenalizacionesCompleted As consultarBonificacionesPenalizacionesCompletedEventHandler
        
        Public Event consultarOtrosImpuestosCompleted As consultarOtrosImpuestosCompletedEventHandler
        
        Public Event consultarLiquidacionPorCaeCompleted As consultarLiquidacionPorCaeCompletedEventHandler
        
        Public Event consultarLiquidacionPorNroComprobanteCompleted As consultarLiquidacionPorNroComprobanteCompletedEventHandler
        
        Public Event consultarUltimoNroComprobantePorPtoVtaCompleted As consultarUltimoNroComprobantePorPtoVtaCompletedEventHandler
        
        ''' <summary>
        ''' Bare style with no parameters: the request body is empty and the response is read
        ''' straight from the DummyResp element, with no wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslum/dummy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("DummyResp", [Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")> DummyResponse
            ' The string passed to Invoke must match this method's name, because the base class
            ' finds the SOAP attributes for the call through it. Renaming one without the other
            ' breaks the call; the same holds for every operation below.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' The return value is always the first element of results, since no operation here has
            ' out or ByRef parameters.
            Return CType(results(0),DummyResponse)
        End Function
        
        ''' <summary>
        ''' This passes Nothing as userState. Every call made through this overload therefore shows
        ''' UserState as Nothing in the handler, and such calls cannot be told apart by state.
        ''' </summary>
        Public Overloads Sub dummyAsync()
            Me.dummyAsync(Nothing)
        End Sub
        
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' The completion delegate is created on the first async call and reused for every
            ' later one.
            If (Me.dummyOperationCompleted Is Nothing) Then
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' The result arrives through OndummyOperationCompleted, which raises dummyCompleted.
            ' userState comes back in the event args so concurrent calls can be told apart.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The parameter is typed Object so the method fits SendOrPostCallback. The base class
        ''' supplies the actual arguments object.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' dummyCompletedEvent is the event's hidden backing field. With no handler attached,
            ' the result, including any error or cancellation, goes nowhere.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                ' The cast holds because this private method is reached only through the delegate
                ' handed to InvokeAsync, and the base class passes InvokeCompletedEventArgs there.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged, so the handler
                ' sees exactly what the base class reported.
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped style: the call goes out as a ConsultarProvinciasReq element and comes back in
        ''' ConsultarProvinciasResp, whose "respuesta" child carries the result. Auth and respuesta
        ''' are unqualified, so they are written without the service namespace; the other operations
        ''' follow the same pattern with their own element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslum/consultarProvincias", RequestElementName:="ConsultarProvinciasReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslum/", ResponseElementName:="ConsultarProvinciasResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslum/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarProvincias(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarProvinciasRespuesta
            ' The array order must match the method's parameter order, because the base class
            ' pairs values with parameters by position when it writes ConsultarProvinciasReq. A
            ' SOAP fault from the service surfaces here as a SoapException and a transport failure
            ' as a WebException. In either case nothing is returned.
            Dim results() As Object = Me.Invoke("consultarProvincias", New Object() {auth})
            ' If results(0) is Nothing, CType passes Nothing through instead of throwing. An empty
            ' result therefore reaches the caller as Nothing, not as an exception.
            Return CType(results(0),ConsultarProvinciasRespuesta)
        End Function
        
        Public Overloads Sub consultarProvinciasAsync(ByVal auth As Auth)
            ' This delegates to the full overload so all setup lives in one place. Changing the
            ' full overload changes both.
            Me.consultarProvinciasAsync(auth, Nothing)
        End Sub
        
        Public Overloads Sub consultarProvinciasAsync(ByVal auth As Auth, ByVal userState As Object)
            ' There is no lock around this check. If two threads reach it at once, both assign a
            ' delegate to the same method, so the outcome is the same whichever write lands last.
            If (Me.consultarProvinciasOperationCompleted Is Nothing) Then
                Me.consultarProvinciasOperationCompleted = AddressOf Me.OnconsultarProvinciasOperationCompleted
            End If
            ' This returns without waiting for the response. The base class captures the
            ' SynchronizationContext current at this call and posts the completion to it. A call
            ' started on a UI thread therefore raises consultarProvinciasCompleted back on that
            ' thread.
            Me.InvokeAsync("consultarProvincias", New Object() {auth}, Me.consultarProvinciasOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarProvinciasOperationCompleted(ByVal arg As Object)
            ' RaiseEvent checks for Nothing again on its own. If the last handler is removed
            ' between this test and the raise, nothing is raised and nothing fails.
            If (Not (Me.consultarProvinciasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' When the call failed or was cancelled, Error or Cancelled is set in these args.
                ' A handler should check them before using the result.
                RaiseEvent consultarProvinciasCompleted(Me, New consultarProvinciasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is wrapped like consultarProvincias but carries a second unqualified element,
        ''' solicitud, written after auth inside ConsultarLocalidadesPorProvinciaReq.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslum/consultarLocalidadesPorProvincia", RequestElementName:="ConsultarLocalidadesPorProvinciaReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslum/", ResponseElementName:="ConsultarLocalidadesPorProvinciaResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslum/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarLocalidadesPorProvincia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As ConsultarLocalidadesPorProvinciaSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarLocalidadesPorProvinciaRespuesta
            ' auth comes before solicitud, matching the parameter order. The serializer expects
            ' each position to hold its own parameter's type, so swapping them breaks the request.
            Dim results() As Object = Me.Invoke("consultarLocalidadesPorProvincia", New Object() {auth, solicitud})
            Return CType(results(0),ConsultarLocalidadesPorProvinciaRespuesta)
        End Function
        
        Public Overloads Sub consultarLocalidadesPorProvinciaAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLocalidadesPorProvinciaSolicitud)
            Me.consultarLocalidadesPorProvinciaAsync(auth, solicitud, Nothing)
        End Sub
        
        Public Overloads Sub consultarLocalidadesPorProvinciaAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLocalidadesPorProvinciaSolicitud, ByVal userState As Object)
            If (Me.consultarLocalidadesPorProvinciaOperationCompleted Is Nothing) Then
                Me.consultarLocalidadesPorProvinciaOperationCompleted = AddressOf Me.OnconsultarLocalidadesPorProvinciaOperationCompleted
            End If
            ' Both objects travel by reference in the array. A caller should leave auth and
            ' solicitud unchanged until consultarLocalidadesPorProvinciaCompleted fires.
            Me.InvokeAsync("consultarLocalidadesPorProvincia", New Object() {auth, solicitud}, Me.consultarLocalidadesPorProvinciaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the same pass-through as the other completion methods, but tied to
        ''' consultarLocalidadesPorProvinciaCompleted. A handler attached to any other event never
        ''' sees this result.
        ''' </summary>
        Private Sub OnconsultarLocalidadesPorProvinciaOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarLocalidadesPorProvinciaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarLocalidadesPorProvinciaCompleted(Me, New consultarLocalidadesPorProvinciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the same LiquidacionDetalleRespuesta type as consultarLiquidacionPorCae and
        ''' consultarLiquidacionPorNroComprobante, so one code path can handle a settlement that was
        ''' just generated or one that was looked up.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslum/generarLiquidacion", RequestElementName:="GenerarLiquidacionReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslum/", ResponseElementName:="GenerarLiquidacionResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslum/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarLiquidacion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As GenerarLiquidacionSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LiquidacionDetalleRespuesta
            ' This blocks the calling thread until the response arrives or the base class Timeout
            ' elapses. On timeout, a WebException is thrown instead of a result being returned.
            Dim results() As Object = Me.Invoke("generarLiquidacion", New Object() {auth, solicitud})
            ' This is the same cast as in the two lookup operations. Code that consumes
            ' LiquidacionDetalleRespuesta can take the value from any of the three.
            Return CType(results(0),LiquidacionDetalleRespuesta)
        End Function
        
        Public Overloads Sub generarLiquidacionAsync(ByVal auth As Auth, ByVal solicitud As GenerarLiquidacionSolicitud)
            Me.generarLiquidacionAsync(auth, solicitud, Nothing)
        End Sub
        
        Public Overloads Sub generarLiquidacionAsync(ByVal auth As Auth, ByVal solicitud As GenerarLiquidacionSolicitud, ByVal userState As Object)
            If (Me.generarLiquidacionOperationCompleted Is Nothing) Then
                Me.generarLiquidacionOperationCompleted = AddressOf Me.OngenerarLiquidacionOperationCompleted
            End If
            ' generarLiquidacion has its own delegate and event. Its result arrives only through
            ' generarLiquidacionCompleted, never through the lookup events, even though they share
            ' the result type.
            Me.InvokeAsync("generarLiquidacion", New Object() {auth, solicitud}, Me.generarLiquidacionOperationCompleted, userState)
        End Sub
        
        Private Sub OngenerarLiquidacionOperationCompleted(ByVal arg As Object)
            If (Not (Me.generarLiquidacionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent generarLiquidacionCompleted(Me, New generarLiquidacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This takes only auth, as do consultarProvincias, consultarBonificacionesPenalizaciones
        ''' and consultarOtrosImpuestos. Its request element holds no solicitud.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslum/consultarPuntosVenta", RequestElementName:="ConsultarPuntosVentaReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslum/", ResponseElementName:="ConsultarPuntosVentaResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslum/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarPuntosVenta(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarPuntosVentaRespuesta
            Dim results() As Object = Me.Invoke("consultarPuntosVenta", New Object() {auth})
            Return CType(results(0),ConsultarPuntosVentaRespuesta)
        End Function
        
        Public Overloads Sub consultarPuntosVentaAsync(ByVal auth As Auth)
            Me.consultarPuntosVentaAsync(auth, Nothing)
        End Sub
        
        Public Overloads Sub consultarPuntosVentaAsync(ByVal auth As Auth, ByVal userState As Object)
            If (Me.consultarPuntosVentaOperationCompleted Is Nothing) Then
                Me.consultarPuntosVentaOperationCompleted = AddressOf Me.OnconsultarPuntosVentaOperationCompleted
            End If
            ' To run this alongside other Async calls and tell their results apart, pass a
            ' distinct userState object to each call. That same object is what CancelAsync needs
            ' to cancel this call alone.
            Me.InvokeAsync("consultarPuntosVenta", New Object() {auth}, Me.consultarPuntosVentaOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarPuntosVentaOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarPuntosVentaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarPuntosVentaCompleted(Me, New consultarPuntosVentaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is an auth-only request. The result type
        ''' ConsultarBonificacionesPenalizacionesRespuesta is read from the respuesta child of
        ''' ConsultarBonificacionesPenalizacionesResp.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslum/consultarBonificacionesPenalizaciones", RequestElementName:="ConsultarBonificacionesPenalizacionesReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslum/", ResponseElementName:="ConsultarBonificacionesPenalizacionesResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslum/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarBonificacionesPenalizaciones(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarBonificacionesPenalizacionesRespuesta
            Dim results() As Object = Me.Invoke("consultarBonificacionesPenalizaciones", New Object() {auth})
            Return CType(results(0),ConsultarBonificacionesPenalizacionesRespuesta)
        End Function
        
        Public Overloads Sub consultarBonificacionesPenalizacionesAsync(ByVal auth As Auth)
            Me.consultarBonificacionesPenalizacionesAsync(auth, Nothing)
        End Sub
        
        Public Overloads Sub consultarBonificacionesPenalizacionesAsync(ByVal auth As Auth, ByVal userState As Object)
            If (Me.consultarBonificacionesPenalizacionesOperationCompleted Is Nothing) Then
                Me.consultarBonificacionesPenalizacionesOperationCompleted = AddressOf Me.OnconsultarBonificacionesPenalizacionesOperationCompleted
            End If
            ' The array has one element, matching the single auth parameter. Passing Nothing for
            ' auth still sends a request, and what the service does with it is decided on the
            ' server.
            Me.InvokeAsync("consultarBonificacionesPenalizaciones", New Object() {auth}, Me.consultarBonificacionesPenalizacionesOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarBonificacionesPenalizacionesOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarBonificacionesPenalizacionesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarBonificacionesPenalizacionesCompleted(Me, New consultarBonificacionesPenalizacionesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is also auth-only. Its result comes back in ConsultarOtrosImpuestosResp and is cast
        ''' to ConsultarOtrosImpuestosRespuesta.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslum/consultarOtrosImpuestos", RequestElementName:="ConsultarOtrosImpuestosReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslum/", ResponseElementName:="ConsultarOtrosImpuestosResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslum/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarOtrosImpuestos(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarOtrosImpuestosRespuesta
            Dim results() As Object = Me.Invoke("consultarOtrosImpuestos", New Object() {auth})
            Return CType(results(0),ConsultarOtrosImpuestosRespuesta)
        End Function
        
        Public Overloads Sub consultarOtrosImpuestosAsync(ByVal auth As Auth)
            Me.consultarOtrosImpuestosAsync(auth, Nothing)
        End Sub
        
        Public Overloads Sub consultarOtrosImpuestosAsync(ByVal auth As Auth, ByVal userState As Object)
            If (Me.consultarOtrosImpuestosOperationCompleted Is Nothing) Then
                Me.consultarOtrosImpuestosOperationCompleted = AddressOf Me.OnconsultarOtrosImpuestosOperationCompleted
            End If
            Me.InvokeAsync("consultarOtrosImpuestos", New Object() {auth}, Me.consultarOtrosImpuestosOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarOtrosImpuestosOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarOtrosImpuestosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarOtrosImpuestosCompleted(Me, New consultarOtrosImpuestosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The response shape is the same as generarLiquidacion's. Only the request element name
        ''' and the solicitud type, ConsultarLiquidacionPorCaeSolicitud, differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslum/consultarLiquidacionPorCae", RequestElementName:="ConsultarLiquidacionPorCaeReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslum/", ResponseElementName:="ConsultarLiquidacionPorCaeResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslum/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarLiquidacionPorCae(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As ConsultarLiquidacionPorCaeSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LiquidacionDetalleRespuesta
            ' The operation name string here must match both the method name and the SOAPAction
            ' operation in the attribute above. Otherwise the base class cannot find this method's
            ' mapping.
            Dim results() As Object = Me.Invoke("consultarLiquidacionPorCae", New Object() {auth, solicitud})
            Return CType(results(0),LiquidacionDetalleRespuesta)
        End Function
        
        Public Overloads Sub consultarLiquidacionPorCaeAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLiquidacionPorCaeSolicitud)
            Me.consultarLiquidacionPorCaeAsync(auth, solicitud, Nothing)
        End Sub
        
        Public Overloads Sub consultarLiquidacionPorCaeAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLiquidacionPorCaeSolicitud, ByVal userState As Object)
            If (Me.consultarLiquidacionPorCaeOperationCompleted Is Nothing) Then
                Me.consultarLiquidacionPorCaeOperationCompleted = AddressOf Me.OnconsultarLiquidacionPorCaeOperationCompleted
            End If
            Me.InvokeAsync("consultarLiquidacionPorCae", New Object() {auth, solicitud}, Me.consultarLiquidacionPorCaeOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarLiquidacionPorCaeOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarLiquidacionPorCaeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarLiquidacionPorCaeCompleted(Me, New consultarLiquidacionPorCaeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the second lookup returning LiquidacionDetalleRespuesta. It differs from
        ''' consultarLiquidacionPorCae only in the request type and element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslum/consultarLiquidacionPorNroComprobante", RequestElementName:="ConsultarLiquidacionPorNroComprobanteReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslum/", ResponseElementName:="ConsultarLiquidacionPorNroComprobanteResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslum/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarLiquidacionPorNroComprobante(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As ConsultarLiquidacionPorNroComprobanteSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LiquidacionDetalleRespuesta
            Dim results() As Object = Me.Invoke("consultarLiquidacionPorNroComprobante", New Object() {auth, solicitud})
            Return CType(results(0),LiquidacionDetalleRespuesta)
        End Function
        
        Public Overloads Sub consultarLiquidacionPorNroComprobanteAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLiquidacionPorNroComprobanteSolicitud)
            Me.consultarLiquidacionPorNroComprobanteAsync(auth, solicitud, Nothing)
        End Sub
        
        Public Overloads Sub consultarLiquidacionPorNroComprobanteAsync(ByVal auth As Auth, ByVal solicitud As ConsultarLiquidacionPorNroComprobanteSolicitud, ByVal userState As Object)
            If (Me.consultarLiquidacionPorNroComprobanteOperationCompleted Is Nothing) Then
                Me.consultarLiquidacionPorNroComprobanteOperationCompleted = AddressOf Me.OnconsultarLiquidacionPorNroComprobanteOperationCompleted
            End If
            Me.InvokeAsync("consultarLiquidacionPorNroComprobante", New Object() {auth, solicitud}, Me.consultarLiquidacionPorNroComprobanteOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarLiquidacionPorNroComprobanteOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarLiquidacionPorNroComprobanteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarLiquidacionPorNroComprobanteCompleted(Me, New consultarLiquidacionPorNroComprobanteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request type is ConsultarUltNroComprobantePorPtoVtaSolicitud, spelled shorter than
        ''' the operation name. The response type keeps the full name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslum/consultarUltimoNroComprobantePorPtoVta", RequestElementName:="ConsultarUltimoNroComprobantePorPtoVtaReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslum/", ResponseElementName:="ConsultarUltimoNroComprobantePorPtoVtaResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslum/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarUltimoNroComprobantePorPtoVta(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As ConsultarUltNroComprobantePorPtoVtaSolicitud) As <System.Xml.Serialization.XmlElementAttribute("respuesta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarUltimoNroComprobantePorPtoVtaRespuesta
            ' The solicitud element keeps its name even though the request type is spelled
            ' shorter. In wrapped style, the parameter name, not the type name, sets the element
            ' name.
            Dim results() As Object = Me.Invoke("consultarUltimoNroComprobantePorPtoVta", New Object() {auth, solicitud})
            Return CType(results(0),ConsultarUltimoNroComprobantePorPtoVtaRespuesta)
        End Function
        
        Public Overloads Sub consultarUltimoNroComprobantePorPtoVtaAsync(ByVal auth As Auth, ByVal solicitud As ConsultarUltNroComprobantePorPtoVtaSolicitud)
            Me.consultarUltimoNroComprobantePorPtoVtaAsync(auth, solicitud, Nothing)
        End Sub
        
        Public Overloads Sub consultarUltimoNroComprobantePorPtoVtaAsync(ByVal auth As Auth, ByVal solicitud As ConsultarUltNroComprobantePorPtoVtaSolicitud, ByVal userState As Object)
            If (Me.consultarUltimoNroComprobantePorPtoVtaOperationCompleted Is Nothing) Then
                Me.consultarUltimoNroComprobantePorPtoVtaOperationCompleted = AddressOf Me.OnconsultarUltimoNroComprobantePorPtoVtaOperationCompleted
            End If
            ' Like the other two-argument operations, this captures auth and solicitud in the
            ' array by reference until the request is written.
            Me.InvokeAsync("consultarUltimoNroComprobantePorPtoVta", New Object() {auth, solicitud}, Me.consultarUltimoNroComprobantePorPtoVtaOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarUltimoNroComprobantePorPtoVtaOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarUltimoNroComprobantePorPtoVtaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarUltimoNroComprobantePorPtoVtaCompleted(Me, New consultarUltimoNroComprobantePorPtoVtaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' userState must be the same object passed to the matching Async call. Only the pending
        ''' call with that state is cancelled, and its Completed event then reports Cancelled.
        ''' </summary>
        Public Overloads Sub CancelAsync(ByVal userState As Object)
            ' The base CancelAsync is Protected, so this public wrapper is what lets callers
            ' cancel a pending call from outside the class.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' The constructor and the Url setter both use this. It returns True only for an absolute
        ''' URL whose host is localhost and whose port is 1024 or above.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing or String.Empty url returns False before any parsing, so an unset URL
            ' never throws here.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw UriFormatException. That
            ' exception reaches whoever constructed the client or set Url.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every other absolute URL, including non-local hosts on high ports, ends here as not
            ' local.
            Return false
        End Function
    End Class
    
End Namespace
