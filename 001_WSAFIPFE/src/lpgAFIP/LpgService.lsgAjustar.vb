' Exposes operations of a remote SOAP service as methods on this client proxy. Most operations
' come as a blocking call to Invoke, whose first result is cast to the reply type, plus
' event-based forms built on InvokeAsync. Each asynchronous form lazily creates and caches a
' callback for its operation. When the base class calls that callback, it repackages the
' InvokeCompletedEventArgs into a typed argument object and raises the operation's completed
' event, but only if a handler is attached. Argument arrays must follow the declared parameter
' order, because the base class maps them by position onto the wrapped request element.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lpgAFIP
    
    Partial Public Class LpgService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub lsgConsultarUltimoNroOrdenAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long, ByVal userState As Object)
            ' The callback field starts as Nothing and is filled on the first asynchronous call,
            ' so later calls reuse one delegate instead of allocating a new one per request.
            If (Me.lsgConsultarUltimoNroOrdenOperationCompleted Is Nothing) Then
                ' The SendOrPostCallback points at the private completion handler below, which the
                ' base class calls once the response, a failure or a cancellation is known.
                Me.lsgConsultarUltimoNroOrdenOperationCompleted = AddressOf Me.OnlsgConsultarUltimoNroOrdenOperationCompleted
            End If
            ' Values go in the operation's parameter order, auth first and then ptoEmision,
            ' because the base class serializes them by position; swapping them would put each
            ' value into the other's element. userState comes back untouched in the completion
            ' arguments, so callers can tell overlapping requests apart.
            Me.InvokeAsync("lsgConsultarUltimoNroOrden", New Object() {auth, ptoEmision}, Me.lsgConsultarUltimoNroOrdenOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class posts this callback through the AsyncOperation it captured when
        ''' InvokeAsync was called, so it runs on that caller's synchronization context, such as a
        ''' UI thread, and event handlers need not marshal back themselves.
        ''' </summary>
        Private Sub OnlsgConsultarUltimoNroOrdenOperationCompleted(ByVal arg As Object)
            ' lsgConsultarUltimoNroOrdenCompletedEvent is the hidden backing delegate Visual Basic
            ' creates for the event; testing it for Nothing skips building the argument object
            ' when no handler is attached, in which case the outcome, including any error, is
            ' dropped silently.
            If (Not (Me.lsgConsultarUltimoNroOrdenCompletedEvent) Is Nothing) Then
                ' The base class hands InvokeCompletedEventArgs to completion callbacks; the cast
                ' would throw if some other argument type reached this method.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values are forwarded unchanged: Results holds the deserialized reply
                ' parts, Error carries any exception raised by the call, Cancelled reports whether
                ' it was cancelled, and UserState is the token the caller supplied.
                RaiseEvent lsgConsultarUltimoNroOrdenCompleted(Me, New lsgConsultarUltimoNroOrdenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lsgAnular", RequestElementName:="lsgAnularReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="lsgAnularResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lsgAnular(<System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coe As Long, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal pdf As LpgSiNoType, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal pdfSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("anulacionReturn", [Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgAnulacionReturnType
            ' Invoke blocks until the reply arrives, writing the values as children of an
            ' lsgAnularReq element. pdfSpecified is marked XmlIgnore, so it is never written
            ' itself but tells the serializer whether to write pdf. For example, lsgAnular(auth,
            ' 12345, pdf, False) sends auth and coe 12345 with no pdf element at all. A SOAP fault
            ' from the service surfaces here as a SoapException.
            Dim results() As Object = Me.Invoke("lsgAnular", New Object() {auth, coe, pdf, pdfSpecified})
            ' The first array entry is the value read from the anulacionReturn element inside the
            ' reply wrapper; if that element is absent the cast yields Nothing, so callers should
            ' check before using it.
            Return CType(results(0),LpgAnulacionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub lsgAnularAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal pdf As LpgSiNoType, ByVal pdfSpecified As Boolean)
            ' Delegates to the full overload with a Nothing userState, so the completed handler
            ' receives no token to identify this particular request.
            Me.lsgAnularAsync(auth, coe, pdf, pdfSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub lsgAnularAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal pdf As LpgSiNoType, ByVal pdfSpecified As Boolean, ByVal userState As Object)
            ' Each operation keeps its own callback field, so creating this one does not affect
            ' the delegates of the other operations.
            If (Me.lsgAnularOperationCompleted Is Nothing) Then
                ' Bound to OnlsgAnularOperationCompleted, which is what turns the raw completion
                ' into the typed lsgAnularCompleted event.
                Me.lsgAnularOperationCompleted = AddressOf Me.OnlsgAnularOperationCompleted
            End If
            ' The array carries the same four values as the blocking call, pdfSpecified included;
            ' it must stay in the array because the serializer expects it among the request
            ' members even though it is never written as an element.
            Me.InvokeAsync("lsgAnular", New Object() {auth, coe, pdf, pdfSpecified}, Me.lsgAnularOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished lsgAnular request, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnlsgAnularOperationCompleted(ByVal arg As Object)
            ' With no subscriber to lsgAnularCompleted, nothing is raised and the reply is
            ' discarded.
            If (Not (Me.lsgAnularCompletedEvent) Is Nothing) Then
                ' Cast of the base-class completion object; it supplies the results, error,
                ' cancellation flag and user state used below.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed argument object receives the whole Results array rather than its first
                ' element alone.
                RaiseEvent lsgAnularCompleted(Me, New lsgAnularCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lsgAjustarXCoe", RequestElementName:="lsgAjustarXCoeReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="lsgAjustarXCoeResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lsgAjustarXCoe(<System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coe As Long, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ptoEmision As Long, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroOrden As Long, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codLocalidad As Long, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codProvincia As Short, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ajusteCredito As LsgAjusteBaseReqType, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ajusteDebito As LsgAjusteBaseReqType, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal fusion As LsgFusionType) As <System.Xml.Serialization.XmlElementAttribute("oReturn", [Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LsgAjustarXCoeContratoReturnType
            ' Nine values are sent in parameter order, ending with the two adjustment objects and
            ' fusion. A reference argument left as Nothing is omitted from the request rather than
            ' sent as an empty element, so a caller can pass only the credit side, only the debit
            ' side, or both.
            Dim results() As Object = Me.Invoke("lsgAjustarXCoe", New Object() {auth, coe, ptoEmision, nroOrden, codLocalidad, codProvincia, ajusteCredito, ajusteDebito, fusion})
            ' The reply is read from the oReturn element; lsgAjustarXContrato returns the same
            ' type, so both adjustment paths can share the code that reads the reply.
            Return CType(results(0),LsgAjustarXCoeContratoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub lsgAjustarXCoeAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal ptoEmision As Long, ByVal nroOrden As Long, ByVal codLocalidad As Long, ByVal codProvincia As Short, ByVal ajusteCredito As LsgAjusteBaseReqType, ByVal ajusteDebito As LsgAjusteBaseReqType, ByVal fusion As LsgFusionType)
            ' Forwards every value unchanged and passes Nothing as the userState token.
            Me.lsgAjustarXCoeAsync(auth, coe, ptoEmision, nroOrden, codLocalidad, codProvincia, ajusteCredito, ajusteDebito, fusion, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub lsgAjustarXCoeAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal ptoEmision As Long, ByVal nroOrden As Long, ByVal codLocalidad As Long, ByVal codProvincia As Short, ByVal ajusteCredito As LsgAjusteBaseReqType, ByVal ajusteDebito As LsgAjusteBaseReqType, ByVal fusion As LsgFusionType, ByVal userState As Object)
            ' Lazy creation of the callback for this operation, reused by every later
            ' lsgAjustarXCoeAsync call on the same proxy instance.
            If (Me.lsgAjustarXCoeOperationCompleted Is Nothing) Then
                ' Points the callback at OnlsgAjustarXCoeOperationCompleted below.
                Me.lsgAjustarXCoeOperationCompleted = AddressOf Me.OnlsgAjustarXCoeOperationCompleted
            End If
            ' The array must match the blocking call's order exactly, with coe, ptoEmision and
            ' nroOrden before the location codes and the three complex objects last.
            Me.InvokeAsync("lsgAjustarXCoe", New Object() {auth, coe, ptoEmision, nroOrden, codLocalidad, codProvincia, ajusteCredito, ajusteDebito, fusion}, Me.lsgAjustarXCoeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for lsgAjustarXCoe, called by the base class through the cached
        ''' callback.
        ''' </summary>
        Private Sub OnlsgAjustarXCoeOperationCompleted(ByVal arg As Object)
            ' Skips all work when lsgAjustarXCoeCompleted has no handlers.
            If (Not (Me.lsgAjustarXCoeCompletedEvent) Is Nothing) Then
                ' Unpacks the base-class completion data for the typed event.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises lsgAjustarXCoeCompleted with this proxy as sender, so handlers can reach
                ' the proxy that issued the request.
                RaiseEvent lsgAjustarXCoeCompleted(Me, New lsgAjustarXCoeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lsgAjustarXContrato", RequestElementName:="lsgAjustarXContratoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="lsgAjustarXContratoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lsgAjustarXContrato(<System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")> ByVal nroContrato As String, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ptoEmision As Long, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroOrden As Long, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codLocalidad As Long, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codProvincia As Short, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitComprador As Long, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitVendedor As Long, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitCorredor As Long, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitCorredorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codGrano As Long, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ajusteCredito As LsgAjusteBaseReqType, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ajusteDebito As LsgAjusteBaseReqType) As <System.Xml.Serialization.XmlElementAttribute("oReturn", [Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LsgAjustarXCoeContratoReturnType
            ' Thirteen values are sent. nroContrato is a String typed as xs:integer, which lets a
            ' contract number be carried as text without the Long range limit.
            ' cuitCorredorSpecified works like pdfSpecified in lsgAnular: False omits
            ' cuitCorredor, so cuitCorredor 0 with the flag False sends no element rather than a
            ' zero.
            Dim results() As Object = Me.Invoke("lsgAjustarXContrato", New Object() {auth, nroContrato, ptoEmision, nroOrden, codLocalidad, codProvincia, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano, ajusteCredito, ajusteDebito})
            ' Same reply type and element as lsgAjustarXCoe, read from oReturn.
            Return CType(results(0),LsgAjustarXCoeContratoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub lsgAjustarXContratoAsync(ByVal auth As LpgAuthType, ByVal nroContrato As String, ByVal ptoEmision As Long, ByVal nroOrden As Long, ByVal codLocalidad As Long, ByVal codProvincia As Short, ByVal cuitComprador As Long, ByVal cuitVendedor As Long, ByVal cuitCorredor As Long, ByVal cuitCorredorSpecified As Boolean, ByVal codGrano As Long, ByVal ajusteCredito As LsgAjusteBaseReqType, ByVal ajusteDebito As LsgAjusteBaseReqType)
            ' Stateless overload; it keeps cuitCorredorSpecified in its place between cuitCorredor
            ' and codGrano.
            Me.lsgAjustarXContratoAsync(auth, nroContrato, ptoEmision, nroOrden, codLocalidad, codProvincia, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano, ajusteCredito, ajusteDebito, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub lsgAjustarXContratoAsync(ByVal auth As LpgAuthType, ByVal nroContrato As String, ByVal ptoEmision As Long, ByVal nroOrden As Long, ByVal codLocalidad As Long, ByVal codProvincia As Short, ByVal cuitComprador As Long, ByVal cuitVendedor As Long, ByVal cuitCorredor As Long, ByVal cuitCorredorSpecified As Boolean, ByVal codGrano As Long, ByVal ajusteCredito As LsgAjusteBaseReqType, ByVal ajusteDebito As LsgAjusteBaseReqType, ByVal userState As Object)
            ' Per-operation callback creation, as for the other asynchronous forms.
            If (Me.lsgAjustarXContratoOperationCompleted Is Nothing) Then
                ' Binds OnlsgAjustarXContratoOperationCompleted as the completion target.
                Me.lsgAjustarXContratoOperationCompleted = AddressOf Me.OnlsgAjustarXContratoOperationCompleted
            End If
            ' Thirteen values in the same order as the blocking call; inserting or dropping one
            ' would shift every later value into the wrong element.
            Me.InvokeAsync("lsgAjustarXContrato", New Object() {auth, nroContrato, ptoEmision, nroOrden, codLocalidad, codProvincia, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano, ajusteCredito, ajusteDebito}, Me.lsgAjustarXContratoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for lsgAjustarXContrato requests.
        ''' </summary>
        Private Sub OnlsgAjustarXContratoOperationCompleted(ByVal arg As Object)
            ' No handler attached means no event and no argument object.
            If (Not (Me.lsgAjustarXContratoCompletedEvent) Is Nothing) Then
                ' Cast of the completion data supplied by the base class.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards results, error, cancellation flag and user state into the typed event.
                RaiseEvent lsgAjustarXContratoCompleted(Me, New lsgAjustarXContratoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lsgAsociarAContrato", RequestElementName:="lsgAsociarAContratoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="lsgAsociarAContratoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lsgAsociarAContrato(<System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coe As Long, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")> ByVal nroContrato As String, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitComprador As Long, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitVendedor As Long, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitCorredor As Long, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitCorredorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codGrano As Long) As <System.Xml.Serialization.XmlElementAttribute("oReturn", [Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LsgConsultaReturnType
            ' Eight values are sent. Unlike lsgAjustarXContrato, coe comes before nroContrato
            ' here, so arrays cannot be copied between the two operations. The reply is read from
            ' oReturn as an LsgConsultaReturnType.
            Dim results() As Object = Me.Invoke("lsgAsociarAContrato", New Object() {auth, coe, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano})
            ' Casts the first reply part; this yields Nothing if the reply wrapper carried no
            ' oReturn element.
            Return CType(results(0),LsgConsultaReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub lsgAsociarAContratoAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal nroContrato As String, ByVal cuitComprador As Long, ByVal cuitVendedor As Long, ByVal cuitCorredor As Long, ByVal cuitCorredorSpecified As Boolean, ByVal codGrano As Long)
            ' Passes Nothing as userState after the eight request values.
            Me.lsgAsociarAContratoAsync(auth, coe, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub lsgAsociarAContratoAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal nroContrato As String, ByVal cuitComprador As Long, ByVal cuitVendedor As Long, ByVal cuitCorredor As Long, ByVal cuitCorredorSpecified As Boolean, ByVal codGrano As Long, ByVal userState As Object)
            ' Creates the lsgAsociarAContrato callback on first use only.
            If (Me.lsgAsociarAContratoOperationCompleted Is Nothing) Then
                ' Targets OnlsgAsociarAContratoOperationCompleted.
                Me.lsgAsociarAContratoOperationCompleted = AddressOf Me.OnlsgAsociarAContratoOperationCompleted
            End If
            ' Same eight values, in the same coe-first order as the blocking call.
            Me.InvokeAsync("lsgAsociarAContrato", New Object() {auth, coe, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano}, Me.lsgAsociarAContratoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once for each finished lsgAsociarAContrato request.
        ''' </summary>
        Private Sub OnlsgAsociarAContratoOperationCompleted(ByVal arg As Object)
            ' Bails out early when no code listens to lsgAsociarAContratoCompleted.
            If (Not (Me.lsgAsociarAContratoCompletedEvent) Is Nothing) Then
                ' Unpacks the base-class completion object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event with the full result array and status.
                RaiseEvent lsgAsociarAContratoCompleted(Me, New lsgAsociarAContratoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lsgConsultarXContrato", RequestElementName:="lsgConsultarXContratoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="lsgConsultarXContratoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lsgConsultarXContrato(<System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")> ByVal nroContrato As String, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitComprador As Long, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitVendedor As Long, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitCorredor As Long, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitCorredorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codGrano As Long) As <System.Xml.Serialization.XmlElementAttribute("liqPorContratoCons", [Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqPorContratoConsReturnType
            ' Seven values are sent: the same contract-identifying fields as lsgAsociarAContrato
            ' but without coe. The reply comes from the liqPorContratoCons element instead of
            ' oReturn, and its type differs from the other contract operations.
            Dim results() As Object = Me.Invoke("lsgConsultarXContrato", New Object() {auth, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano})
            ' First reply part cast to LpgLiqPorContratoConsReturnType.
            Return CType(results(0),LpgLiqPorContratoConsReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub lsgConsultarXContratoAsync(ByVal auth As LpgAuthType, ByVal nroContrato As String, ByVal cuitComprador As Long, ByVal cuitVendedor As Long, ByVal cuitCorredor As Long, ByVal cuitCorredorSpecified As Boolean, ByVal codGrano As Long)
            ' Stateless overload, forwarding the seven values.
            Me.lsgConsultarXContratoAsync(auth, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub lsgConsultarXContratoAsync(ByVal auth As LpgAuthType, ByVal nroContrato As String, ByVal cuitComprador As Long, ByVal cuitVendedor As Long, ByVal cuitCorredor As Long, ByVal cuitCorredorSpecified As Boolean, ByVal codGrano As Long, ByVal userState As Object)
            ' Lazy per-operation callback creation for lsgConsultarXContrato.
            If (Me.lsgConsultarXContratoOperationCompleted Is Nothing) Then
                ' Binds the completion handler defined just below.
                Me.lsgConsultarXContratoOperationCompleted = AddressOf Me.OnlsgConsultarXContratoOperationCompleted
            End If
            ' Order matches the blocking call, with cuitCorredorSpecified right after
            ' cuitCorredor.
            Me.InvokeAsync("lsgConsultarXContrato", New Object() {auth, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano}, Me.lsgConsultarXContratoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for lsgConsultarXContrato requests.
        ''' </summary>
        Private Sub OnlsgConsultarXContratoOperationCompleted(ByVal arg As Object)
            ' Nothing is raised without a subscriber.
            If (Not (Me.lsgConsultarXContratoCompletedEvent) Is Nothing) Then
                ' Cast of the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises lsgConsultarXContratoCompleted with unchanged status values.
                RaiseEvent lsgConsultarXContratoCompleted(Me, New lsgConsultarXContratoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/cgAutorizar", RequestElementName:="cgAutorizarReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="cgAutorizarResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cgAutorizar(<System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cabecera As CgCabeceraAutorizarType, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal primaria As CgAutorizarPrimariaType, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal retiroTransferencia As CgAutorizarRetiroTransferenciaType, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal preexistente As CgAutorizarPreexistenteType, <System.Xml.Serialization.XmlElementAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal preexistenteFusion As CgAutorizarPreexistenteFusionType) As <System.Xml.Serialization.XmlElementAttribute("oReturn", [Form]:=System.Xml.Schema.XmlSchemaForm.Unqualified)> CgAutorizarReturnType
            ' Six values are sent: auth, a header, and four section objects of separate types.
            ' Sections left as Nothing are omitted from the request, so a caller can fill only the
            ' sections that apply. The reply is read from oReturn.
            Dim results() As Object = Me.Invoke("cgAutorizar", New Object() {auth, cabecera, primaria, retiroTransferencia, preexistente, preexistenteFusion})
            ' First reply part cast to CgAutorizarReturnType.
            Return CType(results(0),CgAutorizarReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub cgAutorizarAsync(ByVal auth As LpgAuthType, ByVal cabecera As CgCabeceraAutorizarType, ByVal primaria As CgAutorizarPrimariaType, ByVal retiroTransferencia As CgAutorizarRetiroTransferenciaType, ByVal preexistente As CgAutorizarPreexistenteType, ByVal preexistenteFusion As CgAutorizarPreexistenteFusionType)
            ' Passes Nothing as userState after the six values.
            Me.cgAutorizarAsync(auth, cabecera, primaria, retiroTransferencia, preexistente, preexistenteFusion, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub cgAutorizarAsync(ByVal auth As LpgAuthType, ByVal cabecera As CgCabeceraAutorizarType, ByVal primaria As CgAutorizarPrimariaType, ByVal retiroTransferencia As CgAutorizarRetiroTransferenciaType, ByVal preexistente As CgAutorizarPreexistenteType, ByVal preexistenteFusion As CgAutorizarPreexistenteFusionType, ByVal userState As Object)
            ' Creates the cgAutorizar callback once per proxy instance.
            If (Me.cgAutorizarOperationCompleted Is Nothing) Then
                ' Targets OncgAutorizarOperationCompleted.
                Me.cgAutorizarOperationCompleted = AddressOf Me.OncgAutorizarOperationCompleted
            End If
            ' Same six values, in the same order as the blocking call.
            Me.InvokeAsync("cgAutorizar", New Object() {auth, cabecera, primaria, retiroTransferencia, preexistente, preexistenteFusion}, Me.cgAutorizarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for cgAutorizar requests.
        ''' </summary>
        Private Sub OncgAutorizarOperationCompleted(ByVal arg As Object)
            ' Skips raising when cgAutorizarCompleted has no handlers.
            If (Not (Me.cgAutorizarCompletedEvent) Is Nothing) Then
                ' Unpacks the base-class completion object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event with this proxy as sender and the caller's userState.
                RaiseEvent cgAutorizarCompleted(Me, New cgAutorizarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
    End Class
    
End Namespace
