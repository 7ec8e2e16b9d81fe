Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace afipTestFEC
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="FECredServiceSOAP", [Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Partial Public Class FECredService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the completion callback for dummy calls. It stays Nothing until the first
        ''' dummyAsync call creates it. After that, every later asynchronous dummy call on this
        ''' instance reuses the same delegate.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for consultarComprobantes. The full consultarComprobantesAsync
        ''' overload creates it lazily and passes it to InvokeAsync on each call. The synchronous
        ''' consultarComprobantes never reads it.
        ''' </summary>
        Private consultarComprobantesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for rechazarNotaDC. It stays Nothing until rechazarNotaDCAsync first
        ''' runs, then points at OnrechazarNotaDCOperationCompleted for as long as the instance
        ''' lives.
        ''' </summary>
        Private rechazarNotaDCOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for consultarCtasCtes. It is filled on the first asynchronous call
        ''' and is never cleared afterwards.
        ''' </summary>
        Private consultarCtasCtesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for consultarCtaCte, the single-account lookup. This is a separate
        ''' field from the one for consultarCtasCtes, so each operation raises only its own
        ''' Completed event.
        ''' </summary>
        Private consultarCtaCteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for informarCancelacionTotalFECred. The full async overload sets it
        ''' lazily.
        ''' </summary>
        Private informarCancelacionTotalFECredOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for aceptarFECred. It is set once on the first asynchronous
        ''' acceptance and shared by all later ones.
        ''' </summary>
        Private aceptarFECredOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for rechazarFECred. It is kept apart from
        ''' rechazarNotaDCOperationCompleted even though the two calls have the same shape.
        ''' </summary>
        Private rechazarFECredOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for informarFacturaAgtDptoCltv. It is filled lazily by its
        ''' four-argument async overload.
        ''' </summary>
        Private informarFacturaAgtDptoCltvOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for consultarFacturasAgtDptoCltv. It is created on first use and
        ''' reused for every later call.
        ''' </summary>
        Private consultarFacturasAgtDptoCltvOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for consultarCuentasComitente. It stays Nothing until that operation
        ''' is first started asynchronously.
        ''' </summary>
        Private consultarCuentasComitenteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for consultarObligadoRecepcion. It is separate from the callback for
        ''' consultarMontoObligadoRecepcion, which has its own field further down.
        ''' </summary>
        Private consultarObligadoRecepcionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for consultarTiposRetenciones. It is set once and then reused.
        ''' </summary>
        Private consultarTiposRetencionesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for consultarTiposMotivosRechazo. Two other operations return the
        ''' same reply type, but each keeps its own callback and event.
        ''' </summary>
        Private consultarTiposMotivosRechazoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for consultarTiposFormasCancelacion. It is created lazily by the
        ''' full async overload.
        ''' </summary>
        Private consultarTiposFormasCancelacionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for obtenerRemitos. It stays Nothing until obtenerRemitosAsync first
        ''' runs.
        ''' </summary>
        Private obtenerRemitosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for consultarHistorialEstadosComprobante. It is kept apart from the
        ''' callback for the current-account history operation.
        ''' </summary>
        Private consultarHistorialEstadosComprobanteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for consultarHistorialEstadosCtaCte. It is set lazily and then kept
        ''' for the life of the instance.
        ''' </summary>
        Private consultarHistorialEstadosCtaCteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for consultarTiposAjustesOperacion. It is filled the first time the
        ''' operation is started asynchronously.
        ''' </summary>
        Private consultarTiposAjustesOperacionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for consultarMontoObligadoRecepcion, the last operation in the
        ''' class. Like the others, it stays Nothing until its async overload first runs.
        ''' </summary>
        Private consultarMontoObligadoRecepcionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were switched on automatically because the starting
        ''' URL was local. Once the caller sets UseDefaultCredentials, or the starting URL is not
        ''' local, it stays True. The Url setter then never changes credentials again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs before anything else here. So when the Shadows Url setter
            ' below first reads MyBase.Url and the credential flag, both still hold their
            ' base-class starting values.
            MyBase.New
            ' This assignment goes through the Shadows Url setter below. At that point the base
            ' URL is still unset, so the setter does not touch credentials. The endpoint comes
            ' from the application settings.
            Me.Url = Global.WSAFIPFE.My.MySettings.Default.WSAFIPFE_afipTestFEC_FECredService
            ' A local starting URL gets default credentials switched on. They are marked as not
            ' explicit, so that moving to a remote URL later switches them off again.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the Shadows UseDefaultCredentials setter. As a side
                ' effect, that setter also sets useDefaultCredentialsSetExplicitly to True.
                Me.UseDefaultCredentials = true
                ' This line must come after the assignment above. It undoes the True that the
                ' setter just stored, so the credentials count as automatic. If the two lines were
                ' swapped, the flag would stay True and the Url setter would never switch the
                ' credentials off.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote starting URL, credentials are left as the base class has them. The
                ' flag is marked so that later Url changes never alter them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared Shadows, not Overrides. Code that holds this object through a
        ''' SoapHttpClientProtocol or WebClientProtocol reference reaches the base Url directly and
        ''' skips the credential handling below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' There is no separate field behind this property. The getter returns the base
                ' value, so reading through this class or through a base-class reference always
                ' gives the same URL.
                Return MyBase.Url
            End Get
            Set
                ' The old URL is tested before the new one is stored, so this check must stay
                ' ahead of the assignment. Default credentials are switched off only when all
                ' three hold: they were switched on automatically for a local URL, and the new URL
                ' is not local. Moving back to a local URL does not switch them on again.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes MyBase.UseDefaultCredentials directly rather than
                    ' Me.UseDefaultCredentials, so the explicit flag stays False. Trace: a local
                    ' starting URL gives credentials True and flag False. A later remote Url
                    ' switches the credentials to False. Setting a local Url after that finds the
                    ' old URL remote, so the credentials stay False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new URL is stored only after the check above, which needs the old one.
                ' Invoke and InvokeAsync in the base class send every later request to the value
                ' stored here.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also Shadows, so an assignment made through a base-class reference does not set the
        ''' explicit flag. In that case the Url setter may still switch the credentials off later.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' The getter returns whatever the base holds. That includes a False written
                ' earlier by the Url setter without going through this property.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any assignment counts as explicit, even one that repeats the current value. From
                ' then on, Url changes leave the credentials alone.
                MyBase.UseDefaultCredentials = value
                ' Only the constructor ever writes False to this flag. Once this setter runs, the
                ' flag stays True for the life of the instance, and the Url setter's credential
                ' branch can no longer be entered.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarComprobantesCompleted As consultarComprobantesCompletedEventHandler
        
        '''<remarks/>
        Public Event rechazarNotaDCCompleted As rechazarNotaDCCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarCtasCtesCompleted As consultarCtasCtesCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarCtaCteCompleted As consultarCtaCteCompletedEventHandler
        
        '''<remarks/>
        Public Event informarCancelacionTotalFECredCompleted As informarCancelacionTotalFECredCompletedEventHandler
        
        '''<remarks/>
        Public Event aceptarFECredCompleted As aceptarFECredCompletedEventHandler
        
        '''<remarks/>
        Public Event rechazarFECredCompleted As rechazarFECredCompletedEventHandler
        
        '''<remarks/>
        Public Event informarFacturaAgtDptoCltvCompleted As informarFacturaAgtDptoCltvCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarFacturasAgtDptoCltvCompleted As consultarFacturasAgtDptoCltvCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarCuentasComitenteCompleted As consultarCuentasComitenteCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarObligadoRecepcionCompleted As consultarObligadoRecepcionCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposRetencionesCompleted As consultarTiposRetencionesCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposMotivosRechazoCompleted As consultarTiposMotivosRechazoCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposFormasCancelacionCompleted As consultarTiposFormasCancelacionCompletedEventHandler
        
        '''<remarks/>
        Public Event obtenerRemitosCompleted As obtenerRemitosCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarHistorialEstadosComprobanteCompleted As consultarHistorialEstadosComprobanteCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarHistorialEstadosCtaCteCompleted As consultarHistorialEstadosCtaCteCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposAjustesOperacionCompleted As consultarTiposAjustesOperacionCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarMontoObligadoRecepcionCompleted As consultarMontoObligadoRecepcionCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/dummy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("dummyResponse", [Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")> DummyResponseType
            ' The bare, parameterless operation. New Object(-1) {} is a zero-length array, because
            ' VB array bounds are upper bounds. The response element is read as DummyResponseType
            ' from the first slot of the results.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' Invoke blocks the calling thread until the reply is read or the call fails.
            ' Transport errors and SOAP faults come out as exceptions rather than as an empty
            ' result. If slot 0 held Nothing, this CType would return Nothing instead of throwing.
            Return CType(results(0),DummyResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dummyAsync()
            ' Passing Nothing as userState means this call cannot be told apart from other pending
            ' calls started without a state.
            Me.dummyAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' The callback delegate is created on the first asynchronous call and reused after
            ' that. Every call of this operation completes through the same method.
            If (Me.dummyOperationCompleted Is Nothing) Then
                ' AddressOf binds the delegate to this proxy instance. The base class invokes it
                ' once for each finished call and passes an InvokeCompletedEventArgs typed as
                ' Object.
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' The base class keys each pending call by userState. Concurrent calls should each get
            ' a distinct userState, and CancelAsync matches on that same object.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous call finishes, through the synchronization context captured
        ''' when InvokeAsync was called. In a UI application that is the thread that started the
        ''' call.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' dummyCompletedEvent is the hidden backing field VB creates for the event. When
            ' nobody has subscribed, the result and any error of the call are dropped here without
            ' notice.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                ' SendOrPostCallback delivers its state as Object, so this cast recovers the
                ' InvokeCompletedEventArgs. Its Results array is laid out as in the synchronous
                ' path, with the reply value in slot 0.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are passed on unchanged. A failed or cancelled
                ' call still raises the event, so handlers must check them before reading the
                ' result.
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarComprobantes", RequestElementName:="consultarComprobantesRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarComprobantes(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rolCUITRepresentada As RolSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal CUITContraparte As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()>  _
                ByVal CUITContraparteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codTipoCmp As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal codTipoCmpSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estadoCmp As EstadoCmpSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal estadoCmpSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal fecha As FiltroFechaType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codCtaCte As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal codCtaCteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estadoCtaCte As EstadoCtaCteSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal estadoCtaCteSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarCmpReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCmpReturnType
            ' The order of this array must match the parameter list exactly, including each
            ' XmlIgnore Specified flag right after its value. The serializer reads the flags by
            ' position. Five filters are optional: CUITContraparte, codTipoCmp, estadoCmp,
            ' codCtaCte and estadoCtaCte. When a flag is False, its element is left out of the
            ' request, so a 0 or a default enum value is not sent as a filter. rolCUITRepresentada
            ' has no flag and is always written, even at its default value.
            Dim results() As Object = Me.Invoke("consultarComprobantes", New Object() {authRequest, rolCUITRepresentada, CUITContraparte, CUITContraparteSpecified, codTipoCmp, codTipoCmpSpecified, estadoCmp, estadoCmpSpecified, fecha, codCtaCte, codCtaCteSpecified, estadoCtaCte, estadoCtaCteSpecified})
            ' The return value is in slot 0. A SOAP fault from the service is raised by Invoke as
            ' an exception before this cast is reached.
            Return CType(results(0),ConsultarCmpReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarComprobantesAsync(ByVal authRequest As AuthRequestType, ByVal rolCUITRepresentada As RolSimpleType, ByVal CUITContraparte As Long, ByVal CUITContraparteSpecified As Boolean, ByVal codTipoCmp As Short, ByVal codTipoCmpSpecified As Boolean, ByVal estadoCmp As EstadoCmpSimpleType, ByVal estadoCmpSpecified As Boolean, ByVal fecha As FiltroFechaType, ByVal codCtaCte As Long, ByVal codCtaCteSpecified As Boolean, ByVal estadoCtaCte As EstadoCtaCteSimpleType, ByVal estadoCtaCteSpecified As Boolean)
            ' Forwards with a Nothing userState. The argument list must stay in step with the full
            ' overload and with the synchronous method.
            Me.consultarComprobantesAsync(authRequest, rolCUITRepresentada, CUITContraparte, CUITContraparteSpecified, codTipoCmp, codTipoCmpSpecified, estadoCmp, estadoCmpSpecified, fecha, codCtaCte, codCtaCteSpecified, estadoCtaCte, estadoCtaCteSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarComprobantesAsync(ByVal authRequest As AuthRequestType, ByVal rolCUITRepresentada As RolSimpleType, ByVal CUITContraparte As Long, ByVal CUITContraparteSpecified As Boolean, ByVal codTipoCmp As Short, ByVal codTipoCmpSpecified As Boolean, ByVal estadoCmp As EstadoCmpSimpleType, ByVal estadoCmpSpecified As Boolean, ByVal fecha As FiltroFechaType, ByVal codCtaCte As Long, ByVal codCtaCteSpecified As Boolean, ByVal estadoCtaCte As EstadoCtaCteSimpleType, ByVal estadoCtaCteSpecified As Boolean, ByVal userState As Object)
            ' The cache is tested on every call but filled only once. Any number of concurrent
            ' consultarComprobantes calls therefore complete through a single delegate.
            If (Me.consultarComprobantesOperationCompleted Is Nothing) Then
                ' This binds OnconsultarComprobantesOperationCompleted, which the base class calls
                ' when a reply arrives, an error occurs or the call is cancelled.
                Me.consultarComprobantesOperationCompleted = AddressOf Me.OnconsultarComprobantesOperationCompleted
            End If
            ' Carries the same thirteen arguments, in the same order, as the synchronous call. A
            ' flag moved out of position would attach to the wrong value.
            Me.InvokeAsync("consultarComprobantes", New Object() {authRequest, rolCUITRepresentada, CUITContraparte, CUITContraparteSpecified, codTipoCmp, codTipoCmpSpecified, estadoCmp, estadoCmpSpecified, fecha, codCtaCte, codCtaCteSpecified, estadoCtaCte, estadoCtaCteSpecified}, Me.consultarComprobantesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion of every asynchronous consultarComprobantes call on this
        ''' instance, whatever userState was passed. The userState travels inside arg.
        ''' </summary>
        Private Sub OnconsultarComprobantesOperationCompleted(ByVal arg As Object)
            ' Tests the hidden consultarComprobantesCompletedEvent field. With no subscriber, the
            ' filtered voucher list that was fetched is simply discarded.
            If (Not (Me.consultarComprobantesCompletedEvent) Is Nothing) Then
                ' The same cast as in the dummy handler. The argument is always the
                ' InvokeCompletedEventArgs that the base class built for this operation.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps Results, Error, Cancelled and UserState in
                ' consultarComprobantesCompletedEventArgs. Handlers run in the order they
                ' subscribed. An exception thrown by a handler propagates out of this callback
                ' instead of being stored in Error.
                RaiseEvent consultarComprobantesCompleted(Me, New consultarComprobantesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/rechazarNotaDC", RequestElementName:="rechazarNotaDCRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rechazarNotaDC(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idComprobante As IdComprobanteType, <System.Xml.Serialization.XmlArrayItemAttribute("motivoRechazo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false), System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal arrayMotivosRechazo() As MotivoRechazoType) As <System.Xml.Serialization.XmlElementAttribute("rechazarNotaDCReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RechazarNotaDCReturnType
            ' arrayMotivosRechazo is written as a wrapper element holding one motivoRechazo child
            ' per entry. The item attribute is declared non-nullable, so Nothing entries are not
            ' written as nil elements.
            Dim results() As Object = Me.Invoke("rechazarNotaDC", New Object() {authRequest, idComprobante, arrayMotivosRechazo})
            ' The rechazarNotaDCReturn element comes back as RechazarNotaDCReturnType. This is the
            ' only operation in the class with that reply type; the other reject operation uses
            ' OperacionFECredReturnType.
            Return CType(results(0),RechazarNotaDCReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rechazarNotaDCAsync(ByVal authRequest As AuthRequestType, ByVal idComprobante As IdComprobanteType, ByVal arrayMotivosRechazo() As MotivoRechazoType)
            ' Starts the rejection with no userState. Use the four-argument overload when several
            ' rejections may be pending together and the handler must tell them apart.
            Me.rechazarNotaDCAsync(authRequest, idComprobante, arrayMotivosRechazo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rechazarNotaDCAsync(ByVal authRequest As AuthRequestType, ByVal idComprobante As IdComprobanteType, ByVal arrayMotivosRechazo() As MotivoRechazoType, ByVal userState As Object)
            ' Lazy creation of the rejection callback. The test runs on every call, but the
            ' assignment only happens on the first.
            If (Me.rechazarNotaDCOperationCompleted Is Nothing) Then
                ' The bound method raises rechazarNotaDCCompleted. It is the only path by which an
                ' asynchronous rejection reports back.
                Me.rechazarNotaDCOperationCompleted = AddressOf Me.OnrechazarNotaDCOperationCompleted
            End If
            ' Carries the same three arguments, in the same order, as the synchronous
            ' rechazarNotaDC. No Specified flags take part, so the position of each argument is
            ' its only mapping.
            Me.InvokeAsync("rechazarNotaDC", New Object() {authRequest, idComprobante, arrayMotivosRechazo}, Me.rechazarNotaDCOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once for each finished rechazarNotaDC call, including ones that failed or were
        ''' cancelled.
        ''' </summary>
        Private Sub OnrechazarNotaDCOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the outcome of the rejection, and any fault the service
            ' returned, is not reported anywhere.
            If (Not (Me.rechazarNotaDCCompletedEvent) Is Nothing) Then
                ' The cast recovers the base-class completion data. The arg parameter is never
                ' anything else for this callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args receive the raw Results array. Error, Cancelled and UserState are
                ' passed through exactly as the base class reported them.
                RaiseEvent rechazarNotaDCCompleted(Me, New rechazarNotaDCCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarCtasCtes", RequestElementName:="consultarCtasCtesRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCtasCtes(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rolCUITRepresentada As RolSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal CUITContraparte As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal CUITContraparteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal fecha As FiltroFechaType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estadoCtaCte As EstadoCtaCteSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal estadoCtaCteSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarCtasCtesReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCtasCtesReturnType
            ' Two filters are optional: CUITContraparte and estadoCtaCte. Each is paired with its
            ' Specified flag, which must follow it in this array. rolCUITRepresentada is always
            ' sent.
            Dim results() As Object = Me.Invoke("consultarCtasCtes", New Object() {authRequest, rolCUITRepresentada, CUITContraparte, CUITContraparteSpecified, fecha, estadoCtaCte, estadoCtaCteSpecified})
            ' The account list comes back in slot 0 as ConsultarCtasCtesReturnType. Unlike
            ' consultarComprobantes, this call has no codTipoCmp, estadoCmp or codCtaCte filter,
            ' and fecha has no flag.
            Return CType(results(0),ConsultarCtasCtesReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarCtasCtesAsync(ByVal authRequest As AuthRequestType, ByVal rolCUITRepresentada As RolSimpleType, ByVal CUITContraparte As Long, ByVal CUITContraparteSpecified As Boolean, ByVal fecha As FiltroFechaType, ByVal estadoCtaCte As EstadoCtaCteSimpleType, ByVal estadoCtaCteSpecified As Boolean)
            ' Forwards all seven arguments with Nothing appended. CUITContraparteSpecified and
            ' estadoCtaCteSpecified keep their places right after the values they govern.
            Me.consultarCtasCtesAsync(authRequest, rolCUITRepresentada, CUITContraparte, CUITContraparteSpecified, fecha, estadoCtaCte, estadoCtaCteSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarCtasCtesAsync(ByVal authRequest As AuthRequestType, ByVal rolCUITRepresentada As RolSimpleType, ByVal CUITContraparte As Long, ByVal CUITContraparteSpecified As Boolean, ByVal fecha As FiltroFechaType, ByVal estadoCtaCte As EstadoCtaCteSimpleType, ByVal estadoCtaCteSpecified As Boolean, ByVal userState As Object)
            ' Lazy creation of the account-list callback. It is shared by every asynchronous
            ' consultarCtasCtes call on this proxy.
            If (Me.consultarCtasCtesOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarCtasCtesOperationCompleted, which is declared just below.
                Me.consultarCtasCtesOperationCompleted = AddressOf Me.OnconsultarCtasCtesOperationCompleted
            End If
            ' The array order matches the synchronous call exactly. The two flags are read by
            ' position, so a False flag leaves out the element it follows.
            Me.InvokeAsync("consultarCtasCtes", New Object() {authRequest, rolCUITRepresentada, CUITContraparte, CUITContraparteSpecified, fecha, estadoCtaCte, estadoCtaCteSpecified}, Me.consultarCtasCtesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an asynchronous consultarCtasCtes call finishes, in whatever context the base
        ''' class marshals it to.
        ''' </summary>
        Private Sub OnconsultarCtasCtesOperationCompleted(ByVal arg As Object)
            ' The event backing field is Nothing until a handler is added with AddHandler or
            ' Handles. Until then, this completion does nothing.
            If (Not (Me.consultarCtasCtesCompletedEvent) Is Nothing) Then
                ' Converts the Object argument back to the base-class completion data for this
                ' operation.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the completion data unchanged to consultarCtasCtesCompletedEventArgs and
                ' raises the event with this proxy as sender.
                RaiseEvent consultarCtasCtesCompleted(Me, New consultarCtasCtesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarCtaCte", RequestElementName:="consultarCtaCteRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCtaCte(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idCtaCte As IdCtaCteType) As <System.Xml.Serialization.XmlElementAttribute("consultarCtaCteReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCtaCteReturnType
            ' Looks up a single current account by its IdCtaCteType. The parameters have no
            ' optional flags.
            Dim results() As Object = Me.Invoke("consultarCtaCte", New Object() {authRequest, idCtaCte})
            ' The single account comes back in slot 0 as ConsultarCtaCteReturnType. This type is
            ' distinct from the list type returned by consultarCtasCtes.
            Return CType(results(0),ConsultarCtaCteReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarCtaCteAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType)
            ' Two-argument form with a Nothing userState. Such a call can still be cancelled by
            ' passing Nothing to CancelAsync.
            Me.consultarCtaCteAsync(authRequest, idCtaCte, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarCtaCteAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal userState As Object)
            ' Lazy creation of the single-account callback. Once set, the field is not reset.
            If (Me.consultarCtaCteOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarCtaCteOperationCompleted, so the completion raises
                ' consultarCtaCteCompleted.
                Me.consultarCtaCteOperationCompleted = AddressOf Me.OnconsultarCtaCteOperationCompleted
            End If
            ' Sends authRequest and idCtaCte in the same order as the synchronous lookup, under
            ' the same operation name.
            Me.InvokeAsync("consultarCtaCte", New Object() {authRequest, idCtaCte}, Me.consultarCtaCteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives every finished asynchronous consultarCtaCte call, whether it succeeded, failed
        ''' or was cancelled.
        ''' </summary>
        Private Sub OnconsultarCtaCteOperationCompleted(ByVal arg As Object)
            ' Unsubscribed completions are dropped here. Nothing else in the class keeps the
            ' returned account.
            If (Not (Me.consultarCtaCteCompletedEvent) Is Nothing) Then
                ' The cast is needed because the callback signature only carries Object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarCtaCteCompleted. Whether a handler runs on the starting thread
                ' depends on the context captured when the call began.
                RaiseEvent consultarCtaCteCompleted(Me, New consultarCtaCteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/informarCancelacionTotalFECred", RequestElementName:="informarCancelacionTotalFECredRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function informarCancelacionTotalFECred(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idCtaCte As IdCtaCteType, <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false), System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal arrayFormasCancelacion() As CodigoDescripcionType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal importeCancelacion As Decimal) As <System.Xml.Serialization.XmlElementAttribute("operacionFECredReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> OperacionFECredReturnType
            ' importeCancelacion is a Decimal with no Specified flag, so it is always sent; a zero
            ' goes out as 0. The forms of cancellation are written as codigoDescripcion children
            ' of a wrapper element. The reply shares OperacionFECredReturnType with the other
            ' accept, reject and report operations.
            Dim results() As Object = Me.Invoke("informarCancelacionTotalFECred", New Object() {authRequest, idCtaCte, arrayFormasCancelacion, importeCancelacion})
            ' The reply is read from operacionFECredReturn, the same element and type used by
            ' aceptarFECred, rechazarFECred and informarFacturaAgtDptoCltv. Code that inspects one
            ' of these results can therefore handle all four.
            Return CType(results(0),OperacionFECredReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub informarCancelacionTotalFECredAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal arrayFormasCancelacion() As CodigoDescripcionType, ByVal importeCancelacion As Decimal)
            ' Forwards the four arguments with Nothing appended. importeCancelacion passes through
            ' unchanged as a Decimal, so no precision is lost before serialization.
            Me.informarCancelacionTotalFECredAsync(authRequest, idCtaCte, arrayFormasCancelacion, importeCancelacion, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub informarCancelacionTotalFECredAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal arrayFormasCancelacion() As CodigoDescripcionType, ByVal importeCancelacion As Decimal, ByVal userState As Object)
            ' Lazy creation of the cancellation callback, created on the first asynchronous
            ' report.
            If (Me.informarCancelacionTotalFECredOperationCompleted Is Nothing) Then
                ' Bound to OninformarCancelacionTotalFECredOperationCompleted, which raises the
                ' matching Completed event.
                Me.informarCancelacionTotalFECredOperationCompleted = AddressOf Me.OninformarCancelacionTotalFECredOperationCompleted
            End If
            ' The four arguments go in the same order as the synchronous call: auth data, account
            ' id, forms of cancellation, then the amount.
            Me.InvokeAsync("informarCancelacionTotalFECred", New Object() {authRequest, idCtaCte, arrayFormasCancelacion, importeCancelacion}, Me.informarCancelacionTotalFECredOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once per finished asynchronous cancellation report on this instance.
        ''' </summary>
        Private Sub OninformarCancelacionTotalFECredOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the service's answer to the cancellation report is discarded
            ' without notice.
            If (Not (Me.informarCancelacionTotalFECredCompletedEvent) Is Nothing) Then
                ' Recovers the base-class completion data from the Object argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises informarCancelacionTotalFECredCompleted with the unchanged Results,
                ' Error, Cancelled and UserState.
                RaiseEvent informarCancelacionTotalFECredCompleted(Me, New informarCancelacionTotalFECredCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/aceptarFECred", RequestElementName:="aceptarFECredRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function aceptarFECred(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idCtaCte As IdCtaCteType, <System.Xml.Serialization.XmlArrayItemAttribute("confirmarNota", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false), System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal arrayConfirmarNotasDC() As ConfirmarNotaDCType, <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false), System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal arrayFormasCancelacion() As CodigoDescripcionType, <System.Xml.Serialization.XmlArrayItemAttribute("retencion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false), System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal arrayRetenciones() As RetencionType, <System.Xml.Serialization.XmlArrayItemAttribute("ajuste", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false), System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal arrayAjustesOperacion() As AjusteOperacionType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoCancelacion As TipoCancelacionSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal tipoCancelacionSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal importeCancelado As Decimal, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()>  _
                ByVal importeCanceladoSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal importeTotalRetPesos As Decimal, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal importeTotalRetPesosSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal importeEmbargoPesos As Decimal, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal importeEmbargoPesosSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal saldoAceptado As Decimal, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codMoneda As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
                ByVal cotizacionMonedaUlt As Decimal) As <System.Xml.Serialization.XmlElementAttribute("operacionFECredReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> OperacionFECredReturnType
            ' This array holds seventeen entries, and their order must match the parameter list.
            ' Four scalars are optional, each followed by its Specified flag: tipoCancelacion,
            ' importeCancelado, importeTotalRetPesos and importeEmbargoPesos. saldoAceptado,
            ' codMoneda and cotizacionMonedaUlt have no flag, so they are always sent. A zero
            ' balance or a zero rate is transmitted as 0. The four arrays are written as wrapper
            ' elements with named children: confirmarNota, codigoDescripcion, retencion and
            ' ajuste.
            Dim results() As Object = Me.Invoke("aceptarFECred", New Object() {authRequest, idCtaCte, arrayConfirmarNotasDC, arrayFormasCancelacion, arrayRetenciones, arrayAjustesOperacion, tipoCancelacion, tipoCancelacionSpecified, importeCancelado, importeCanceladoSpecified, importeTotalRetPesos, importeTotalRetPesosSpecified, importeEmbargoPesos, importeEmbargoPesosSpecified, saldoAceptado, codMoneda, cotizacionMonedaUlt})
            ' Slot 0 holds the OperacionFECredReturnType reply. A failed acceptance never reaches
            ' this line, because Invoke throws first.
            Return CType(results(0),OperacionFECredReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub aceptarFECredAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal arrayConfirmarNotasDC() As ConfirmarNotaDCType, ByVal arrayFormasCancelacion() As CodigoDescripcionType, ByVal arrayRetenciones() As RetencionType, ByVal arrayAjustesOperacion() As AjusteOperacionType, ByVal tipoCancelacion As TipoCancelacionSimpleType, ByVal tipoCancelacionSpecified As Boolean, ByVal importeCancelado As Decimal, ByVal importeCanceladoSpecified As Boolean, ByVal importeTotalRetPesos As Decimal, ByVal importeTotalRetPesosSpecified As Boolean, ByVal importeEmbargoPesos As Decimal, ByVal importeEmbargoPesosSpecified As Boolean, ByVal saldoAceptado As Decimal, ByVal codMoneda As String, ByVal cotizacionMonedaUlt As Decimal)
            ' Forwards all seventeen arguments with a Nothing userState. A new parameter must be
            ' added here, in the full overload and in the synchronous method, at the same
            ' position.
            Me.aceptarFECredAsync(authRequest, idCtaCte, arrayConfirmarNotasDC, arrayFormasCancelacion, arrayRetenciones, arrayAjustesOperacion, tipoCancelacion, tipoCancelacionSpecified, importeCancelado, importeCanceladoSpecified, importeTotalRetPesos, importeTotalRetPesosSpecified, importeEmbargoPesos, importeEmbargoPesosSpecified, saldoAceptado, codMoneda, cotizacionMonedaUlt, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub aceptarFECredAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal arrayConfirmarNotasDC() As ConfirmarNotaDCType, ByVal arrayFormasCancelacion() As CodigoDescripcionType, ByVal arrayRetenciones() As RetencionType, ByVal arrayAjustesOperacion() As AjusteOperacionType, ByVal tipoCancelacion As TipoCancelacionSimpleType, ByVal tipoCancelacionSpecified As Boolean, ByVal importeCancelado As Decimal, ByVal importeCanceladoSpecified As Boolean, ByVal importeTotalRetPesos As Decimal, ByVal importeTotalRetPesosSpecified As Boolean, ByVal importeEmbargoPesos As Decimal, ByVal importeEmbargoPesosSpecified As Boolean, ByVal saldoAceptado As Decimal, ByVal codMoneda As String, ByVal cotizacionMonedaUlt As Decimal, ByVal userState As Object)
            ' Lazy creation of the acceptance callback, filled on the first asynchronous
            ' acceptance and kept afterwards.
            If (Me.aceptarFECredOperationCompleted Is Nothing) Then
                ' Bound to OnaceptarFECredOperationCompleted, which is the only place that raises
                ' aceptarFECredCompleted.
                Me.aceptarFECredOperationCompleted = AddressOf Me.OnaceptarFECredOperationCompleted
            End If
            ' Must carry the same seventeen arguments, in the same order, as the synchronous call.
            ' The Specified flags apply by position.
            Me.InvokeAsync("aceptarFECred", New Object() {authRequest, idCtaCte, arrayConfirmarNotasDC, arrayFormasCancelacion, arrayRetenciones, arrayAjustesOperacion, tipoCancelacion, tipoCancelacionSpecified, importeCancelado, importeCanceladoSpecified, importeTotalRetPesos, importeTotalRetPesosSpecified, importeEmbargoPesos, importeEmbargoPesosSpecified, saldoAceptado, codMoneda, cotizacionMonedaUlt}, Me.aceptarFECredOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion of each asynchronous aceptarFECred call, with its userState
        ''' inside arg.
        ''' </summary>
        Private Sub OnaceptarFECredOperationCompleted(ByVal arg As Object)
            ' An acceptance started asynchronously with no subscriber gives the caller no way to
            ' see whether the service accepted it.
            If (Not (Me.aceptarFECredCompletedEvent) Is Nothing) Then
                ' Recovers the base-class completion data from the Object argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises aceptarFECredCompleted. A cancelled acceptance still arrives here, with
                ' Cancelled set to True.
                RaiseEvent aceptarFECredCompleted(Me, New aceptarFECredCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/rechazarFECred", RequestElementName:="rechazarFECredRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rechazarFECred(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idCtaCte As IdCtaCteType, <System.Xml.Serialization.XmlArrayItemAttribute("motivoRechazo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false), System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal arrayMotivosRechazo() As MotivoRechazoType) As <System.Xml.Serialization.XmlElementAttribute("operacionFECredReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> OperacionFECredReturnType
            ' Rejects a current account rather than a single voucher. The call has the same shape
            ' as rechazarNotaDC but takes an IdCtaCteType and returns OperacionFECredReturnType.
            Dim results() As Object = Me.Invoke("rechazarFECred", New Object() {authRequest, idCtaCte, arrayMotivosRechazo})
            ' Slot 0 holds the OperacionFECredReturnType reply, read from operacionFECredReturn
            ' like the other account-level operations.
            Return CType(results(0),OperacionFECredReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rechazarFECredAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal arrayMotivosRechazo() As MotivoRechazoType)
            ' Three-argument form with a Nothing userState. It has the same signature shape as
            ' rechazarNotaDCAsync but a different second parameter type.
            Me.rechazarFECredAsync(authRequest, idCtaCte, arrayMotivosRechazo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rechazarFECredAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal arrayMotivosRechazo() As MotivoRechazoType, ByVal userState As Object)
            ' Lazy creation of the account-rejection callback, set only on the first call.
            If (Me.rechazarFECredOperationCompleted Is Nothing) Then
                ' Bound to OnrechazarFECredOperationCompleted, so completions do not raise
                ' rechazarNotaDCCompleted by mistake.
                Me.rechazarFECredOperationCompleted = AddressOf Me.OnrechazarFECredOperationCompleted
            End If
            ' Sends the account id and the reasons in the same order as the synchronous
            ' rechazarFECred.
            Me.InvokeAsync("rechazarFECred", New Object() {authRequest, idCtaCte, arrayMotivosRechazo}, Me.rechazarFECredOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once for each finished asynchronous account rejection.
        ''' </summary>
        Private Sub OnrechazarFECredOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the completion is dropped at this point.
            If (Not (Me.rechazarFECredCompletedEvent) Is Nothing) Then
                ' Converts the Object argument back into the base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises rechazarFECredCompleted with the completion data passed through
                ' unchanged.
                RaiseEvent rechazarFECredCompleted(Me, New rechazarFECredCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/informarFacturaAgtDptoCltv", RequestElementName:="informarFacturaAgtDptoCltvRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function informarFacturaAgtDptoCltv(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idCtaCte As IdCtaCteType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ctaComitente As CuentaComitenteType) As <System.Xml.Serialization.XmlElementAttribute("operacionFECredReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> OperacionFECredReturnType
            ' ctaComitente is a single object sent as one element. It is not an array.
            Dim results() As Object = Me.Invoke("informarFacturaAgtDptoCltv", New Object() {authRequest, idCtaCte, ctaComitente})
            ' The reply is read as OperacionFECredReturnType, the same type that the accept and
            ' reject operations return.
            Return CType(results(0),OperacionFECredReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub informarFacturaAgtDptoCltvAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal ctaComitente As CuentaComitenteType)
            ' Forwards with Nothing as userState. ctaComitente is passed through as the same
            ' single object.
            Me.informarFacturaAgtDptoCltvAsync(authRequest, idCtaCte, ctaComitente, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub informarFacturaAgtDptoCltvAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal ctaComitente As CuentaComitenteType, ByVal userState As Object)
            ' Lazy creation of the callback for informarFacturaAgtDptoCltv, on its first
            ' asynchronous call.
            If (Me.informarFacturaAgtDptoCltvOperationCompleted Is Nothing) Then
                ' Bound to OninformarFacturaAgtDptoCltvOperationCompleted, which is declared just
                ' below.
                Me.informarFacturaAgtDptoCltvOperationCompleted = AddressOf Me.OninformarFacturaAgtDptoCltvOperationCompleted
            End If
            ' Sends three arguments in the same order as the synchronous call.
            Me.InvokeAsync("informarFacturaAgtDptoCltv", New Object() {authRequest, idCtaCte, ctaComitente}, Me.informarFacturaAgtDptoCltvOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives every finished asynchronous informarFacturaAgtDptoCltv call on this instance.
        ''' </summary>
        Private Sub OninformarFacturaAgtDptoCltvOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the reply is discarded here.
            If (Not (Me.informarFacturaAgtDptoCltvCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data from the Object argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises informarFacturaAgtDptoCltvCompleted with the unchanged completion data.
                RaiseEvent informarFacturaAgtDptoCltvCompleted(Me, New informarFacturaAgtDptoCltvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarFacturasAgtDptoCltv", RequestElementName:="consultarFacturasAgtDptoCltvRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarFacturasAgtDptoCltv(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idCtaCte As IdCtaCteType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal filtroFecha As FiltroFechaType) As <System.Xml.Serialization.XmlElementAttribute("consultarFacturasAgtDptoCltvReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarFacturasAgtDptoCltvReturnType
            ' filtroFecha has no Specified flag. Whether it is written depends only on the object
            ' passed in.
            Dim results() As Object = Me.Invoke("consultarFacturasAgtDptoCltv", New Object() {authRequest, idCtaCte, filtroFecha})
            ' The reply comes back as ConsultarFacturasAgtDptoCltvReturnType from its own response
            ' element.
            Return CType(results(0),ConsultarFacturasAgtDptoCltvReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarFacturasAgtDptoCltvAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal filtroFecha As FiltroFechaType)
            ' Forwards the account id and date filter with Nothing as userState.
            Me.consultarFacturasAgtDptoCltvAsync(authRequest, idCtaCte, filtroFecha, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarFacturasAgtDptoCltvAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal filtroFecha As FiltroFechaType, ByVal userState As Object)
            ' Lazy creation of the callback for consultarFacturasAgtDptoCltv.
            If (Me.consultarFacturasAgtDptoCltvOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarFacturasAgtDptoCltvOperationCompleted.
                Me.consultarFacturasAgtDptoCltvOperationCompleted = AddressOf Me.OnconsultarFacturasAgtDptoCltvOperationCompleted
            End If
            ' Argument order matches the synchronous call: auth data, account id, then
            ' filtroFecha.
            Me.InvokeAsync("consultarFacturasAgtDptoCltv", New Object() {authRequest, idCtaCte, filtroFecha}, Me.consultarFacturasAgtDptoCltvOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once per finished asynchronous consultarFacturasAgtDptoCltv call.
        ''' </summary>
        Private Sub OnconsultarFacturasAgtDptoCltvOperationCompleted(ByVal arg As Object)
            ' Completions with no subscriber stop here, and their results are lost.
            If (Not (Me.consultarFacturasAgtDptoCltvCompletedEvent) Is Nothing) Then
                ' The cast recovers the base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarFacturasAgtDptoCltvCompleted with Error and Cancelled passed
                ' through, so handlers can check them first.
                RaiseEvent consultarFacturasAgtDptoCltvCompleted(Me, New consultarFacturasAgtDptoCltvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarCuentasComitente", RequestElementName:="consultarCuentasComitenteRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCuentasComitente(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarCuentasComitenteReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCuentasComitenteReturnType
            ' Takes only the authentication data. The reply lists the custody accounts for the
            ' represented party.
            Dim results() As Object = Me.Invoke("consultarCuentasComitente", New Object() {authRequest})
            ' The reply is read as ConsultarCuentasComitenteReturnType. With only one input, the
            ' request wrapper holds just the auth element.
            Return CType(results(0),ConsultarCuentasComitenteReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarCuentasComitenteAsync(ByVal authRequest As AuthRequestType)
            ' Single-argument form that passes Nothing as userState.
            Me.consultarCuentasComitenteAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarCuentasComitenteAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Lazy creation of the callback for consultarCuentasComitente.
            If (Me.consultarCuentasComitenteOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarCuentasComitenteOperationCompleted.
                Me.consultarCuentasComitenteOperationCompleted = AddressOf Me.OnconsultarCuentasComitenteOperationCompleted
            End If
            ' Sends a one-element argument array holding authRequest.
            Me.InvokeAsync("consultarCuentasComitente", New Object() {authRequest}, Me.consultarCuentasComitenteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives each finished asynchronous consultarCuentasComitente call.
        ''' </summary>
        Private Sub OnconsultarCuentasComitenteOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the returned account list is dropped.
            If (Not (Me.consultarCuentasComitenteCompletedEvent) Is Nothing) Then
                ' Recovers the base-class completion data from the Object argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarCuentasComitenteCompleted with the completion data passed
                ' through unchanged.
                RaiseEvent consultarCuentasComitenteCompleted(Me, New consultarCuentasComitenteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarObligadoRecepcion", RequestElementName:="consultarObligadoRecepcionRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarObligadoRecepcion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitConsultada As Long) As <System.Xml.Serialization.XmlElementAttribute("consultarObligadoRecepcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarObligadoRecepcionReturnType
            ' cuitConsultada is a Long with no Specified flag, so it is always sent; a 0 is
            ' transmitted as 0. The return type name starts in lower case, as declared in the
            ' service contract.
            Dim results() As Object = Me.Invoke("consultarObligadoRecepcion", New Object() {authRequest, cuitConsultada})
            ' The cast must use the lower-case type name exactly as declared. A mismatched name
            ' would not compile.
            Return CType(results(0),consultarObligadoRecepcionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarObligadoRecepcionAsync(ByVal authRequest As AuthRequestType, ByVal cuitConsultada As Long)
            ' Forwards the CUIT with Nothing as userState. The Long value is passed unchanged.
            Me.consultarObligadoRecepcionAsync(authRequest, cuitConsultada, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarObligadoRecepcionAsync(ByVal authRequest As AuthRequestType, ByVal cuitConsultada As Long, ByVal userState As Object)
            ' Lazy creation of the callback for consultarObligadoRecepcion.
            If (Me.consultarObligadoRecepcionOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarObligadoRecepcionOperationCompleted, which is separate from
                ' the handler for the amount query.
                Me.consultarObligadoRecepcionOperationCompleted = AddressOf Me.OnconsultarObligadoRecepcionOperationCompleted
            End If
            ' Sends authRequest and cuitConsultada in the same order as the synchronous call.
            Me.InvokeAsync("consultarObligadoRecepcion", New Object() {authRequest, cuitConsultada}, Me.consultarObligadoRecepcionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once for each finished asynchronous consultarObligadoRecepcion call.
        ''' </summary>
        Private Sub OnconsultarObligadoRecepcionOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the answer is discarded here.
            If (Not (Me.consultarObligadoRecepcionCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data from the Object argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarObligadoRecepcionCompleted with Results, Error, Cancelled and
                ' UserState.
                RaiseEvent consultarObligadoRecepcionCompleted(Me, New consultarObligadoRecepcionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarTiposRetenciones", RequestElementName:="consultarTiposRetencionesRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposRetenciones(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposRetencionesReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposRetencionesReturnType
            ' This is a lookup of reference codes and takes only the authentication data.
            Dim results() As Object = Me.Invoke("consultarTiposRetenciones", New Object() {authRequest})
            ' The reply is read as ConsultarTiposRetencionesReturnType from the
            ' consultarTiposRetencionesReturn element.
            Return CType(results(0),ConsultarTiposRetencionesReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposRetencionesAsync(ByVal authRequest As AuthRequestType)
            ' Single-argument form with a Nothing userState.
            Me.consultarTiposRetencionesAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposRetencionesAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Lazy creation of the callback for consultarTiposRetenciones.
            If (Me.consultarTiposRetencionesOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarTiposRetencionesOperationCompleted.
                Me.consultarTiposRetencionesOperationCompleted = AddressOf Me.OnconsultarTiposRetencionesOperationCompleted
            End If
            ' Sends a one-element argument array holding authRequest.
            Me.InvokeAsync("consultarTiposRetenciones", New Object() {authRequest}, Me.consultarTiposRetencionesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives each finished asynchronous consultarTiposRetenciones call.
        ''' </summary>
        Private Sub OnconsultarTiposRetencionesOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the returned code list is dropped.
            If (Not (Me.consultarTiposRetencionesCompletedEvent) Is Nothing) Then
                ' Recovers the base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposRetencionesCompleted with the completion data unchanged.
                RaiseEvent consultarTiposRetencionesCompleted(Me, New consultarTiposRetencionesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarTiposMotivosRechazo", RequestElementName:="consultarTiposMotivosRechazoRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposMotivosRechazo(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' This reply is read as ConsultarCodigoDescripcionReturnType from the element
            ' codigoDescripcionReturn. consultarTiposFormasCancelacion and
            ' consultarTiposAjustesOperacion return the same type.
            Dim results() As Object = Me.Invoke("consultarTiposMotivosRechazo", New Object() {authRequest})
            ' Slot 0 holds the shared code-and-description reply type.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposMotivosRechazoAsync(ByVal authRequest As AuthRequestType)
            ' Single-argument form with a Nothing userState.
            Me.consultarTiposMotivosRechazoAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposMotivosRechazoAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Lazy creation of the callback for consultarTiposMotivosRechazo.
            If (Me.consultarTiposMotivosRechazoOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarTiposMotivosRechazoOperationCompleted. Even though the reply
                ' type is shared, completions raise only this operation's event.
                Me.consultarTiposMotivosRechazoOperationCompleted = AddressOf Me.OnconsultarTiposMotivosRechazoOperationCompleted
            End If
            ' Sends authRequest alone under the consultarTiposMotivosRechazo operation name.
            Me.InvokeAsync("consultarTiposMotivosRechazo", New Object() {authRequest}, Me.consultarTiposMotivosRechazoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once per finished asynchronous consultarTiposMotivosRechazo call.
        ''' </summary>
        Private Sub OnconsultarTiposMotivosRechazoOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the rejection-reason codes are discarded.
            If (Not (Me.consultarTiposMotivosRechazoCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data from the Object argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposMotivosRechazoCompleted with the completion data passed
                ' through.
                RaiseEvent consultarTiposMotivosRechazoCompleted(Me, New consultarTiposMotivosRechazoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarTiposFormasCancelacion", RequestElementName:="consultarTiposFormasCancelacionRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposFormasCancelacion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' Same return type and element name as consultarTiposMotivosRechazo. Only the SOAP
            ' action differs.
            Dim results() As Object = Me.Invoke("consultarTiposFormasCancelacion", New Object() {authRequest})
            ' Read as ConsultarCodigoDescripcionReturnType, like the other two code-list
            ' operations.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposFormasCancelacionAsync(ByVal authRequest As AuthRequestType)
            ' Single-argument form with a Nothing userState.
            Me.consultarTiposFormasCancelacionAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposFormasCancelacionAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Lazy creation of the callback for consultarTiposFormasCancelacion.
            If (Me.consultarTiposFormasCancelacionOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarTiposFormasCancelacionOperationCompleted.
                Me.consultarTiposFormasCancelacionOperationCompleted = AddressOf Me.OnconsultarTiposFormasCancelacionOperationCompleted
            End If
            ' Sends authRequest alone. Only the operation name tells this request apart from the
            ' other code-list lookups.
            Me.InvokeAsync("consultarTiposFormasCancelacion", New Object() {authRequest}, Me.consultarTiposFormasCancelacionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives each finished asynchronous consultarTiposFormasCancelacion call.
        ''' </summary>
        Private Sub OnconsultarTiposFormasCancelacionOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the forms-of-cancellation codes are dropped.
            If (Not (Me.consultarTiposFormasCancelacionCompletedEvent) Is Nothing) Then
                ' Recovers the base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposFormasCancelacionCompleted with the completion data
                ' unchanged.
                RaiseEvent consultarTiposFormasCancelacionCompleted(Me, New consultarTiposFormasCancelacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/obtenerRemitos", RequestElementName:="obtenerRemitosRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function obtenerRemitos(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idComprobante As IdComprobanteType) As <System.Xml.Serialization.XmlElementAttribute("obtenerRemitosReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ObtenerRemitosReturnType
            ' Keyed by a voucher identifier, like consultarHistorialEstadosComprobante.
            Dim results() As Object = Me.Invoke("obtenerRemitos", New Object() {authRequest, idComprobante})
            ' The reply is read as ObtenerRemitosReturnType from the obtenerRemitosReturn element.
            Return CType(results(0),ObtenerRemitosReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub obtenerRemitosAsync(ByVal authRequest As AuthRequestType, ByVal idComprobante As IdComprobanteType)
            ' Forwards the voucher id with Nothing as userState.
            Me.obtenerRemitosAsync(authRequest, idComprobante, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub obtenerRemitosAsync(ByVal authRequest As AuthRequestType, ByVal idComprobante As IdComprobanteType, ByVal userState As Object)
            ' Lazy creation of the callback for obtenerRemitos.
            If (Me.obtenerRemitosOperationCompleted Is Nothing) Then
                ' Bound to OnobtenerRemitosOperationCompleted.
                Me.obtenerRemitosOperationCompleted = AddressOf Me.OnobtenerRemitosOperationCompleted
            End If
            ' Sends authRequest and idComprobante in the same order as the synchronous call.
            Me.InvokeAsync("obtenerRemitos", New Object() {authRequest, idComprobante}, Me.obtenerRemitosOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once for each finished asynchronous obtenerRemitos call.
        ''' </summary>
        Private Sub OnobtenerRemitosOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the reply is discarded here.
            If (Not (Me.obtenerRemitosCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data from the Object argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises obtenerRemitosCompleted with Results, Error, Cancelled and UserState.
                RaiseEvent obtenerRemitosCompleted(Me, New obtenerRemitosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarHistorialEstadosComprobante", RequestElementName:="consultarHistorialEstadosComprobanteRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarHistorialEstadosComprobante(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idComprobante As IdComprobanteType) As <System.Xml.Serialization.XmlElementAttribute("consultarHistorialEstadosComprobanteReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarHistorialEstadosComprobanteReturnType
            ' Returns the state history of one voucher. The current-account history is a separate
            ' operation.
            Dim results() As Object = Me.Invoke("consultarHistorialEstadosComprobante", New Object() {authRequest, idComprobante})
            ' The voucher history comes back as ConsultarHistorialEstadosComprobanteReturnType.
            Return CType(results(0),ConsultarHistorialEstadosComprobanteReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarHistorialEstadosComprobanteAsync(ByVal authRequest As AuthRequestType, ByVal idComprobante As IdComprobanteType)
            ' Forwards the voucher id with Nothing as userState.
            Me.consultarHistorialEstadosComprobanteAsync(authRequest, idComprobante, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarHistorialEstadosComprobanteAsync(ByVal authRequest As AuthRequestType, ByVal idComprobante As IdComprobanteType, ByVal userState As Object)
            ' Lazy creation of the callback for the voucher history operation.
            If (Me.consultarHistorialEstadosComprobanteOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarHistorialEstadosComprobanteOperationCompleted.
                Me.consultarHistorialEstadosComprobanteOperationCompleted = AddressOf Me.OnconsultarHistorialEstadosComprobanteOperationCompleted
            End If
            ' Sends authRequest and idComprobante in the same order as the synchronous call.
            Me.InvokeAsync("consultarHistorialEstadosComprobante", New Object() {authRequest, idComprobante}, Me.consultarHistorialEstadosComprobanteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives each finished asynchronous voucher-history call.
        ''' </summary>
        Private Sub OnconsultarHistorialEstadosComprobanteOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the history is dropped.
            If (Not (Me.consultarHistorialEstadosComprobanteCompletedEvent) Is Nothing) Then
                ' Recovers the base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarHistorialEstadosComprobanteCompleted with the completion data
                ' unchanged.
                RaiseEvent consultarHistorialEstadosComprobanteCompleted(Me, New consultarHistorialEstadosComprobanteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarHistorialEstadosCtaCte", RequestElementName:="consultarHistorialEstadosCtaCteRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarHistorialEstadosCtaCte(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idCtaCte As IdCtaCteType) As <System.Xml.Serialization.XmlElementAttribute("consultarHistorialEstadosCtaCteReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarHistorialEstadosCtaCteReturnType
            ' The return type name starts in lower case, as declared in the service contract.
            ' Renaming it would break this cast and the matching event args.
            Dim results() As Object = Me.Invoke("consultarHistorialEstadosCtaCte", New Object() {authRequest, idCtaCte})
            ' Slot 0 is cast to the lower-case type name, as declared.
            Return CType(results(0),consultarHistorialEstadosCtaCteReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarHistorialEstadosCtaCteAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType)
            ' Forwards the account id with Nothing as userState.
            Me.consultarHistorialEstadosCtaCteAsync(authRequest, idCtaCte, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarHistorialEstadosCtaCteAsync(ByVal authRequest As AuthRequestType, ByVal idCtaCte As IdCtaCteType, ByVal userState As Object)
            ' Lazy creation of the callback for the current-account history operation.
            If (Me.consultarHistorialEstadosCtaCteOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarHistorialEstadosCtaCteOperationCompleted.
                Me.consultarHistorialEstadosCtaCteOperationCompleted = AddressOf Me.OnconsultarHistorialEstadosCtaCteOperationCompleted
            End If
            ' Sends authRequest and idCtaCte in the same order as the synchronous call.
            Me.InvokeAsync("consultarHistorialEstadosCtaCte", New Object() {authRequest, idCtaCte}, Me.consultarHistorialEstadosCtaCteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once per finished asynchronous current-account history call.
        ''' </summary>
        Private Sub OnconsultarHistorialEstadosCtaCteOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the reply is discarded here.
            If (Not (Me.consultarHistorialEstadosCtaCteCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data from the Object argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarHistorialEstadosCtaCteCompleted with the completion data passed
                ' through.
                RaiseEvent consultarHistorialEstadosCtaCteCompleted(Me, New consultarHistorialEstadosCtaCteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarTiposAjustesOperacion", RequestElementName:="consultarTiposAjustesOperacionRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposAjustesOperacion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' Third operation that returns ConsultarCodigoDescripcionReturnType from
            ' codigoDescripcionReturn.
            Dim results() As Object = Me.Invoke("consultarTiposAjustesOperacion", New Object() {authRequest})
            ' Reads the shared code-list type from the same element name as the two other code
            ' lookups.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposAjustesOperacionAsync(ByVal authRequest As AuthRequestType)
            ' Single-argument form with a Nothing userState.
            Me.consultarTiposAjustesOperacionAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposAjustesOperacionAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Lazy creation of the callback for consultarTiposAjustesOperacion.
            If (Me.consultarTiposAjustesOperacionOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarTiposAjustesOperacionOperationCompleted.
                Me.consultarTiposAjustesOperacionOperationCompleted = AddressOf Me.OnconsultarTiposAjustesOperacionOperationCompleted
            End If
            ' Sends authRequest alone under this operation's name.
            Me.InvokeAsync("consultarTiposAjustesOperacion", New Object() {authRequest}, Me.consultarTiposAjustesOperacionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives each finished asynchronous consultarTiposAjustesOperacion call.
        ''' </summary>
        Private Sub OnconsultarTiposAjustesOperacionOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the adjustment codes are dropped.
            If (Not (Me.consultarTiposAjustesOperacionCompletedEvent) Is Nothing) Then
                ' Recovers the base-class completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposAjustesOperacionCompleted with the completion data
                ' unchanged.
                RaiseEvent consultarTiposAjustesOperacionCompleted(Me, New consultarTiposAjustesOperacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsfecred/FECredService/consultarMontoObligadoRecepcion", RequestElementName:="consultarMontoObligadoRecepcionRequest", RequestNamespace:="http://ar.gob.afip.wsfecred/FECredService/", ResponseNamespace:="http://ar.gob.afip.wsfecred/FECredService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarMontoObligadoRecepcion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitConsultada As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaEmision As Date) As <System.Xml.Serialization.XmlElementAttribute("consultarMontoObligadoRecepcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarMontoObligadoRecepcionReturnType
            ' fechaEmision carries DataType "date", so only its calendar date is written. Any time
            ' of day on the Date value is not sent.
            Dim results() As Object = Me.Invoke("consultarMontoObligadoRecepcion", New Object() {authRequest, cuitConsultada, fechaEmision})
            ' The reply comes back as ConsultarMontoObligadoRecepcionReturnType. Both
            ' cuitConsultada and fechaEmision are value types with no flag, so both are always
            ' sent.
            Return CType(results(0),ConsultarMontoObligadoRecepcionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarMontoObligadoRecepcionAsync(ByVal authRequest As AuthRequestType, ByVal cuitConsultada As Long, ByVal fechaEmision As Date)
            ' The Date passes through unchanged. Only the date part reaches the service, as in the
            ' synchronous call.
            Me.consultarMontoObligadoRecepcionAsync(authRequest, cuitConsultada, fechaEmision, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarMontoObligadoRecepcionAsync(ByVal authRequest As AuthRequestType, ByVal cuitConsultada As Long, ByVal fechaEmision As Date, ByVal userState As Object)
            ' Lazy creation of the callback for consultarMontoObligadoRecepcion.
            If (Me.consultarMontoObligadoRecepcionOperationCompleted Is Nothing) Then
                ' Bound to OnconsultarMontoObligadoRecepcionOperationCompleted.
                Me.consultarMontoObligadoRecepcionOperationCompleted = AddressOf Me.OnconsultarMontoObligadoRecepcionOperationCompleted
            End If
            ' Three arguments in the same order as the synchronous call. The date serialization
            ' rule applies here too.
            Me.InvokeAsync("consultarMontoObligadoRecepcion", New Object() {authRequest, cuitConsultada, fechaEmision}, Me.consultarMontoObligadoRecepcionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once for each finished asynchronous consultarMontoObligadoRecepcion call.
        ''' </summary>
        Private Sub OnconsultarMontoObligadoRecepcionOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the returned amount is discarded.
            If (Not (Me.consultarMontoObligadoRecepcionCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data from the Object argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarMontoObligadoRecepcionCompleted with Results, Error, Cancelled
                ' and UserState passed through.
                RaiseEvent consultarMontoObligadoRecepcionCompleted(Me, New consultarMontoObligadoRecepcionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Only forwards to the base class. It cancels the pending call started with this
            ' userState, whatever the operation, and that call's Completed event then fires with
            ' Cancelled set. A Nothing userState can only match calls started without a state.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Called from the constructor, and twice on each Url assignment through this class: once
        ''' for the old URL and once for the new one. Its answer decides whether default credentials
        ''' are switched on or off.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL counts as not local. This also covers the first Url assignment in the
            ' constructor, when the base URL has not been set yet.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' An early return, so the Uri constructor below is never given a Nothing URL.
                Return false
            End If
            ' A relative or malformed URL makes the System.Uri constructor throw
            ' UriFormatException. That exception surfaces from the constructor or from the Url
            ' setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both tests must hold. The host must equal localhost in any letter case, and the port
            ' must be 1024 or higher. A URL without an explicit port takes the scheme default, 80
            ' for http or 443 for https, so localhost there gives False. Localhost on port 8080
            ' gives True. A loopback IP address or a machine name fails the host comparison.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Only the localhost case on a high port counts as local.
                Return true
            End If
            ' Every other absolute URL, remote or low-port local, counts as not local.
            Return false
        End Function
    End Class
    
End Namespace
