' Wraps operations of a remote SOAP service as typed methods on a web-service client proxy, each
' offered as a blocking call and as an event-based asynchronous call. A blocking method passes its
' own name and an argument array to Invoke. Invoke serializes the arguments using the attributes
' on that method and returns the deserialized response child as the first item of a results array.
' Each asynchronous pair forwards to InvokeAsync with a completion callback that is cached in a
' field per operation. That callback turns the library's InvokeCompletedEventArgs into an event
' for that one operation, with its own typed arguments.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lpgAFIPTest
    
    Partial Public Class LpgService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/tipoDeduccionConsultar", RequestElementName:="tipoDeduccionReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="tipoDeduccionResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tipoDeduccionConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType) As <System.Xml.Serialization.XmlElementAttribute("tipoDeduccionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgTipoDeduccionReturnType
            ' Invoke finds the serialization metadata by matching this string against the
            ' attributed methods of the proxy type, so it must stay equal to the enclosing
            ' method's name. With the wrapped literal style, auth becomes an unqualified child of
            ' tipoDeduccionReq. A SOAP fault from the server is thrown here as an exception rather
            ' than returned.
            Dim results() As Object = Me.Invoke("tipoDeduccionConsultar", New Object() {auth})
            ' The reply element tipoDeduccionResp holds a single child, tipoDeduccionReturn, which
            ' the serializer has already turned into results(0). CType only narrows the Object
            ' reference to the declared type; no conversion of data happens here.
            Return CType(results(0),LpgTipoDeduccionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub tipoDeduccionConsultarAsync(ByVal auth As LpgAuthType)
            ' Because this overload passes Nothing as userState, the completed event reports
            ' UserState as Nothing. Callers that start several overlapping requests through it
            ' cannot tell which completion belongs to which request.
            Me.tipoDeduccionConsultarAsync(auth, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub tipoDeduccionConsultarAsync(ByVal auth As LpgAuthType, ByVal userState As Object)
            ' The callback delegate is created on first use and then kept, so later calls on this
            ' proxy instance reuse one delegate instead of building a new one each time.
            If (Me.tipoDeduccionConsultarOperationCompleted Is Nothing) Then
                Me.tipoDeduccionConsultarOperationCompleted = AddressOf Me.OntipoDeduccionConsultarOperationCompleted
            End If
            ' InvokeAsync returns at once. The callback runs later on the synchronization context
            ' that was current when this call started, for example the UI thread of a forms
            ' application. Pending calls are tracked by userState, so a non-null state still in
            ' use by an unfinished call is rejected.
            Me.InvokeAsync("tipoDeduccionConsultar", New Object() {auth}, Me.tipoDeduccionConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the library's completion object and turns it into the operation-specific
        ''' tipoDeduccionConsultarCompleted event.
        ''' </summary>
        Private Sub OntipoDeduccionConsultarOperationCompleted(ByVal arg As Object)
            ' tipoDeduccionConsultarCompletedEvent is the hidden field Visual Basic creates behind
            ' the event. Testing it for Nothing avoids building event arguments when no handler is
            ' attached, and in that case the reply is dropped.
            If (Not (Me.tipoDeduccionConsultarCompletedEvent) Is Nothing) Then
                ' The callback signature only carries Object, so the argument is cast back to the
                ' InvokeCompletedEventArgs that InvokeAsync supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values pass through unchanged. Results is the raw array whose first
                ' item is the reply, Error holds any exception such as a SOAP fault, and Cancelled
                ' reports a CancelAsync for this userState. Handlers should check Error and
                ' Cancelled before reading a result.
                RaiseEvent tipoDeduccionConsultarCompleted(Me, New tipoDeduccionConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/tipoGranoConsultar", RequestElementName:="tipoGranoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="tipoGranoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tipoGranoConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType) As <System.Xml.Serialization.XmlElementAttribute("tipoGranoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgTipoGranoReturnType
            ' Like the other blocking calls, this sends only auth, here wrapped in tipoGranoReq.
            ' Invoke needs the string to match this method's name to find its attributes.
            Dim results() As Object = Me.Invoke("tipoGranoConsultar", New Object() {auth})
            ' The first array item is the tipoGranoReturn child taken from tipoGranoResp.
            Return CType(results(0),LpgTipoGranoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub tipoGranoConsultarAsync(ByVal auth As LpgAuthType)
            ' Forwards with a Nothing state, so the completed event cannot be tied to a particular
            ' call.
            Me.tipoGranoConsultarAsync(auth, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub tipoGranoConsultarAsync(ByVal auth As LpgAuthType, ByVal userState As Object)
            If (Me.tipoGranoConsultarOperationCompleted Is Nothing) Then
                Me.tipoGranoConsultarOperationCompleted = AddressOf Me.OntipoGranoConsultarOperationCompleted
            End If
            ' Each operation has its own cached callback, so a finished tipoGrano request is
            ' routed only to OntipoGranoConsultarOperationCompleted, even while other operations
            ' run on the same proxy.
            Me.InvokeAsync("tipoGranoConsultar", New Object() {auth}, Me.tipoGranoConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OntipoGranoConsultarOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to tipoGranoConsultarCompleted, the asynchronous call still
            ' travels the network but its outcome, including any error, is not seen by anyone.
            If (Not (Me.tipoGranoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments wrap the same Results array, so the reply object is
                ' the one the serializer produced, not a copy made here.
                RaiseEvent tipoGranoConsultarCompleted(Me, New tipoGranoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/codigoGradoReferenciaConsultar", RequestElementName:="gradoReferenciaReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="gradoReferenciaResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function codigoGradoReferenciaConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType) As <System.Xml.Serialization.XmlElementAttribute("gradoRefReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgGradoRefReturnType
            ' The XML names come from the attribute above, not from the method name:
            ' gradoReferenciaReq goes out and gradoRefReturn comes back. Renaming the method alone
            ' leaves the XML unchanged but breaks this lookup string.
            Dim results() As Object = Me.Invoke("codigoGradoReferenciaConsultar", New Object() {auth})
            Return CType(results(0),LpgGradoRefReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub codigoGradoReferenciaConsultarAsync(ByVal auth As LpgAuthType)
            ' Convenience overload that supplies Nothing as the state for the two-argument form.
            Me.codigoGradoReferenciaConsultarAsync(auth, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub codigoGradoReferenciaConsultarAsync(ByVal auth As LpgAuthType, ByVal userState As Object)
            If (Me.codigoGradoReferenciaConsultarOperationCompleted Is Nothing) Then
                Me.codigoGradoReferenciaConsultarOperationCompleted = AddressOf Me.OncodigoGradoReferenciaConsultarOperationCompleted
            End If
            ' Only auth is sent, matching the single parameter of the blocking
            ' codigoGradoReferenciaConsultar. The array passed here must keep that same shape.
            Me.InvokeAsync("codigoGradoReferenciaConsultar", New Object() {auth}, Me.codigoGradoReferenciaConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OncodigoGradoReferenciaConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.codigoGradoReferenciaConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event carries the same four completion values as the other operations,
                ' wrapped in codigoGradoReferenciaConsultarCompletedEventArgs.
                RaiseEvent codigoGradoReferenciaConsultarCompleted(Me, New codigoGradoReferenciaConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/codigoGradoEntregadoXTipoGranoConsultar", RequestElementName:="gradoEntregadoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="gradoEntregadoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function codigoGradoEntregadoXTipoGranoConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codGrano As Long) As <System.Xml.Serialization.XmlElementAttribute("gradoEntReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgGradoEntReturnType
            ' Values are paired with the method's parameters by position, so the array order auth
            ' then codGrano must mirror the signature. For example, codGrano 2 is written as an
            ' unqualified codGrano element with text 2 inside gradoEntregadoReq.
            Dim results() As Object = Me.Invoke("codigoGradoEntregadoXTipoGranoConsultar", New Object() {auth, codGrano})
            ' gradoEntReturn is read out of gradoEntregadoResp and arrives here as the first array
            ' item.
            Return CType(results(0),LpgGradoEntReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub codigoGradoEntregadoXTipoGranoConsultarAsync(ByVal auth As LpgAuthType, ByVal codGrano As Long)
            ' The code value is passed through untouched; only the state is defaulted to Nothing.
            Me.codigoGradoEntregadoXTipoGranoConsultarAsync(auth, codGrano, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub codigoGradoEntregadoXTipoGranoConsultarAsync(ByVal auth As LpgAuthType, ByVal codGrano As Long, ByVal userState As Object)
            If (Me.codigoGradoEntregadoXTipoGranoConsultarOperationCompleted Is Nothing) Then
                Me.codigoGradoEntregadoXTipoGranoConsultarOperationCompleted = AddressOf Me.OncodigoGradoEntregadoXTipoGranoConsultarOperationCompleted
            End If
            ' The asynchronous path builds its array in the same order as the blocking call.
            ' Reordering one without the other would send codGrano where auth is expected.
            Me.InvokeAsync("codigoGradoEntregadoXTipoGranoConsultar", New Object() {auth, codGrano}, Me.codigoGradoEntregadoXTipoGranoConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OncodigoGradoEntregadoXTipoGranoConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.codigoGradoEntregadoXTipoGranoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive codigoGradoEntregadoXTipoGranoConsultarCompletedEventArgs;
                ' codGrano itself is not echoed back, so callers needing it should pass it as
                ' userState.
                RaiseEvent codigoGradoEntregadoXTipoGranoConsultarCompleted(Me, New codigoGradoEntregadoXTipoGranoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/campaniasConsultar", RequestElementName:="campaniaReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="campaniaResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function campaniasConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType) As <System.Xml.Serialization.XmlElementAttribute("campaniaReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgCampaniaReturnType
            ' campaniaReq carries only auth, and the reply child campaniaReturn is mapped to
            ' LpgCampaniaReturnType.
            Dim results() As Object = Me.Invoke("campaniasConsultar", New Object() {auth})
            Return CType(results(0),LpgCampaniaReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub campaniasConsultarAsync(ByVal auth As LpgAuthType)
            ' Overload without state; the event's UserState will be Nothing.
            Me.campaniasConsultarAsync(auth, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub campaniasConsultarAsync(ByVal auth As LpgAuthType, ByVal userState As Object)
            If (Me.campaniasConsultarOperationCompleted Is Nothing) Then
                Me.campaniasConsultarOperationCompleted = AddressOf Me.OncampaniasConsultarOperationCompleted
            End If
            ' Pending asynchronous requests to different operations share one proxy instance. Each
            ' completion is routed through its own callback, not through a shared one.
            Me.InvokeAsync("campaniasConsultar", New Object() {auth}, Me.campaniasConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OncampaniasConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.campaniasConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised only when at least one handler is attached, as tested just
                ' above.
                RaiseEvent campaniasConsultarCompleted(Me, New campaniasConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/liquidacionXCoeConsultar", RequestElementName:="liqConsXCoeReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="liqConsXCoeResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function liquidacionXCoeConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coe As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal pdf As LpgSiNoType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal pdfSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("liqConsReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqConsReturnType
            ' pdfSpecified follows the XmlSerializer Specified convention. It is marked XmlIgnore,
            ' so it is never written itself. When it is False the pdf element is left out even if
            ' pdf holds a value. For example, coe 5 with pdfSpecified False sends only auth and
            ' coe; with True the pdf value is added.
            Dim results() As Object = Me.Invoke("liquidacionXCoeConsultar", New Object() {auth, coe, pdf, pdfSpecified})
            ' The reply child liqConsReturn has the same type as the reply of
            ' liquidacionXNroOrdenConsultar, so both lookups can feed the same handling code.
            Return CType(results(0),LpgLiqConsReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub liquidacionXCoeConsultarAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal pdf As LpgSiNoType, ByVal pdfSpecified As Boolean)
            ' All four request values, including the pdfSpecified flag, are forwarded with Nothing
            ' as the state.
            Me.liquidacionXCoeConsultarAsync(auth, coe, pdf, pdfSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub liquidacionXCoeConsultarAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal pdf As LpgSiNoType, ByVal pdfSpecified As Boolean, ByVal userState As Object)
            If (Me.liquidacionXCoeConsultarOperationCompleted Is Nothing) Then
                Me.liquidacionXCoeConsultarOperationCompleted = AddressOf Me.OnliquidacionXCoeConsultarOperationCompleted
            End If
            ' pdfSpecified must sit right after pdf in this array, just as in the blocking call,
            ' so the serializer can apply it to the pdf element.
            Me.InvokeAsync("liquidacionXCoeConsultar", New Object() {auth, coe, pdf, pdfSpecified}, Me.liquidacionXCoeConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnliquidacionXCoeConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.liquidacionXCoeConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion of a lookup by coe raises liquidacionXCoeConsultarCompleted and no
                ' other event.
                RaiseEvent liquidacionXCoeConsultarCompleted(Me, New liquidacionXCoeConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/liquidacionXNroOrdenConsultar", RequestElementName:="liqConsXNroOrdenReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="liqConsXNroOrdenResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function liquidacionXNroOrdenConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ptoEmision As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroOrden As Long) As <System.Xml.Serialization.XmlElementAttribute("liqConsReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqConsReturnType
            ' ptoEmision and nroOrden are both Long, so swapping them still compiles but sends the
            ' values swapped. The array order must follow the parameter list.
            Dim results() As Object = Me.Invoke("liquidacionXNroOrdenConsultar", New Object() {auth, ptoEmision, nroOrden})
            ' The reply is read from liqConsXNroOrdenResp but uses the same child name and type as
            ' the coe lookup.
            Return CType(results(0),LpgLiqConsReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub liquidacionXNroOrdenConsultarAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long, ByVal nroOrden As Long)
            ' Supplies Nothing as the state; both numbers are forwarded in their original order.
            Me.liquidacionXNroOrdenConsultarAsync(auth, ptoEmision, nroOrden, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub liquidacionXNroOrdenConsultarAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long, ByVal nroOrden As Long, ByVal userState As Object)
            If (Me.liquidacionXNroOrdenConsultarOperationCompleted Is Nothing) Then
                Me.liquidacionXNroOrdenConsultarOperationCompleted = AddressOf Me.OnliquidacionXNroOrdenConsultarOperationCompleted
            End If
            ' The same three values, in the same order as the blocking call, are queued for the
            ' background request.
            Me.InvokeAsync("liquidacionXNroOrdenConsultar", New Object() {auth, ptoEmision, nroOrden}, Me.liquidacionXNroOrdenConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnliquidacionXNroOrdenConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.liquidacionXNroOrdenConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get liquidacionXNroOrdenConsultarCompletedEventArgs carrying the four
                ' completion values.
                RaiseEvent liquidacionXNroOrdenConsultarCompleted(Me, New liquidacionXNroOrdenConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/liquidacionUltimoNroOrdenConsultar", RequestElementName:="liqUltNroOrdenReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="liqUltNroOrdenResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function liquidacionUltimoNroOrdenConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ptoEmision As Long) As <System.Xml.Serialization.XmlElementAttribute("liqUltNroOrdenReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqUltNroOrdenReturnType
            ' Only auth and ptoEmision are sent inside liqUltNroOrdenReq. The reply child
            ' liqUltNroOrdenReturn becomes results(0).
            Dim results() As Object = Me.Invoke("liquidacionUltimoNroOrdenConsultar", New Object() {auth, ptoEmision})
            Return CType(results(0),LpgLiqUltNroOrdenReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub liquidacionUltimoNroOrdenConsultarAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long)
            ' Overload that forwards ptoEmision with a Nothing state.
            Me.liquidacionUltimoNroOrdenConsultarAsync(auth, ptoEmision, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub liquidacionUltimoNroOrdenConsultarAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long, ByVal userState As Object)
            If (Me.liquidacionUltimoNroOrdenConsultarOperationCompleted Is Nothing) Then
                Me.liquidacionUltimoNroOrdenConsultarOperationCompleted = AddressOf Me.OnliquidacionUltimoNroOrdenConsultarOperationCompleted
            End If
            ' The callback is cached in a field of its own, separate from the other operations'
            ' callbacks.
            Me.InvokeAsync("liquidacionUltimoNroOrdenConsultar", New Object() {auth, ptoEmision}, Me.liquidacionUltimoNroOrdenConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnliquidacionUltimoNroOrdenConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.liquidacionUltimoNroOrdenConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Without handlers attached, the completion is dropped here.
                RaiseEvent liquidacionUltimoNroOrdenConsultarCompleted(Me, New liquidacionUltimoNroOrdenConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/liquidacionAnular", RequestElementName:="anulacionReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="anulacionResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function liquidacionAnular(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coe As Long) As <System.Xml.Serialization.XmlElementAttribute("anulacionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgAnulacionReturnType
            ' The coe value goes into anulacionReq next to auth. Any fault the server reports for
            ' that coe is thrown from Invoke, not returned inside anulacionReturn.
            Dim results() As Object = Me.Invoke("liquidacionAnular", New Object() {auth, coe})
            Return CType(results(0),LpgAnulacionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub liquidacionAnularAsync(ByVal auth As LpgAuthType, ByVal coe As Long)
            ' Forwards coe with Nothing as the state.
            Me.liquidacionAnularAsync(auth, coe, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub liquidacionAnularAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal userState As Object)
            If (Me.liquidacionAnularOperationCompleted Is Nothing) Then
                Me.liquidacionAnularOperationCompleted = AddressOf Me.OnliquidacionAnularOperationCompleted
            End If
            ' Because pending calls are tracked by userState, giving each anulment request a
            ' distinct state lets a handler tell which coe finished.
            Me.InvokeAsync("liquidacionAnular", New Object() {auth, coe}, Me.liquidacionAnularOperationCompleted, userState)
        End Sub
        
        Private Sub OnliquidacionAnularOperationCompleted(ByVal arg As Object)
            If (Not (Me.liquidacionAnularCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' liquidacionAnularCompleted is raised with the completion values wrapped in
                ' liquidacionAnularCompletedEventArgs.
                RaiseEvent liquidacionAnularCompleted(Me, New liquidacionAnularCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/liquidacionAjustarUnificado", RequestElementName:="ajustarUnificadoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="ajustarUnificadoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function liquidacionAjustarUnificado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ajusteBase As LpgAjusteUnifBaseType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ajusteCredito As LpgAjusteCreditoType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ajusteDebito As LpgAjusteDebitoType) As <System.Xml.Serialization.XmlElementAttribute("ajusteUnifReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgAjusteUnificadoReturnType
            ' Four objects are serialized in order inside ajustarUnificadoReq. A Nothing
            ' ajusteCredito or ajusteDebito has no IsNullable setting on its attribute, so
            ' XmlSerializer omits that element instead of sending it as nil.
            Dim results() As Object = Me.Invoke("liquidacionAjustarUnificado", New Object() {auth, ajusteBase, ajusteCredito, ajusteDebito})
            ' ajusteUnifReturn from ajustarUnificadoResp is the sole array item used.
            Return CType(results(0),LpgAjusteUnificadoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub liquidacionAjustarUnificadoAsync(ByVal auth As LpgAuthType, ByVal ajusteBase As LpgAjusteUnifBaseType, ByVal ajusteCredito As LpgAjusteCreditoType, ByVal ajusteDebito As LpgAjusteDebitoType)
            ' Passes all three adjustment objects through and sets the state to Nothing.
            Me.liquidacionAjustarUnificadoAsync(auth, ajusteBase, ajusteCredito, ajusteDebito, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub liquidacionAjustarUnificadoAsync(ByVal auth As LpgAuthType, ByVal ajusteBase As LpgAjusteUnifBaseType, ByVal ajusteCredito As LpgAjusteCreditoType, ByVal ajusteDebito As LpgAjusteDebitoType, ByVal userState As Object)
            If (Me.liquidacionAjustarUnificadoOperationCompleted Is Nothing) Then
                Me.liquidacionAjustarUnificadoOperationCompleted = AddressOf Me.OnliquidacionAjustarUnificadoOperationCompleted
            End If
            ' The objects are serialized later, when the request is sent, so mutating them after
            ' this call returns may change what goes over the wire.
            Me.InvokeAsync("liquidacionAjustarUnificado", New Object() {auth, ajusteBase, ajusteCredito, ajusteDebito}, Me.liquidacionAjustarUnificadoOperationCompleted, userState)
        End Sub
        
        Private Sub OnliquidacionAjustarUnificadoOperationCompleted(ByVal arg As Object)
            If (Not (Me.liquidacionAjustarUnificadoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event for the unified adjustment is raised only when a subscriber
                ' exists.
                RaiseEvent liquidacionAjustarUnificadoCompleted(Me, New liquidacionAjustarUnificadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/liquidacionAjustarContrato", RequestElementName:="ajustarContratoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="ajustarContratoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function liquidacionAjustarContrato(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ajusteBase As LpgAjusteContratoBaseType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ajusteCredito As LpgAjustePorImporteType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ajusteDebito As LpgAjustePorImporteType) As <System.Xml.Serialization.XmlElementAttribute("ajusteContratoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgAjusteContratoReturnType
            ' ajusteCredito and ajusteDebito share LpgAjustePorImporteType, so only their position
            ' in this array decides which element each becomes. Swapped arguments compile and are
            ' sent swapped.
            Dim results() As Object = Me.Invoke("liquidacionAjustarContrato", New Object() {auth, ajusteBase, ajusteCredito, ajusteDebito})
            ' ajusteContratoReturn is read from ajustarContratoResp and narrowed to
            ' LpgAjusteContratoReturnType.
            Return CType(results(0),LpgAjusteContratoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub liquidacionAjustarContratoAsync(ByVal auth As LpgAuthType, ByVal ajusteBase As LpgAjusteContratoBaseType, ByVal ajusteCredito As LpgAjustePorImporteType, ByVal ajusteDebito As LpgAjustePorImporteType)
            ' Forwards the three contract adjustment objects with Nothing as the state, keeping
            ' credit before debit as in the blocking call.
            Me.liquidacionAjustarContratoAsync(auth, ajusteBase, ajusteCredito, ajusteDebito, Nothing)
        End Sub
        
    End Class
    
End Namespace
