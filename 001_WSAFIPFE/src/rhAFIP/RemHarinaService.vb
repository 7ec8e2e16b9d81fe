' Client proxy for a SOAP document/literal service. RemHarinaService inherits
' SoapHttpClientProtocol, so every public operation packs its arguments into an Object array in
' declaration order. That array goes to Invoke or InvokeAsync, which use the attributes on the
' matching method to build the request and read the response. Synchronous callers receive
' results(0) cast to the declared return type. Asynchronous callers receive the same data later
' through a per-operation Completed event, raised from a private callback that is created lazily
' and cached in a field. The constructor, the shadowed Url and UseDefaultCredentials properties
' and IsLocalFileSystemWebService share one private flag, which decides whether default
' credentials switched on for a localhost endpoint are switched off again when the URL moves
' elsewhere.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace rhAFIP
    
    ''' <summary>
    ''' The binding attribute ties the class to RemHarinaServiceSOAP, against which the SOAP actions
    ''' and namespaces on the methods below are resolved. DebuggerStepThrough makes the debugger
    ''' step over these members, so a call is easier to follow from the caller or from a Completed
    ''' handler. DesignerCategory "code" makes the designer open the file as code instead of as a
    ''' component surface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="RemHarinaServiceSOAP", [Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class RemHarinaService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached completion delegate for dummyAsync. It stays Nothing until the first dummyAsync
        ''' call, then holds a delegate to OndummyOperationCompleted, which InvokeAsync posts back
        ''' to when the call ends. The fields that follow use the same lazy pattern, one per
        ''' operation.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Shared by both generarRemitoAsync overloads, because the shorter one forwards to the
        ''' longer one. No shown code resets it, so one delegate instance serves every later
        ''' generarRemito async call on this proxy object.
        ''' </summary>
        Private generarRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private autorizarRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private anularRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private emitirRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private registrarRecepcionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private modificarViajeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private informarContingenciaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarUltimoRemitoEmitidoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarTiposComprobanteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarTiposEstadoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarTiposContingenciaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarCodigosDomicilioOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarPuntosEmisionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarTiposMercaderiaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarUnidadesVentaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarTiposEmbalajeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The three consultarRemitos* operations keep separate delegates and events even though
        ''' they return the same type. A handler attached to consultarRemitosEmisorCompleted
        ''' therefore never sees results of the receptor or autorizador queries.
        ''' </summary>
        Private consultarRemitosEmisorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarRemitosAutorizadorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarRemitosReceptorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarEstadosRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private registrarReingresoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private registrarRedestinoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarPaisesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarAduanasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarProvinciasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private registrarExportacionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarReceptoresValidosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether a caller chose UseDefaultCredentials. The constructor leaves it False
        ''' only for a localhost URL on port 1024 or above. The Url setter reads it to decide
        ''' whether moving to another host should turn default credentials back off. Any later
        ''' assignment through the shadowed UseDefaultCredentials property sets it to True.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first, so the inherited Url and credential properties
            ' exist before the settings value is applied to them.
            MyBase.New
            ' The endpoint is read from the application setting named here, so pointing the proxy
            ' at another server is a settings change. The assignment goes through Me.Url rather
            ' than MyBase.Url so that the shadowed setter and its credential check run.
            Me.Url = My.MySettings.Default.WSAFIPFE_rhAFIP_RemHarinaService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed property, which also sets the explicit
                ' flag to True. The next line must come after it to clear the flag again.
                Me.UseDefaultCredentials = true
                ' Marks the credentials as set by the constructor rather than by a caller, so the
                ' Url setter may undo them once the URL leaves localhost.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint the flag is True from the start, so later Url changes
                ' never touch UseDefaultCredentials and the base class value stays as it is.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the base Url, so assignments made through a RemHarinaService reference pass
        ''' through the credential check below. Code holding the object as SoapHttpClientProtocol or
        ''' WebClientProtocol calls the base property directly and skips that check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads straight from the base class; this property keeps no copy of the URL.
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly instead of Me.UseDefaultCredentials so that the
                    ' explicit flag stays False. Returning to a localhost URL afterwards does not
                    ' switch the credentials back on by itself.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new URL is stored after the check because the check needs the old value from
                ' MyBase.Url; swapping the two steps would test the new URL against itself. When
                ' the first two tests pass and the new value is malformed, the Uri constructor
                ' throws before this line runs and the old URL stays.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hides the base property so that any assignment made through this class counts as the
        ''' caller's own choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The value reaches the base class first. Setting False here also counts as
                ' explicit, so from then on the Url setter leaves credentials alone.
                MyBase.UseDefaultCredentials = value
                ' After construction nothing in this class sets the flag back to False, so a
                ' caller's choice survives every later Url change on this object.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        '''<remarks/>
        Public Event generarRemitoCompleted As generarRemitoCompletedEventHandler
        
        '''<remarks/>
        Public Event autorizarRemitoCompleted As autorizarRemitoCompletedEventHandler
        
        '''<remarks/>
        Public Event anularRemitoCompleted As anularRemitoCompletedEventHandler
        
        '''<remarks/>
        Public Event emitirRemitoCompleted As emitirRemitoCompletedEventHandler
        
        '''<remarks/>
        Public Event registrarRecepcionCompleted As registrarRecepcionCompletedEventHandler
        
        '''<remarks/>
        Public Event modificarViajeCompleted As modificarViajeCompletedEventHandler
        
        '''<remarks/>
        Public Event informarContingenciaCompleted As informarContingenciaCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarUltimoRemitoEmitidoCompleted As consultarUltimoRemitoEmitidoCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarRemitoCompleted As consultarRemitoCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposComprobanteCompleted As consultarTiposComprobanteCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposEstadoCompleted As consultarTiposEstadoCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposContingenciaCompleted As consultarTiposContingenciaCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarCodigosDomicilioCompleted As consultarCodigosDomicilioCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarPuntosEmisionCompleted As consultarPuntosEmisionCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposMercaderiaCompleted As consultarTiposMercaderiaCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarUnidadesVentaCompleted As consultarUnidadesVentaCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposEmbalajeCompleted As consultarTiposEmbalajeCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarRemitosEmisorCompleted As consultarRemitosEmisorCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarRemitosAutorizadorCompleted As consultarRemitosAutorizadorCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarRemitosReceptorCompleted As consultarRemitosReceptorCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarEstadosRemitoCompleted As consultarEstadosRemitoCompletedEventHandler
        
        '''<remarks/>
        Public Event registrarReingresoCompleted As registrarReingresoCompletedEventHandler
        
        '''<remarks/>
        Public Event registrarRedestinoCompleted As registrarRedestinoCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarPaisesCompleted As consultarPaisesCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarAduanasCompleted As consultarAduanasCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarProvinciasCompleted As consultarProvinciasCompletedEventHandler
        
        '''<remarks/>
        Public Event registrarExportacionCompleted As registrarExportacionCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarReceptoresValidosCompleted As consultarReceptoresValidosCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/dummy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("dummyResponse", [Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")> DummyResponseType
            ' dummy takes no arguments, so an empty array is sent. With Bare parameter style the
            ' response is read as the dummyResponse element in the service namespace rather than
            ' inside a wrapper. Invoke takes the SOAP action and element names from the attributes
            ' on the method whose name matches this string, so the string and the method name must
            ' stay equal.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' Invoke returns the deserialized values in an array whose slot 0 holds the return
            ' value. The cast throws InvalidCastException if that slot holds another type and
            ' passes Nothing through unchanged. A SOAP fault is thrown as an exception from Invoke
            ' before this line is reached.
            Return CType(results(0),DummyResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dummyAsync()
            ' Forwards with a Nothing userState. Use the other overload to pass an object that
            ' tells concurrent calls apart in the Completed event and in CancelAsync.
            Me.dummyAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' The delegate is built on first use and then reused. The check has no lock, so two
            ' threads starting at once may each build one, but both target the same handler
            ' method.
            If (Me.dummyOperationCompleted Is Nothing) Then
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so
            ' OndummyOperationCompleted runs on the starting thread when that thread has a
            ' context, such as a UI thread. Network errors and SOAP faults arrive in the callback
            ' argument instead of being thrown here.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The parameter is typed Object because SendOrPostCallback requires that signature; the
        ''' base class passes its completion arguments through it.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' dummyCompletedEvent is the hidden backing field Visual Basic creates for the
            ' dummyCompleted event. Testing it for Nothing skips building event arguments when no
            ' handler is attached.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                ' The base class hands over InvokeCompletedEventArgs. Results carries the
                ' deserialized return value in slot 0, Error the exception or fault, and Cancelled
                ' whether CancelAsync ended the call.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args wrap the same four values. Reading the result is left to
                ' dummyCompletedEventArgs, so handlers should check Error and Cancelled before
                ' using it.
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/generarRemito", RequestElementName:="generarRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReqCliente As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal remito As RemitoBaseType) As <System.Xml.Serialization.XmlElementAttribute("generarRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RemitoReturnType
            ' The array order authRequest, idReqCliente, remito must match the signature, because
            ' Invoke serializes values by position against the method's parameters. Wrapped style
            ' places them as unqualified child elements inside generarRemitoRequest. idReqCliente
            ' is a Long with no Specified flag, so it is sent even when it holds 0.
            Dim results() As Object = Me.Invoke("generarRemito", New Object() {authRequest, idReqCliente, remito})
            ' The generarRemitoReturn element is read as RemitoReturnType. emitirRemito and
            ' registrarRedestino return the same type under their own element names, so code
            ' reading the result can be shared across the three.
            Return CType(results(0),RemitoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub generarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal idReqCliente As Long, ByVal remito As RemitoBaseType)
            ' Passes Nothing as userState, which the completion event hands back unchanged.
            Me.generarRemitoAsync(authRequest, idReqCliente, remito, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub generarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal idReqCliente As Long, ByVal remito As RemitoBaseType, ByVal userState As Object)
            ' This lazy setup is repeated for every async operation, tied to its own field and
            ' handler; a new operation needs both a field and a handler method to follow it.
            If (Me.generarRemitoOperationCompleted Is Nothing) Then
                Me.generarRemitoOperationCompleted = AddressOf Me.OngenerarRemitoOperationCompleted
            End If
            ' The values are packed in the same order as in the synchronous call. A fault from the
            ' service surfaces later as the Error of generarRemitoCompletedEventArgs, not as an
            ' exception from this call.
            Me.InvokeAsync("generarRemito", New Object() {authRequest, idReqCliente, remito}, Me.generarRemitoOperationCompleted, userState)
        End Sub
        
        Private Sub OngenerarRemitoOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the finished call's result is discarded here without
            ' any error.
            If (Not (Me.generarRemitoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' userState comes back as given, so a caller that started several generarRemito
                ' calls can match each completion to its request.
                RaiseEvent generarRemitoCompleted(Me, New generarRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/autorizarRemito", RequestElementName:="autorizarRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function autorizarRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estado As AutorizacionSimpleType) As <System.Xml.Serialization.XmlElementAttribute("operacionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> OperacionReturnType
            ' codRemito is sent as a Long and estado as an AutorizacionSimpleType, in that order
            ' after authRequest. Like anularRemito and registrarReingreso, this call names its
            ' target by codRemito.
            Dim results() As Object = Me.Invoke("autorizarRemito", New Object() {authRequest, codRemito, estado})
            ' Shares OperacionReturnType and the operacionReturn element with anularRemito,
            ' registrarRecepcion, modificarViaje, informarContingencia, registrarReingreso and
            ' registrarExportacion, so their results can be inspected with the same code.
            Return CType(results(0),OperacionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub autorizarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal estado As AutorizacionSimpleType)
            ' Shorter overload for callers that do not need to match completions to requests.
            Me.autorizarRemitoAsync(authRequest, codRemito, estado, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub autorizarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal estado As AutorizacionSimpleType, ByVal userState As Object)
            If (Me.autorizarRemitoOperationCompleted Is Nothing) Then
                Me.autorizarRemitoOperationCompleted = AddressOf Me.OnautorizarRemitoOperationCompleted
            End If
            ' estado travels in the third array slot; reordering the parameters in the signature
            ' without reordering this array would pair values with the wrong elements.
            Me.InvokeAsync("autorizarRemito", New Object() {authRequest, codRemito, estado}, Me.autorizarRemitoOperationCompleted, userState)
        End Sub
        
        Private Sub OnautorizarRemitoOperationCompleted(ByVal arg As Object)
            ' The check reads the event's backing field at the moment the callback runs, so a
            ' handler attached after the call starts but before it completes still receives the
            ' result.
            If (Not (Me.autorizarRemitoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent autorizarRemitoCompleted(Me, New autorizarRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/anularRemito", RequestElementName:="anularRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function anularRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal observacion As String) As <System.Xml.Serialization.XmlElementAttribute("operacionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> OperacionReturnType
            ' observacion is a String. A Nothing value produces no observacion element, because
            ' the XmlSerializer omits null references that are not marked nullable, while an empty
            ' string produces an empty element.
            Dim results() As Object = Me.Invoke("anularRemito", New Object() {authRequest, codRemito, observacion})
            ' The result is read from operacionReturn, the same element name autorizarRemito uses.
            Return CType(results(0),OperacionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub anularRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal observacion As String)
            ' Forwards with Nothing as userState; the call itself is identical to the
            ' four-argument overload.
            Me.anularRemitoAsync(authRequest, codRemito, observacion, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub anularRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal observacion As String, ByVal userState As Object)
            If (Me.anularRemitoOperationCompleted Is Nothing) Then
                Me.anularRemitoOperationCompleted = AddressOf Me.OnanularRemitoOperationCompleted
            End If
            ' The array is rebuilt for every call, so changing observacion afterwards does not
            ' affect a request already started.
            Me.InvokeAsync("anularRemito", New Object() {authRequest, codRemito, observacion}, Me.anularRemitoOperationCompleted, userState)
        End Sub
        
        Private Sub OnanularRemitoOperationCompleted(ByVal arg As Object)
            ' Skips creating anularRemitoCompletedEventArgs when nobody listens.
            If (Not (Me.anularRemitoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed along as given; this handler does not inspect
                ' them.
                RaiseEvent anularRemitoCompleted(Me, New anularRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/emitirRemito", RequestElementName:="emitirRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function emitirRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal viaje As ViajeType) As <System.Xml.Serialization.XmlElementAttribute("emitirRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RemitoReturnType
            ' Takes codRemito and a ViajeType named viaje. modificarViaje has the same
            ' three-argument shape but returns OperacionReturnType, while this call reads
            ' emitirRemitoReturn as RemitoReturnType.
            Dim results() As Object = Me.Invoke("emitirRemito", New Object() {authRequest, codRemito, viaje})
            ' The cast targets RemitoReturnType; changing the return type in the signature also
            ' changes how Invoke deserializes the response, because the mapping is built from this
            ' method's declaration.
            Return CType(results(0),RemitoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub emitirRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal viaje As ViajeType)
            ' Overload without userState.
            Me.emitirRemitoAsync(authRequest, codRemito, viaje, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub emitirRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal viaje As ViajeType, ByVal userState As Object)
            If (Me.emitirRemitoOperationCompleted Is Nothing) Then
                Me.emitirRemitoOperationCompleted = AddressOf Me.OnemitirRemitoOperationCompleted
            End If
            ' viaje is serialized when the request is written, so mutating the ViajeType instance
            ' from another thread before the call starts can change what is sent.
            Me.InvokeAsync("emitirRemito", New Object() {authRequest, codRemito, viaje}, Me.emitirRemitoOperationCompleted, userState)
        End Sub
        
        Private Sub OnemitirRemitoOperationCompleted(ByVal arg As Object)
            ' emitirRemitoCompletedEvent is set and cleared by AddHandler and RemoveHandler on
            ' emitirRemitoCompleted.
            If (Not (Me.emitirRemitoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent emitirRemitoCompleted(Me, New emitirRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/registrarRecepcion", RequestElementName:="registrarRecepcionRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function registrarRecepcion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fecha As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal aceptado As SiNoSimpleType, <System.Xml.Serialization.XmlArrayItemAttribute("recepcionMercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
                System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal arrayRecepcionMercaderia() As MercaderiaKgType) As <System.Xml.Serialization.XmlElementAttribute("operacionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> OperacionReturnType
            ' fecha is marked with DataType date, so only the calendar date is sent and a time of
            ' day such as 14:30 is dropped. arrayRecepcionMercaderia becomes a wrapper element of
            ' that name with one recepcionMercaderia child per MercaderiaKgType. A Nothing array
            ' yields no wrapper element, and Nothing entries add no child because the items are
            ' not nullable.
            Dim results() As Object = Me.Invoke("registrarRecepcion", New Object() {authRequest, codRemito, fecha, aceptado, arrayRecepcionMercaderia})
            ' Read as OperacionReturnType from operacionReturn; registrarExportacion has the same
            ' signature and result type but a different SOAP action.
            Return CType(results(0),OperacionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub registrarRecepcionAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal fecha As Date, ByVal aceptado As SiNoSimpleType, ByVal arrayRecepcionMercaderia() As MercaderiaKgType)
            ' Forwards all five values plus a Nothing userState.
            Me.registrarRecepcionAsync(authRequest, codRemito, fecha, aceptado, arrayRecepcionMercaderia, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub registrarRecepcionAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal fecha As Date, ByVal aceptado As SiNoSimpleType, ByVal arrayRecepcionMercaderia() As MercaderiaKgType, ByVal userState As Object)
            If (Me.registrarRecepcionOperationCompleted Is Nothing) Then
                Me.registrarRecepcionOperationCompleted = AddressOf Me.OnregistrarRecepcionOperationCompleted
            End If
            ' The five values keep the order authRequest, codRemito, fecha, aceptado,
            ' arrayRecepcionMercaderia. The array is passed by reference, so it is read when the
            ' request is serialized rather than copied here.
            Me.InvokeAsync("registrarRecepcion", New Object() {authRequest, codRemito, fecha, aceptado, arrayRecepcionMercaderia}, Me.registrarRecepcionOperationCompleted, userState)
        End Sub
        
        Private Sub OnregistrarRecepcionOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler is attached, so a fire-and-forget call gives no
            ' sign of failure.
            If (Not (Me.registrarRecepcionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler reads the OperacionReturnType through
                ' registrarRecepcionCompletedEventArgs.
                RaiseEvent registrarRecepcionCompleted(Me, New registrarRecepcionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/modificarViaje", RequestElementName:="modificarViajeRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function modificarViaje(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal viaje As ViajeType) As <System.Xml.Serialization.XmlElementAttribute("operacionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> OperacionReturnType
            ' Same parameter list as emitirRemito: codRemito identifies the target and viaje
            ' carries the new ViajeType. The result is read from operacionReturn rather than a
            ' remito-specific element.
            Dim results() As Object = Me.Invoke("modificarViaje", New Object() {authRequest, codRemito, viaje})
            ' Cast to OperacionReturnType; Nothing in slot 0 passes through as Nothing.
            Return CType(results(0),OperacionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub modificarViajeAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal viaje As ViajeType)
            ' Convenience overload; behavior matches the full overload called with Nothing.
            Me.modificarViajeAsync(authRequest, codRemito, viaje, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub modificarViajeAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal viaje As ViajeType, ByVal userState As Object)
            If (Me.modificarViajeOperationCompleted Is Nothing) Then
                Me.modificarViajeOperationCompleted = AddressOf Me.OnmodificarViajeOperationCompleted
            End If
            ' The request element is modificarViajeRequest, taken from the method attribute that
            ' Invoke and InvokeAsync locate through this name string.
            Me.InvokeAsync("modificarViaje", New Object() {authRequest, codRemito, viaje}, Me.modificarViajeOperationCompleted, userState)
        End Sub
        
        Private Sub OnmodificarViajeOperationCompleted(ByVal arg As Object)
            If (Not (Me.modificarViajeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the context captured when modificarViajeAsync started.
                RaiseEvent modificarViajeCompleted(Me, New modificarViajeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/informarContingencia", RequestElementName:="informarContingenciaRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function informarContingencia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal contingencia As ContingenciaType) As <System.Xml.Serialization.XmlElementAttribute("operacionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> OperacionReturnType
            ' contingencia is a ContingenciaType sent after codRemito. A Nothing contingencia
            ' produces no element, the same as other null reference parameters without IsNullable.
            Dim results() As Object = Me.Invoke("informarContingencia", New Object() {authRequest, codRemito, contingencia})
            ' Read from operacionReturn, matching the other state-changing operations.
            Return CType(results(0),OperacionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub informarContingenciaAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal contingencia As ContingenciaType)
            ' Passes Nothing as userState.
            Me.informarContingenciaAsync(authRequest, codRemito, contingencia, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub informarContingenciaAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal contingencia As ContingenciaType, ByVal userState As Object)
            If (Me.informarContingenciaOperationCompleted Is Nothing) Then
                Me.informarContingenciaOperationCompleted = AddressOf Me.OninformarContingenciaOperationCompleted
            End If
            ' Argument order matches the synchronous call; Invoke and InvokeAsync share one
            ' parameter mapping for the method named here.
            Me.InvokeAsync("informarContingencia", New Object() {authRequest, codRemito, contingencia}, Me.informarContingenciaOperationCompleted, userState)
        End Sub
        
        Private Sub OninformarContingenciaOperationCompleted(ByVal arg As Object)
            If (Not (Me.informarContingenciaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The arguments carry the OperacionReturnType in Results slot 0 when Error is
                ' Nothing.
                RaiseEvent informarContingenciaCompleted(Me, New informarContingenciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarUltimoRemitoEmitido", RequestElementName:="consultarUltimoRemitoEmitidoRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarUltimoRemitoEmitido(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal puntoEmision As Integer) As <System.Xml.Serialization.XmlElementAttribute("consultarUltimoRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitoReturnType
            ' tipoComprobante is a Short (-32768 to 32767) and puntoEmision an Integer. Neither
            ' has a Specified flag, so both are sent even when they hold 0.
            Dim results() As Object = Me.Invoke("consultarUltimoRemitoEmitido", New Object() {authRequest, tipoComprobante, puntoEmision})
            ' Read as ConsultarRemitoReturnType from consultarUltimoRemitoReturn. consultarRemito
            ' uses the same type under the element name consultarRemitoReturn.
            Return CType(results(0),ConsultarRemitoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarUltimoRemitoEmitidoAsync(ByVal authRequest As AuthRequestType, ByVal tipoComprobante As Short, ByVal puntoEmision As Integer)
            ' Overload without userState.
            Me.consultarUltimoRemitoEmitidoAsync(authRequest, tipoComprobante, puntoEmision, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarUltimoRemitoEmitidoAsync(ByVal authRequest As AuthRequestType, ByVal tipoComprobante As Short, ByVal puntoEmision As Integer, ByVal userState As Object)
            If (Me.consultarUltimoRemitoEmitidoOperationCompleted Is Nothing) Then
                Me.consultarUltimoRemitoEmitidoOperationCompleted = AddressOf Me.OnconsultarUltimoRemitoEmitidoOperationCompleted
            End If
            ' The three values are packed in signature order; a mismatch would send the Short
            ' value under the puntoEmision element or fail the serializer's type check.
            Me.InvokeAsync("consultarUltimoRemitoEmitido", New Object() {authRequest, tipoComprobante, puntoEmision}, Me.consultarUltimoRemitoEmitidoOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarUltimoRemitoEmitidoOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarUltimoRemitoEmitidoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event name carries the full operation name, so handlers must attach to
                ' consultarUltimoRemitoEmitidoCompleted, not consultarRemitoCompleted.
                RaiseEvent consultarUltimoRemitoEmitidoCompleted(Me, New consultarUltimoRemitoEmitidoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarRemito", RequestElementName:="consultarRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal codRemitoSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReqCliente As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal idReqClienteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal tipoComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal puntoEmision As Integer, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal puntoEmisionSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroComprobante As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal nroComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitEmisorSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitoReturnType
            ' Thirteen values: authRequest, then six optional filters each followed by its
            ' XxxSpecified flag. The flags carry XmlIgnore, so they never appear on the wire; they
            ' tell the XmlSerializer whether to write the value just before them. Example: with
            ' only codRemitoSpecified True, the request carries authRequest and codRemito, and the
            ' other five filters are left out even though they hold 0.
            Dim results() As Object = Me.Invoke("consultarRemito", New Object() {authRequest, codRemito, codRemitoSpecified, idReqCliente, idReqClienteSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, cuitEmisor, cuitEmisorSpecified})
            ' The response element consultarRemitoReturn is read as ConsultarRemitoReturnType.
            Return CType(results(0),ConsultarRemitoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReqCliente As Long, ByVal idReqClienteSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean)
            ' Forwards the twelve filter values and flags unchanged, adding Nothing as userState.
            Me.consultarRemitoAsync(authRequest, codRemito, codRemitoSpecified, idReqCliente, idReqClienteSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, cuitEmisor, cuitEmisorSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReqCliente As Long, ByVal idReqClienteSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal userState As Object)
            If (Me.consultarRemitoOperationCompleted Is Nothing) Then
                Me.consultarRemitoOperationCompleted = AddressOf Me.OnconsultarRemitoOperationCompleted
            End If
            ' The filter and flag pairs must stay adjacent and in signature order; moving a flag
            ' would make the serializer decide the wrong element's presence.
            Me.InvokeAsync("consultarRemito", New Object() {authRequest, codRemito, codRemitoSpecified, idReqCliente, idReqClienteSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, cuitEmisor, cuitEmisorSpecified}, Me.consultarRemitoOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarRemitoOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarRemitoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' consultarRemitoCompletedEventArgs wraps the result; its type is shared with
                ' consultarUltimoRemitoEmitido, but the events are separate.
                RaiseEvent consultarRemitoCompleted(Me, New consultarRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarTiposComprobante", RequestElementName:="consultarTiposComprobanteRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposComprobante(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' The only argument is authRequest. The result element codigoDescripcionReturn is also
            ' used by consultarTiposEstado, consultarTiposContingencia, consultarTiposMercaderia,
            ' consultarUnidadesVenta, consultarTiposEmbalaje and consultarAduanas.
            Dim results() As Object = Me.Invoke("consultarTiposComprobante", New Object() {authRequest})
            ' Cast to ConsultarCodigoDescripcionReturnType, the type that
            ' consultarTiposContingencia, consultarTiposMercaderia, consultarUnidadesVenta,
            ' consultarTiposEmbalaje and consultarAduanas also return.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposComprobanteAsync(ByVal authRequest As AuthRequestType)
            ' Passes Nothing as userState.
            Me.consultarTiposComprobanteAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposComprobanteAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarTiposComprobanteOperationCompleted Is Nothing) Then
                Me.consultarTiposComprobanteOperationCompleted = AddressOf Me.OnconsultarTiposComprobanteOperationCompleted
            End If
            ' A one-element array, because authRequest is the only parameter.
            Me.InvokeAsync("consultarTiposComprobante", New Object() {authRequest}, Me.consultarTiposComprobanteOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarTiposComprobanteOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposComprobanteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args expose the same ConsultarCodigoDescripcionReturnType as the
                ' synchronous call.
                RaiseEvent consultarTiposComprobanteCompleted(Me, New consultarTiposComprobanteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarTiposEstado", RequestElementName:="consultarTiposEstadoRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposEstado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionStringReturnType
            ' Same one-argument request shape as consultarTiposComprobante, with the same
            ' codigoDescripcionReturn element name.
            Dim results() As Object = Me.Invoke("consultarTiposEstado", New Object() {authRequest})
            ' Unlike the neighbouring lookups, the result is cast to
            ' ConsultarCodigoDescripcionStringReturnType. Code that handles these results together
            ' cannot treat this one as ConsultarCodigoDescripcionReturnType.
            Return CType(results(0),ConsultarCodigoDescripcionStringReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposEstadoAsync(ByVal authRequest As AuthRequestType)
            ' Overload without userState.
            Me.consultarTiposEstadoAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposEstadoAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarTiposEstadoOperationCompleted Is Nothing) Then
                Me.consultarTiposEstadoOperationCompleted = AddressOf Me.OnconsultarTiposEstadoOperationCompleted
            End If
            ' The call is dispatched under the consultarTiposEstado name; copying a neighbour and
            ' forgetting to change this string would invoke the wrong operation.
            Me.InvokeAsync("consultarTiposEstado", New Object() {authRequest}, Me.consultarTiposEstadoOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarTiposEstadoOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposEstadoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args type differs from the other code lookups to match the String variant of
                ' the result.
                RaiseEvent consultarTiposEstadoCompleted(Me, New consultarTiposEstadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarTiposContingencia", RequestElementName:="consultarTiposContingenciaRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposContingencia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' authRequest alone is sent; the reply is a ConsultarCodigoDescripcionReturnType.
            Dim results() As Object = Me.Invoke("consultarTiposContingencia", New Object() {authRequest})
            ' Same cast and element name as consultarTiposComprobante.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposContingenciaAsync(ByVal authRequest As AuthRequestType)
            Me.consultarTiposContingenciaAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposContingenciaAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarTiposContingenciaOperationCompleted Is Nothing) Then
                Me.consultarTiposContingenciaOperationCompleted = AddressOf Me.OnconsultarTiposContingenciaOperationCompleted
            End If
            ' Reuses the cached delegate set up just above.
            Me.InvokeAsync("consultarTiposContingencia", New Object() {authRequest}, Me.consultarTiposContingenciaOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarTiposContingenciaOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposContingenciaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires consultarTiposContingenciaCompleted even when the call failed; the args
                ' report the failure through Error.
                RaiseEvent consultarTiposContingenciaCompleted(Me, New consultarTiposContingenciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarCodigosDomicilio", RequestElementName:="consultarCodigosDomicilioRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCodigosDomicilio(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitTitularDomicilio As Long) As <System.Xml.Serialization.XmlElementAttribute("consultarCodigosDomicilioReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigosDomicilioReturnType
            ' cuitTitularDomicilio is a Long with no Specified flag, so a value of 0 is still sent
            ' as an element.
            Dim results() As Object = Me.Invoke("consultarCodigosDomicilio", New Object() {authRequest, cuitTitularDomicilio})
            ' Read from consultarCodigosDomicilioReturn as ConsultarCodigosDomicilioReturnType, a
            ' type no other operation here returns.
            Return CType(results(0),ConsultarCodigosDomicilioReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarCodigosDomicilioAsync(ByVal authRequest As AuthRequestType, ByVal cuitTitularDomicilio As Long)
            ' Forwards with Nothing as userState.
            Me.consultarCodigosDomicilioAsync(authRequest, cuitTitularDomicilio, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarCodigosDomicilioAsync(ByVal authRequest As AuthRequestType, ByVal cuitTitularDomicilio As Long, ByVal userState As Object)
            If (Me.consultarCodigosDomicilioOperationCompleted Is Nothing) Then
                Me.consultarCodigosDomicilioOperationCompleted = AddressOf Me.OnconsultarCodigosDomicilioOperationCompleted
            End If
            ' Two values in signature order: authRequest, then the Long.
            Me.InvokeAsync("consultarCodigosDomicilio", New Object() {authRequest, cuitTitularDomicilio}, Me.consultarCodigosDomicilioOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarCodigosDomicilioOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCodigosDomicilioCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the ConsultarCodigosDomicilioReturnType through
                ' consultarCodigosDomicilioCompletedEventArgs.
                RaiseEvent consultarCodigosDomicilioCompleted(Me, New consultarCodigosDomicilioCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarPuntosEmision", RequestElementName:="consultarPuntosEmisionRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarPuntosEmision(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarPuntosEmisionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarPuntosEmisionReturnType
            ' Sends only authRequest; the reply element is consultarPuntosEmisionReturn.
            Dim results() As Object = Me.Invoke("consultarPuntosEmision", New Object() {authRequest})
            ' Cast to ConsultarPuntosEmisionReturnType.
            Return CType(results(0),ConsultarPuntosEmisionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarPuntosEmisionAsync(ByVal authRequest As AuthRequestType)
            Me.consultarPuntosEmisionAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarPuntosEmisionAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarPuntosEmisionOperationCompleted Is Nothing) Then
                Me.consultarPuntosEmisionOperationCompleted = AddressOf Me.OnconsultarPuntosEmisionOperationCompleted
            End If
            ' One-element array matching the single parameter.
            Me.InvokeAsync("consultarPuntosEmision", New Object() {authRequest}, Me.consultarPuntosEmisionOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarPuntosEmisionOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarPuntosEmisionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with the captured userState.
                RaiseEvent consultarPuntosEmisionCompleted(Me, New consultarPuntosEmisionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarTiposMercaderia", RequestElementName:="consultarTiposMercaderiaRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposMercaderia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' One of the code lookups sharing codigoDescripcionReturn and
            ' ConsultarCodigoDescripcionReturnType.
            Dim results() As Object = Me.Invoke("consultarTiposMercaderia", New Object() {authRequest})
            ' A result of another type in slot 0 would throw InvalidCastException here.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposMercaderiaAsync(ByVal authRequest As AuthRequestType)
            Me.consultarTiposMercaderiaAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposMercaderiaAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarTiposMercaderiaOperationCompleted Is Nothing) Then
                Me.consultarTiposMercaderiaOperationCompleted = AddressOf Me.OnconsultarTiposMercaderiaOperationCompleted
            End If
            ' Dispatched under consultarTiposMercaderia.
            Me.InvokeAsync("consultarTiposMercaderia", New Object() {authRequest}, Me.consultarTiposMercaderiaOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarTiposMercaderiaOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposMercaderiaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' consultarTiposMercaderiaCompletedEventArgs carries the deserialized lookup
                ' result.
                RaiseEvent consultarTiposMercaderiaCompleted(Me, New consultarTiposMercaderiaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarUnidadesVenta", RequestElementName:="consultarUnidadesVentaRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarUnidadesVenta(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' Same request and response shape as consultarTiposMercaderia under its own SOAP
            ' action.
            Dim results() As Object = Me.Invoke("consultarUnidadesVenta", New Object() {authRequest})
            ' Same cast as the other code lookups.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarUnidadesVentaAsync(ByVal authRequest As AuthRequestType)
            Me.consultarUnidadesVentaAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarUnidadesVentaAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarUnidadesVentaOperationCompleted Is Nothing) Then
                Me.consultarUnidadesVentaOperationCompleted = AddressOf Me.OnconsultarUnidadesVentaOperationCompleted
            End If
            ' The async path uses the same parameter mapping as the synchronous call.
            Me.InvokeAsync("consultarUnidadesVenta", New Object() {authRequest}, Me.consultarUnidadesVentaOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarUnidadesVentaOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarUnidadesVentaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event fires once per completed consultarUnidadesVenta call.
                RaiseEvent consultarUnidadesVentaCompleted(Me, New consultarUnidadesVentaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarTiposEmbalaje", RequestElementName:="consultarTiposEmbalajeRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposEmbalaje(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' authRequest only; the result comes back in codigoDescripcionReturn.
            Dim results() As Object = Me.Invoke("consultarTiposEmbalaje", New Object() {authRequest})
            ' Cast matches the other ConsultarCodigoDescripcionReturnType lookups.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposEmbalajeAsync(ByVal authRequest As AuthRequestType)
            Me.consultarTiposEmbalajeAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposEmbalajeAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarTiposEmbalajeOperationCompleted Is Nothing) Then
                Me.consultarTiposEmbalajeOperationCompleted = AddressOf Me.OnconsultarTiposEmbalajeOperationCompleted
            End If
            ' Dispatched under consultarTiposEmbalaje with the cached callback.
            Me.InvokeAsync("consultarTiposEmbalaje", New Object() {authRequest}, Me.consultarTiposEmbalajeOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarTiposEmbalajeOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposEmbalajeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args wrap Results, Error, Cancelled and UserState unchanged.
                RaiseEvent consultarTiposEmbalajeCompleted(Me, New consultarTiposEmbalajeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarRemitosEmisor", RequestElementName:="consultarRemitosEmisorRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemitosEmisor(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rangoFecha As RangoFechasType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ptoEmision As Integer, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal tipoComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estado As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroPagina As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal nroPaginaSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitosReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitosReturnType
            ' Eight values in the order authRequest, rangoFecha, ptoEmision, tipoComprobante with
            ' its flag, estado, nroPagina with its flag. ptoEmision has no flag, so it is sent
            ' even at 0. estado is a String and is left out when Nothing. tipoComprobante and
            ' nroPagina appear only when their flags are True.
            Dim results() As Object = Me.Invoke("consultarRemitosEmisor", New Object() {authRequest, rangoFecha, ptoEmision, tipoComprobante, tipoComprobanteSpecified, estado, nroPagina, nroPaginaSpecified})
            ' ConsultarRemitosReturnType from consultarRemitosReturn, the same type and element as
            ' consultarRemitosAutorizador and consultarRemitosReceptor.
            Return CType(results(0),ConsultarRemitosReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarRemitosEmisorAsync(ByVal authRequest As AuthRequestType, ByVal rangoFecha As RangoFechasType, ByVal ptoEmision As Integer, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal estado As String, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean)
            ' Forwards the seven arguments with Nothing as userState.
            Me.consultarRemitosEmisorAsync(authRequest, rangoFecha, ptoEmision, tipoComprobante, tipoComprobanteSpecified, estado, nroPagina, nroPaginaSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarRemitosEmisorAsync(ByVal authRequest As AuthRequestType, ByVal rangoFecha As RangoFechasType, ByVal ptoEmision As Integer, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal estado As String, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean, ByVal userState As Object)
            If (Me.consultarRemitosEmisorOperationCompleted Is Nothing) Then
                Me.consultarRemitosEmisorOperationCompleted = AddressOf Me.OnconsultarRemitosEmisorOperationCompleted
            End If
            ' The flag values follow their partners; passing nroPaginaSpecified False omits the
            ' nroPagina element, whatever the Short holds.
            Me.InvokeAsync("consultarRemitosEmisor", New Object() {authRequest, rangoFecha, ptoEmision, tipoComprobante, tipoComprobanteSpecified, estado, nroPagina, nroPaginaSpecified}, Me.consultarRemitosEmisorOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarRemitosEmisorOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarRemitosEmisorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarRemitosEmisorCompleted only, even though the result type is
                ' shared with two other operations.
                RaiseEvent consultarRemitosEmisorCompleted(Me, New consultarRemitosEmisorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarRemitosAutorizador", RequestElementName:="consultarRemitosAutorizadorRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemitosAutorizador(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rolAutorizador As RolAutorizadorSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estadoAutorizacion As EstadoAutorizacionSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rangoFecha As RangoFechasType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitEmisorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroPagina As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal nroPaginaSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitosReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitosReturnType
            ' Order: authRequest, rolAutorizador, estadoAutorizacion, rangoFecha, cuitEmisor with
            ' its flag, nroPagina with its flag. rolAutorizador and estadoAutorizacion have no
            ' Specified flags. cuitEmisor is sent only when cuitEmisorSpecified is True.
            Dim results() As Object = Me.Invoke("consultarRemitosAutorizador", New Object() {authRequest, rolAutorizador, estadoAutorizacion, rangoFecha, cuitEmisor, cuitEmisorSpecified, nroPagina, nroPaginaSpecified})
            ' Read from consultarRemitosReturn, the same element the emisor query uses.
            Return CType(results(0),ConsultarRemitosReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarRemitosAutorizadorAsync(ByVal authRequest As AuthRequestType, ByVal rolAutorizador As RolAutorizadorSimpleType, ByVal estadoAutorizacion As EstadoAutorizacionSimpleType, ByVal rangoFecha As RangoFechasType, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean)
            ' Overload without userState.
            Me.consultarRemitosAutorizadorAsync(authRequest, rolAutorizador, estadoAutorizacion, rangoFecha, cuitEmisor, cuitEmisorSpecified, nroPagina, nroPaginaSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarRemitosAutorizadorAsync(ByVal authRequest As AuthRequestType, ByVal rolAutorizador As RolAutorizadorSimpleType, ByVal estadoAutorizacion As EstadoAutorizacionSimpleType, ByVal rangoFecha As RangoFechasType, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean, ByVal userState As Object)
            If (Me.consultarRemitosAutorizadorOperationCompleted Is Nothing) Then
                Me.consultarRemitosAutorizadorOperationCompleted = AddressOf Me.OnconsultarRemitosAutorizadorOperationCompleted
            End If
            ' rangoFecha sits fourth here, before cuitEmisor, whereas consultarRemitosReceptor
            ' places it after cuitEmisor; each array must follow its own method's signature.
            Me.InvokeAsync("consultarRemitosAutorizador", New Object() {authRequest, rolAutorizador, estadoAutorizacion, rangoFecha, cuitEmisor, cuitEmisorSpecified, nroPagina, nroPaginaSpecified}, Me.consultarRemitosAutorizadorOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarRemitosAutorizadorOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarRemitosAutorizadorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' consultarRemitosAutorizadorCompletedEventArgs carries the
                ' ConsultarRemitosReturnType.
                RaiseEvent consultarRemitosAutorizadorCompleted(Me, New consultarRemitosAutorizadorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarRemitosReceptor", RequestElementName:="consultarRemitosReceptorRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemitosReceptor(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estadoRecepcion As EstadoRecepcionSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitEmisorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rangoFecha As RangoFechasType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroPagina As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal nroPaginaSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitosReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitosReturnType
            ' Seven values: authRequest, estadoRecepcion, cuitEmisor with its flag, rangoFecha,
            ' nroPagina with its flag. Example: cuitEmisorSpecified False and nroPaginaSpecified
            ' True send estadoRecepcion, rangoFecha and nroPagina but no cuitEmisor.
            Dim results() As Object = Me.Invoke("consultarRemitosReceptor", New Object() {authRequest, estadoRecepcion, cuitEmisor, cuitEmisorSpecified, rangoFecha, nroPagina, nroPaginaSpecified})
            ' Same result type and element as the other two consultarRemitos* queries.
            Return CType(results(0),ConsultarRemitosReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarRemitosReceptorAsync(ByVal authRequest As AuthRequestType, ByVal estadoRecepcion As EstadoRecepcionSimpleType, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal rangoFecha As RangoFechasType, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean)
            ' Forwards with Nothing as userState.
            Me.consultarRemitosReceptorAsync(authRequest, estadoRecepcion, cuitEmisor, cuitEmisorSpecified, rangoFecha, nroPagina, nroPaginaSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarRemitosReceptorAsync(ByVal authRequest As AuthRequestType, ByVal estadoRecepcion As EstadoRecepcionSimpleType, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal rangoFecha As RangoFechasType, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean, ByVal userState As Object)
            If (Me.consultarRemitosReceptorOperationCompleted Is Nothing) Then
                Me.consultarRemitosReceptorOperationCompleted = AddressOf Me.OnconsultarRemitosReceptorOperationCompleted
            End If
            ' The order estadoRecepcion, cuitEmisor, flag, rangoFecha must stay as in the
            ' signature.
            Me.InvokeAsync("consultarRemitosReceptor", New Object() {authRequest, estadoRecepcion, cuitEmisor, cuitEmisorSpecified, rangoFecha, nroPagina, nroPaginaSpecified}, Me.consultarRemitosReceptorOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarRemitosReceptorOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarRemitosReceptorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The completion for this query is delivered only to
                ' consultarRemitosReceptorCompleted handlers.
                RaiseEvent consultarRemitosReceptorCompleted(Me, New consultarRemitosReceptorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarEstadosRemito", RequestElementName:="consultarEstadosRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarEstadosRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal codRemitoSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReqCliente As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal idReqClienteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal tipoComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal puntoEmision As Integer, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal puntoEmisionSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroComprobante As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal nroComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitEmisorSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("estadosRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarEstadosRemitoReturnType
            ' Takes the same thirteen filter and flag values as consultarRemito, with the same
            ' omission rule for filters whose flag is False. The reply is read from
            ' estadosRemitoReturn.
            Dim results() As Object = Me.Invoke("consultarEstadosRemito", New Object() {authRequest, codRemito, codRemitoSpecified, idReqCliente, idReqClienteSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, cuitEmisor, cuitEmisorSpecified})
            ' Cast to ConsultarEstadosRemitoReturnType, a type no other operation here returns.
            Return CType(results(0),ConsultarEstadosRemitoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarEstadosRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReqCliente As Long, ByVal idReqClienteSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean)
            ' Forwards all filter arguments and a Nothing userState.
            Me.consultarEstadosRemitoAsync(authRequest, codRemito, codRemitoSpecified, idReqCliente, idReqClienteSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, cuitEmisor, cuitEmisorSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarEstadosRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReqCliente As Long, ByVal idReqClienteSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal userState As Object)
            If (Me.consultarEstadosRemitoOperationCompleted Is Nothing) Then
                Me.consultarEstadosRemitoOperationCompleted = AddressOf Me.OnconsultarEstadosRemitoOperationCompleted
            End If
            ' Thirteen values in signature order; the pairs must stay aligned with their flags.
            Me.InvokeAsync("consultarEstadosRemito", New Object() {authRequest, codRemito, codRemitoSpecified, idReqCliente, idReqClienteSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, cuitEmisor, cuitEmisorSpecified}, Me.consultarEstadosRemitoOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarEstadosRemitoOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarEstadosRemitoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get the ConsultarEstadosRemitoReturnType through
                ' consultarEstadosRemitoCompletedEventArgs.
                RaiseEvent consultarEstadosRemitoCompleted(Me, New consultarEstadosRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/registrarReingreso", RequestElementName:="registrarReingresoRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function registrarReingreso(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReqCliente As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long) As <System.Xml.Serialization.XmlElementAttribute("operacionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> OperacionReturnType
            ' idReqCliente comes before codRemito here, the reverse of the order in
            ' autorizarRemito or anularRemito. Both are Longs, so swapping them in the array would
            ' compile and send the wrong values without any error.
            Dim results() As Object = Me.Invoke("registrarReingreso", New Object() {authRequest, idReqCliente, codRemito})
            ' Read from operacionReturn as OperacionReturnType.
            Return CType(results(0),OperacionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub registrarReingresoAsync(ByVal authRequest As AuthRequestType, ByVal idReqCliente As Long, ByVal codRemito As Long)
            ' Overload without userState.
            Me.registrarReingresoAsync(authRequest, idReqCliente, codRemito, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub registrarReingresoAsync(ByVal authRequest As AuthRequestType, ByVal idReqCliente As Long, ByVal codRemito As Long, ByVal userState As Object)
            If (Me.registrarReingresoOperationCompleted Is Nothing) Then
                Me.registrarReingresoOperationCompleted = AddressOf Me.OnregistrarReingresoOperationCompleted
            End If
            ' Keeps idReqCliente first, matching the synchronous signature.
            Me.InvokeAsync("registrarReingreso", New Object() {authRequest, idReqCliente, codRemito}, Me.registrarReingresoOperationCompleted, userState)
        End Sub
        
        Private Sub OnregistrarReingresoOperationCompleted(ByVal arg As Object)
            If (Not (Me.registrarReingresoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' registrarReingresoCompletedEventArgs exposes the OperacionReturnType.
                RaiseEvent registrarReingresoCompleted(Me, New registrarReingresoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/registrarRedestino", RequestElementName:="registrarRedestinoRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function registrarRedestino(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReqCliente As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitReceptor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoDomReceptor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codDomReceptor As Integer, <System.Xml.Serialization.XmlArrayItemAttribute("recepcionMercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
                System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal arrayRedestinoMercaderia() As MercaderiaKgType) As <System.Xml.Serialization.XmlElementAttribute("registrarRedestinoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RemitoReturnType
            ' Seven values: authRequest, idReqCliente, codRemito, cuitReceptor, tipoDomReceptor,
            ' codDomReceptor, arrayRedestinoMercaderia. tipoDomReceptor is a Long and
            ' codDomReceptor an Integer. The array's wrapper element takes the parameter name
            ' arrayRedestinoMercaderia, while its items are written as recepcionMercaderia
            ' elements.
            Dim results() As Object = Me.Invoke("registrarRedestino", New Object() {authRequest, idReqCliente, codRemito, cuitReceptor, tipoDomReceptor, codDomReceptor, arrayRedestinoMercaderia})
            ' Read as RemitoReturnType from registrarRedestinoReturn, the same type generarRemito
            ' and emitirRemito return.
            Return CType(results(0),RemitoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub registrarRedestinoAsync(ByVal authRequest As AuthRequestType, ByVal idReqCliente As Long, ByVal codRemito As Long, ByVal cuitReceptor As Long, ByVal tipoDomReceptor As Long, ByVal codDomReceptor As Integer, ByVal arrayRedestinoMercaderia() As MercaderiaKgType)
            ' Forwards the seven values with Nothing as userState.
            Me.registrarRedestinoAsync(authRequest, idReqCliente, codRemito, cuitReceptor, tipoDomReceptor, codDomReceptor, arrayRedestinoMercaderia, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub registrarRedestinoAsync(ByVal authRequest As AuthRequestType, ByVal idReqCliente As Long, ByVal codRemito As Long, ByVal cuitReceptor As Long, ByVal tipoDomReceptor As Long, ByVal codDomReceptor As Integer, ByVal arrayRedestinoMercaderia() As MercaderiaKgType, ByVal userState As Object)
            If (Me.registrarRedestinoOperationCompleted Is Nothing) Then
                Me.registrarRedestinoOperationCompleted = AddressOf Me.OnregistrarRedestinoOperationCompleted
            End If
            ' Four adjacent Long or Integer values are positional here; reordering them would
            ' still serialize and send wrong data.
            Me.InvokeAsync("registrarRedestino", New Object() {authRequest, idReqCliente, codRemito, cuitReceptor, tipoDomReceptor, codDomReceptor, arrayRedestinoMercaderia}, Me.registrarRedestinoOperationCompleted, userState)
        End Sub
        
        Private Sub OnregistrarRedestinoOperationCompleted(ByVal arg As Object)
            If (Not (Me.registrarRedestinoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args carry a RemitoReturnType, unlike the other registrar* operations, whose
                ' args carry OperacionReturnType.
                RaiseEvent registrarRedestinoCompleted(Me, New registrarRedestinoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarPaises", RequestElementName:="consultarPaisesRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarPaises(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarCodigosPaisReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarPaisesReturnType
            ' authRequest only; the reply element is consultarCodigosPaisReturn, which differs
            ' from the operation name.
            Dim results() As Object = Me.Invoke("consultarPaises", New Object() {authRequest})
            ' Cast to ConsultarPaisesReturnType.
            Return CType(results(0),ConsultarPaisesReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarPaisesAsync(ByVal authRequest As AuthRequestType)
            Me.consultarPaisesAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarPaisesAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarPaisesOperationCompleted Is Nothing) Then
                Me.consultarPaisesOperationCompleted = AddressOf Me.OnconsultarPaisesOperationCompleted
            End If
            ' Dispatched under consultarPaises.
            Me.InvokeAsync("consultarPaises", New Object() {authRequest}, Me.consultarPaisesOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarPaisesOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarPaisesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' consultarPaisesCompletedEventArgs wraps the result.
                RaiseEvent consultarPaisesCompleted(Me, New consultarPaisesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarAduanas", RequestElementName:="consultarAduanasRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarAduanas(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal token As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal sign As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitRepresentada As Long) As <System.Xml.Serialization.XmlElementAttribute("codigoDescripcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigoDescripcionReturnType
            ' Unlike the other operations, this one does not take an AuthRequestType; token, sign
            ' and cuitRepresentada go as three top-level elements. A Nothing token or sign
            ' produces no element.
            Dim results() As Object = Me.Invoke("consultarAduanas", New Object() {token, sign, cuitRepresentada})
            ' Returns ConsultarCodigoDescripcionReturnType under codigoDescripcionReturn, like the
            ' code lookups.
            Return CType(results(0),ConsultarCodigoDescripcionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarAduanasAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long)
            ' Overload without userState; note the different first parameters compared with the
            ' other async methods.
            Me.consultarAduanasAsync(token, sign, cuitRepresentada, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarAduanasAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal userState As Object)
            If (Me.consultarAduanasOperationCompleted Is Nothing) Then
                Me.consultarAduanasOperationCompleted = AddressOf Me.OnconsultarAduanasOperationCompleted
            End If
            ' token, sign, cuitRepresentada in signature order.
            Me.InvokeAsync("consultarAduanas", New Object() {token, sign, cuitRepresentada}, Me.consultarAduanasOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarAduanasOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarAduanasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the captured context with the usual four values.
                RaiseEvent consultarAduanasCompleted(Me, New consultarAduanasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarProvincias", RequestElementName:="consultarProvinciasRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarProvincias(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarProvinciasReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarProvinciasReturnType
            ' authRequest only; the reply element is consultarProvinciasReturn.
            Dim results() As Object = Me.Invoke("consultarProvincias", New Object() {authRequest})
            ' Cast to ConsultarProvinciasReturnType.
            Return CType(results(0),ConsultarProvinciasReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarProvinciasAsync(ByVal authRequest As AuthRequestType)
            Me.consultarProvinciasAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarProvinciasAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            If (Me.consultarProvinciasOperationCompleted Is Nothing) Then
                Me.consultarProvinciasOperationCompleted = AddressOf Me.OnconsultarProvinciasOperationCompleted
            End If
            ' One-element array for the single parameter.
            Me.InvokeAsync("consultarProvincias", New Object() {authRequest}, Me.consultarProvinciasOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarProvinciasOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarProvinciasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' consultarProvinciasCompletedEventArgs wraps the result.
                RaiseEvent consultarProvinciasCompleted(Me, New consultarProvinciasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/registrarExportacion", RequestElementName:="registrarExportacionRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function registrarExportacion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fecha As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal aceptado As SiNoSimpleType, <System.Xml.Serialization.XmlArrayItemAttribute("recepcionMercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
                System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal arrayRecepcionMercaderia() As MercaderiaKgType) As <System.Xml.Serialization.XmlElementAttribute("operacionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> OperacionReturnType
            ' Same parameters, types and serialization rules as registrarRecepcion: fecha is
            ' written as a date without time, and the array items are named recepcionMercaderia.
            ' Only the SOAP action and the request element differ.
            Dim results() As Object = Me.Invoke("registrarExportacion", New Object() {authRequest, codRemito, fecha, aceptado, arrayRecepcionMercaderia})
            ' Read from operacionReturn as OperacionReturnType.
            Return CType(results(0),OperacionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub registrarExportacionAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal fecha As Date, ByVal aceptado As SiNoSimpleType, ByVal arrayRecepcionMercaderia() As MercaderiaKgType)
            ' Forwards with Nothing as userState.
            Me.registrarExportacionAsync(authRequest, codRemito, fecha, aceptado, arrayRecepcionMercaderia, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub registrarExportacionAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal fecha As Date, ByVal aceptado As SiNoSimpleType, ByVal arrayRecepcionMercaderia() As MercaderiaKgType, ByVal userState As Object)
            If (Me.registrarExportacionOperationCompleted Is Nothing) Then
                Me.registrarExportacionOperationCompleted = AddressOf Me.OnregistrarExportacionOperationCompleted
            End If
            ' The five values keep the same order as registrarRecepcionAsync.
            Me.InvokeAsync("registrarExportacion", New Object() {authRequest, codRemito, fecha, aceptado, arrayRecepcionMercaderia}, Me.registrarExportacionOperationCompleted, userState)
        End Sub
        
        Private Sub OnregistrarExportacionOperationCompleted(ByVal arg As Object)
            If (Not (Me.registrarExportacionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' registrarExportacionCompletedEventArgs carries the OperacionReturnType.
                RaiseEvent registrarExportacionCompleted(Me, New registrarExportacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremharina/RemHarinaService/consultarReceptoresValidos", RequestElementName:="consultarReceptoresValidosRequest", RequestNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", ResponseNamespace:="http://ar.gob.afip.wsremharina/RemHarinaService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarReceptoresValidos(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlArrayItemAttribute("receptores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
                System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal arrayReceptores() As ReceptoresType) As <System.Xml.Serialization.XmlElementAttribute("consultarReceptoresValidosReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarReceptoresValidosReturnType
            ' arrayReceptores is written as a wrapper element of that name with one receptores
            ' child per ReceptoresType. A Nothing array yields no wrapper, and Nothing entries add
            ' no child.
            Dim results() As Object = Me.Invoke("consultarReceptoresValidos", New Object() {authRequest, arrayReceptores})
            ' Cast to consultarReceptoresValidosReturnType, read from
            ' consultarReceptoresValidosReturn.
            Return CType(results(0),consultarReceptoresValidosReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarReceptoresValidosAsync(ByVal authRequest As AuthRequestType, ByVal arrayReceptores() As ReceptoresType)
            ' Overload without userState.
            Me.consultarReceptoresValidosAsync(authRequest, arrayReceptores, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarReceptoresValidosAsync(ByVal authRequest As AuthRequestType, ByVal arrayReceptores() As ReceptoresType, ByVal userState As Object)
            If (Me.consultarReceptoresValidosOperationCompleted Is Nothing) Then
                Me.consultarReceptoresValidosOperationCompleted = AddressOf Me.OnconsultarReceptoresValidosOperationCompleted
            End If
            ' Two values: authRequest and the array, read when the request is serialized.
            Me.InvokeAsync("consultarReceptoresValidos", New Object() {authRequest, arrayReceptores}, Me.consultarReceptoresValidosOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarReceptoresValidosOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarReceptoresValidosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The last per-operation completion handler; it raises
                ' consultarReceptoresValidosCompleted with the four base values.
                RaiseEvent consultarReceptoresValidosCompleted(Me, New consultarReceptoresValidosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base class, which cancels the pending call started with this
            ' userState object; that call's Completed event then reports Cancelled as True.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL points at localhost on a port of 1024 or above. The constructor
        ''' and the Url setter use the result to manage default credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL returns False before any Uri parsing is tried.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed string,
            ' and the exception propagates to the constructor or Url setter that called this
            ' method.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every other absolute URL counts as non-local, so credentials set by the constructor
            ' are dropped when the Url setter moves to it.
            Return false
        End Function
    End Class
    
End Namespace
