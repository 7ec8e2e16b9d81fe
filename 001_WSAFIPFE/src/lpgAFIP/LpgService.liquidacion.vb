' Exposes the operations of the wslpg SOAP service as methods of a SOAP HTTP client. The
' operations cover lookups of deduction types, grain types, grades and campaigns, queries and
' annulment by number, and two kinds of adjustment. Each operation has a blocking form that hands
' its name and a positional argument array to Invoke, then casts the first returned object to the
' operation's reply type. Each also has event-based asynchronous forms that cache one completion
' delegate per operation in an instance field and pass it to InvokeAsync. That delegate later
' turns the library's completion arguments into an operation-specific event. Every operation takes
' the same authentication object as its first argument, so callers can build it once and reuse it.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lpgAFIP
    
    Partial Public Class LpgService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The attribute fixes the SOAPAction header and the wrapper elements. Wrapped style puts
        ''' the auth parameter inside a request element with the given name and namespace, and the
        ''' reply is read from the named response element. Literal use writes plain schema XML with
        ''' no SOAP-encoding type attributes. Unqualified form writes the auth element and the
        ''' tipoDeduccionReturn element without a namespace. Renaming any of these strings changes
        ''' the XML on the wire, not just the .NET surface.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/tipoDeduccionConsultar", RequestElementName:="tipoDeduccionReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="tipoDeduccionResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tipoDeduccionConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType) As <System.Xml.Serialization.XmlElementAttribute("tipoDeduccionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgTipoDeduccionReturnType
            ' Invoke finds this method's metadata through the name string and serializes the array
            ' positionally against the method's parameters. The string must therefore equal the
            ' method name, and the array must follow the signature's order. A SOAP fault returned
            ' by the server is thrown here as a SoapException rather than returned as a value.
            Dim results() As Object = Me.Invoke("tipoDeduccionConsultar", New Object() {auth})
            ' Invoke returns the return value at index 0, followed by any out or ByRef parameters.
            ' This method has none, so only index 0 is read and cast to the declared reply type.
            Return CType(results(0),LpgTipoDeduccionReturnType)
        End Function
        
        ''' <summary>
        ''' This overload lets callers skip the user state.
        ''' </summary>
        Public Overloads Sub tipoDeduccionConsultarAsync(ByVal auth As LpgAuthType)
            ' It passes Nothing as the user state, so completion handlers cannot tell overlapping
            ' calls of this operation apart by state.
            Me.tipoDeduccionConsultarAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' This is the full asynchronous form. It returns as soon as the request is queued, and the
        ''' reply arrives later through the tipoDeduccionConsultarCompleted event.
        ''' </summary>
        Public Overloads Sub tipoDeduccionConsultarAsync(ByVal auth As LpgAuthType, ByVal userState As Object)
            ' The delegate is built on the first asynchronous call and cached in the field. Later
            ' calls reuse the same instance instead of allocating a new one each time.
            If (Me.tipoDeduccionConsultarOperationCompleted Is Nothing) Then
                Me.tipoDeduccionConsultarOperationCompleted = AddressOf Me.OntipoDeduccionConsultarOperationCompleted
            End If
            ' InvokeAsync takes the same name and argument array as the blocking call, plus the
            ' cached callback. It carries userState through to the completion arguments so the
            ' caller can match each reply to its request.
            Me.InvokeAsync("tipoDeduccionConsultar", New Object() {auth}, Me.tipoDeduccionConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync calls this method when the exchange ends, whether it succeeded, failed or
        ''' was cancelled. The callback runs through the synchronization context captured when the
        ''' call started, so UI subscribers are raised on their own thread.
        ''' </summary>
        Private Sub OntipoDeduccionConsultarOperationCompleted(ByVal arg As Object)
            ' The Event-suffixed field is the hidden backing delegate of the Visual Basic event.
            ' With no subscriber it is Nothing, and the finished reply is dropped rather than kept
            ' for later.
            If (Not (Me.tipoDeduccionConsultarCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes its callback an InvokeCompletedEventArgs typed as Object, so
                ' it is cast back here to reach the results, error, cancellation flag and user
                ' state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values are forwarded unchanged. Subscribers should check Error and
                ' Cancelled before reading the result.
                RaiseEvent tipoDeduccionConsultarCompleted(Me, New tipoDeduccionConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same shape as the deduction lookup, with only auth in the request. The
        ''' wrappers are tipoGranoReq and tipoGranoResp, and the reply element is tipoGranoReturn.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/tipoGranoConsultar", RequestElementName:="tipoGranoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="tipoGranoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tipoGranoConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType) As <System.Xml.Serialization.XmlElementAttribute("tipoGranoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgTipoGranoReturnType
            ' The name string must stay identical to the method name for Invoke to find the
            ' attribute above.
            Dim results() As Object = Me.Invoke("tipoGranoConsultar", New Object() {auth})
            ' Index 0 holds the deserialized tipoGranoReturn element.
            Return CType(results(0),LpgTipoGranoReturnType)
        End Function
        
        ''' <summary>
        ''' This overload passes no user state.
        ''' </summary>
        Public Overloads Sub tipoGranoConsultarAsync(ByVal auth As LpgAuthType)
            Me.tipoGranoConsultarAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' The grain-type request is sent asynchronously with a completion delegate cached per
        ''' operation.
        ''' </summary>
        Public Overloads Sub tipoGranoConsultarAsync(ByVal auth As LpgAuthType, ByVal userState As Object)
            ' The field is separate from the one for deduction types. The two operations can run
            ' at the same time, and each completes into its own event.
            If (Me.tipoGranoConsultarOperationCompleted Is Nothing) Then
                Me.tipoGranoConsultarOperationCompleted = AddressOf Me.OntipoGranoConsultarOperationCompleted
            End If
            ' The argument array matches the blocking call exactly, so both forms send identical
            ' XML.
            Me.InvokeAsync("tipoGranoConsultar", New Object() {auth}, Me.tipoGranoConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OntipoGranoConsultarOperationCompleted(ByVal arg As Object)
            ' If nothing is subscribed to tipoGranoConsultarCompleted, the reply is discarded.
            If (Not (Me.tipoGranoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent tipoGranoConsultarCompleted(Me, New tipoGranoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The wrapper names (gradoReferenciaReq, gradoReferenciaResp and gradoRefReturn) do not
        ''' follow the method name. The XML element names come only from these attribute values, so
        ''' the method can be renamed without changing the wire format as long as the name strings
        ''' below change with it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/codigoGradoReferenciaConsultar", RequestElementName:="gradoReferenciaReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="gradoReferenciaResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function codigoGradoReferenciaConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType) As <System.Xml.Serialization.XmlElementAttribute("gradoRefReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgGradoRefReturnType
            ' This is the only place the operation name is repeated, and it must match the method
            ' declaration.
            Dim results() As Object = Me.Invoke("codigoGradoReferenciaConsultar", New Object() {auth})
            Return CType(results(0),LpgGradoRefReturnType)
        End Function
        
        ''' <summary>
        ''' This overload passes no user state.
        ''' </summary>
        Public Overloads Sub codigoGradoReferenciaConsultarAsync(ByVal auth As LpgAuthType)
            Me.codigoGradoReferenciaConsultarAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' The grade-reference lookup is sent asynchronously.
        ''' </summary>
        Public Overloads Sub codigoGradoReferenciaConsultarAsync(ByVal auth As LpgAuthType, ByVal userState As Object)
            ' The completion delegate is created lazily, once per client instance.
            If (Me.codigoGradoReferenciaConsultarOperationCompleted Is Nothing) Then
                Me.codigoGradoReferenciaConsultarOperationCompleted = AddressOf Me.OncodigoGradoReferenciaConsultarOperationCompleted
            End If
            Me.InvokeAsync("codigoGradoReferenciaConsultar", New Object() {auth}, Me.codigoGradoReferenciaConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This converts the library's completion arguments into the grade-reference event.
        ''' </summary>
        Private Sub OncodigoGradoReferenciaConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.codigoGradoReferenciaConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The constructor receives the result array, error, cancellation flag and state in
                ' that order.
                RaiseEvent codigoGradoReferenciaConsultarCompleted(Me, New codigoGradoReferenciaConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the first operation with a second parameter. codGrano is a Long, a value type,
        ''' so it is always written into the request and cannot be left out. A value of 0 is sent as
        ''' a literal 0 rather than omitted.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/codigoGradoEntregadoXTipoGranoConsultar", RequestElementName:="gradoEntregadoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="gradoEntregadoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function codigoGradoEntregadoXTipoGranoConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codGrano As Long) As <System.Xml.Serialization.XmlElementAttribute("gradoEntReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgGradoEntReturnType
            ' The order auth, then codGrano, follows the signature. Invoke maps the array by
            ' position, so swapping the entries would misplace the values.
            Dim results() As Object = Me.Invoke("codigoGradoEntregadoXTipoGranoConsultar", New Object() {auth, codGrano})
            ' The reply comes from the gradoEntReturn element.
            Return CType(results(0),LpgGradoEntReturnType)
        End Function
        
        ''' <summary>
        ''' This overload forwards codGrano unchanged and passes Nothing as the user state.
        ''' </summary>
        Public Overloads Sub codigoGradoEntregadoXTipoGranoConsultarAsync(ByVal auth As LpgAuthType, ByVal codGrano As Long)
            Me.codigoGradoEntregadoXTipoGranoConsultarAsync(auth, codGrano, Nothing)
        End Sub
        
        ''' <summary>
        ''' The same argument order as the blocking form is used, with userState last so the
        ''' completion event can echo it.
        ''' </summary>
        Public Overloads Sub codigoGradoEntregadoXTipoGranoConsultarAsync(ByVal auth As LpgAuthType, ByVal codGrano As Long, ByVal userState As Object)
            ' The cached delegate is shared by all asynchronous calls of this operation on this
            ' instance.
            If (Me.codigoGradoEntregadoXTipoGranoConsultarOperationCompleted Is Nothing) Then
                Me.codigoGradoEntregadoXTipoGranoConsultarOperationCompleted = AddressOf Me.OncodigoGradoEntregadoXTipoGranoConsultarOperationCompleted
            End If
            Me.InvokeAsync("codigoGradoEntregadoXTipoGranoConsultar", New Object() {auth, codGrano}, Me.codigoGradoEntregadoXTipoGranoConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This raises the grade-delivered event. Subscribers receive the reply for whichever
        ''' codGrano they sent, matched by userState if they supplied one.
        ''' </summary>
        Private Sub OncodigoGradoEntregadoXTipoGranoConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.codigoGradoEntregadoXTipoGranoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent codigoGradoEntregadoXTipoGranoConsultarCompleted(Me, New codigoGradoEntregadoXTipoGranoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The campaign lookup sends only auth and reads the campaniaReturn element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/campaniasConsultar", RequestElementName:="campaniaReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="campaniaResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function campaniasConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType) As <System.Xml.Serialization.XmlElementAttribute("campaniaReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgCampaniaReturnType
            ' The operation name must match the method name.
            Dim results() As Object = Me.Invoke("campaniasConsultar", New Object() {auth})
            Return CType(results(0),LpgCampaniaReturnType)
        End Function
        
        ''' <summary>
        ''' This overload passes no user state.
        ''' </summary>
        Public Overloads Sub campaniasConsultarAsync(ByVal auth As LpgAuthType)
            Me.campaniasConsultarAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' The campaign lookup is sent asynchronously.
        ''' </summary>
        Public Overloads Sub campaniasConsultarAsync(ByVal auth As LpgAuthType, ByVal userState As Object)
            ' The delegate field is initialised once per client instance.
            If (Me.campaniasConsultarOperationCompleted Is Nothing) Then
                Me.campaniasConsultarOperationCompleted = AddressOf Me.OncampaniasConsultarOperationCompleted
            End If
            Me.InvokeAsync("campaniasConsultar", New Object() {auth}, Me.campaniasConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handles completion of the campaign lookup.
        ''' </summary>
        Private Sub OncampaniasConsultarOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the reply is dropped here.
            If (Not (Me.campaniasConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent campaniasConsultarCompleted(Me, New campaniasConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' pdfSpecified carries XmlIgnore, so it is never written as an element of its own. Under
        ''' the XmlSerializer Specified convention it instead decides whether the pdf element is
        ''' written at all. With pdfSpecified set to False, the pdf value is ignored and the request
        ''' carries only auth and coe. With True, pdf is serialized after coe.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/liquidacionXCoeConsultar", RequestElementName:="liqConsXCoeReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="liqConsXCoeResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function liquidacionXCoeConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coe As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal pdf As LpgSiNoType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal pdfSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("liqConsReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqConsReturnType
            ' pdfSpecified must stay in the array at its position in the signature even though it
            ' never appears in the XML. Invoke maps arguments positionally, and the serializer
            ' reads the flag from this slot.
            Dim results() As Object = Me.Invoke("liquidacionXCoeConsultar", New Object() {auth, coe, pdf, pdfSpecified})
            ' The reply type is the same as for the query by order number, so one handler can
            ' process both.
            Return CType(results(0),LpgLiqConsReturnType)
        End Function
        
        ''' <summary>
        ''' This overload adds no user state and passes all four call arguments through, including
        ''' the pdfSpecified flag.
        ''' </summary>
        Public Overloads Sub liquidacionXCoeConsultarAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal pdf As LpgSiNoType, ByVal pdfSpecified As Boolean)
            Me.liquidacionXCoeConsultarAsync(auth, coe, pdf, pdfSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' The asynchronous form keeps the same Specified rule. If pdfSpecified is False, the pdf
        ''' value passed here has no effect on the request.
        ''' </summary>
        Public Overloads Sub liquidacionXCoeConsultarAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal pdf As LpgSiNoType, ByVal pdfSpecified As Boolean, ByVal userState As Object)
            If (Me.liquidacionXCoeConsultarOperationCompleted Is Nothing) Then
                Me.liquidacionXCoeConsultarOperationCompleted = AddressOf Me.OnliquidacionXCoeConsultarOperationCompleted
            End If
            Me.InvokeAsync("liquidacionXCoeConsultar", New Object() {auth, coe, pdf, pdfSpecified}, Me.liquidacionXCoeConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This delivers the reply of the query by coe to the liquidacionXCoeConsultarCompleted
        ''' subscribers.
        ''' </summary>
        Private Sub OnliquidacionXCoeConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.liquidacionXCoeConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent liquidacionXCoeConsultarCompleted(Me, New liquidacionXCoeConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The record is identified by ptoEmision and nroOrden instead of coe. The reply uses the
        ''' same liqConsReturn element and LpgLiqConsReturnType as the query by coe. Both numbers
        ''' are Long values and are always sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/liquidacionXNroOrdenConsultar", RequestElementName:="liqConsXNroOrdenReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="liqConsXNroOrdenResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function liquidacionXNroOrdenConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ptoEmision As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroOrden As Long) As <System.Xml.Serialization.XmlElementAttribute("liqConsReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqConsReturnType
            ' The order auth, ptoEmision, nroOrden must follow the signature for the positional
            ' mapping.
            Dim results() As Object = Me.Invoke("liquidacionXNroOrdenConsultar", New Object() {auth, ptoEmision, nroOrden})
            Return CType(results(0),LpgLiqConsReturnType)
        End Function
        
        ''' <summary>
        ''' This overload forwards both numbers with no user state.
        ''' </summary>
        Public Overloads Sub liquidacionXNroOrdenConsultarAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long, ByVal nroOrden As Long)
            Me.liquidacionXNroOrdenConsultarAsync(auth, ptoEmision, nroOrden, Nothing)
        End Sub
        
        ''' <summary>
        ''' Supplying a distinct userState lets a subscriber tell which ptoEmision and nroOrden pair
        ''' a given reply belongs to.
        ''' </summary>
        Public Overloads Sub liquidacionXNroOrdenConsultarAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long, ByVal nroOrden As Long, ByVal userState As Object)
            ' The completion delegate is cached on first use.
            If (Me.liquidacionXNroOrdenConsultarOperationCompleted Is Nothing) Then
                Me.liquidacionXNroOrdenConsultarOperationCompleted = AddressOf Me.OnliquidacionXNroOrdenConsultarOperationCompleted
            End If
            Me.InvokeAsync("liquidacionXNroOrdenConsultar", New Object() {auth, ptoEmision, nroOrden}, Me.liquidacionXNroOrdenConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This raises the event for the query by order number.
        ''' </summary>
        Private Sub OnliquidacionXNroOrdenConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.liquidacionXNroOrdenConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments wrap the same LpgLiqConsReturnType as the query by coe.
                RaiseEvent liquidacionXNroOrdenConsultarCompleted(Me, New liquidacionXNroOrdenConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This takes only ptoEmision and returns the last order number recorded for it, read from
        ''' the liqUltNroOrdenReturn element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/liquidacionUltimoNroOrdenConsultar", RequestElementName:="liqUltNroOrdenReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="liqUltNroOrdenResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function liquidacionUltimoNroOrdenConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ptoEmision As Long) As <System.Xml.Serialization.XmlElementAttribute("liqUltNroOrdenReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqUltNroOrdenReturnType
            ' The array order is auth, then ptoEmision.
            Dim results() As Object = Me.Invoke("liquidacionUltimoNroOrdenConsultar", New Object() {auth, ptoEmision})
            Return CType(results(0),LpgLiqUltNroOrdenReturnType)
        End Function
        
        ''' <summary>
        ''' This overload passes no user state.
        ''' </summary>
        Public Overloads Sub liquidacionUltimoNroOrdenConsultarAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long)
            Me.liquidacionUltimoNroOrdenConsultarAsync(auth, ptoEmision, Nothing)
        End Sub
        
        ''' <summary>
        ''' The lookup is sent asynchronously, with the delegate cached in its own field.
        ''' </summary>
        Public Overloads Sub liquidacionUltimoNroOrdenConsultarAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long, ByVal userState As Object)
            If (Me.liquidacionUltimoNroOrdenConsultarOperationCompleted Is Nothing) Then
                Me.liquidacionUltimoNroOrdenConsultarOperationCompleted = AddressOf Me.OnliquidacionUltimoNroOrdenConsultarOperationCompleted
            End If
            Me.InvokeAsync("liquidacionUltimoNroOrdenConsultar", New Object() {auth, ptoEmision}, Me.liquidacionUltimoNroOrdenConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This raises the last-order-number event for subscribers.
        ''' </summary>
        Private Sub OnliquidacionUltimoNroOrdenConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.liquidacionUltimoNroOrdenConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent liquidacionUltimoNroOrdenConsultarCompleted(Me, New liquidacionUltimoNroOrdenConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The annulment sends auth and the coe to cancel, and reads the anulacionReturn element.
        ''' The blocking form throws SoapException on a SOAP fault, so a failed annulment may
        ''' surface either as an exception or inside the returned object.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/liquidacionAnular", RequestElementName:="anulacionReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="anulacionResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function liquidacionAnular(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coe As Long) As <System.Xml.Serialization.XmlElementAttribute("anulacionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgAnulacionReturnType
            ' The operation name and array order must match the signature.
            Dim results() As Object = Me.Invoke("liquidacionAnular", New Object() {auth, coe})
            Return CType(results(0),LpgAnulacionReturnType)
        End Function
        
        ''' <summary>
        ''' This overload forwards coe with no user state.
        ''' </summary>
        Public Overloads Sub liquidacionAnularAsync(ByVal auth As LpgAuthType, ByVal coe As Long)
            Me.liquidacionAnularAsync(auth, coe, Nothing)
        End Sub
        
        ''' <summary>
        ''' The annulment is sent asynchronously. Any fault arrives later in the event's Error
        ''' instead of being thrown.
        ''' </summary>
        Public Overloads Sub liquidacionAnularAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal userState As Object)
            ' The completion delegate is cached on first use.
            If (Me.liquidacionAnularOperationCompleted Is Nothing) Then
                Me.liquidacionAnularOperationCompleted = AddressOf Me.OnliquidacionAnularOperationCompleted
            End If
            Me.InvokeAsync("liquidacionAnular", New Object() {auth, coe}, Me.liquidacionAnularOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This raises liquidacionAnularCompleted once the annulment exchange ends.
        ''' </summary>
        Private Sub OnliquidacionAnularOperationCompleted(ByVal arg As Object)
            If (Not (Me.liquidacionAnularCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent liquidacionAnularCompleted(Me, New liquidacionAnularCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This sends a base record plus separate credit and debit parts inside the
        ''' ajustarUnificadoReq wrapper. The three parts are reference types with no IsNullable
        ''' setting, so XmlSerializer omits the element of any part passed as Nothing instead of
        ''' writing an empty one.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/liquidacionAjustarUnificado", RequestElementName:="ajustarUnificadoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="ajustarUnificadoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function liquidacionAjustarUnificado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ajusteBase As LpgAjusteUnifBaseType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ajusteCredito As LpgAjusteCreditoType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ajusteDebito As LpgAjusteDebitoType) As <System.Xml.Serialization.XmlElementAttribute("ajusteUnifReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgAjusteUnificadoReturnType
            ' The positional order is base, credit, debit. Swapping credit and debit would send
            ' each under the other's element name.
            Dim results() As Object = Me.Invoke("liquidacionAjustarUnificado", New Object() {auth, ajusteBase, ajusteCredito, ajusteDebito})
            ' The reply is read from the ajusteUnifReturn element.
            Return CType(results(0),LpgAjusteUnificadoReturnType)
        End Function
        
        ''' <summary>
        ''' This overload passes no user state.
        ''' </summary>
        Public Overloads Sub liquidacionAjustarUnificadoAsync(ByVal auth As LpgAuthType, ByVal ajusteBase As LpgAjusteUnifBaseType, ByVal ajusteCredito As LpgAjusteCreditoType, ByVal ajusteDebito As LpgAjusteDebitoType)
            Me.liquidacionAjustarUnificadoAsync(auth, ajusteBase, ajusteCredito, ajusteDebito, Nothing)
        End Sub
        
        ''' <summary>
        ''' The asynchronous form carries the same three parts and the same rule for parts passed as
        ''' Nothing.
        ''' </summary>
        Public Overloads Sub liquidacionAjustarUnificadoAsync(ByVal auth As LpgAuthType, ByVal ajusteBase As LpgAjusteUnifBaseType, ByVal ajusteCredito As LpgAjusteCreditoType, ByVal ajusteDebito As LpgAjusteDebitoType, ByVal userState As Object)
            ' The delegate is cached per client instance.
            If (Me.liquidacionAjustarUnificadoOperationCompleted Is Nothing) Then
                Me.liquidacionAjustarUnificadoOperationCompleted = AddressOf Me.OnliquidacionAjustarUnificadoOperationCompleted
            End If
            Me.InvokeAsync("liquidacionAjustarUnificado", New Object() {auth, ajusteBase, ajusteCredito, ajusteDebito}, Me.liquidacionAjustarUnificadoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This raises liquidacionAjustarUnificadoCompleted with the reply, error, cancellation
        ''' flag and state.
        ''' </summary>
        Private Sub OnliquidacionAjustarUnificadoOperationCompleted(ByVal arg As Object)
            If (Not (Me.liquidacionAjustarUnificadoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent liquidacionAjustarUnificadoCompleted(Me, New liquidacionAjustarUnificadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The contract adjustment uses its own base type, but the credit and debit parameters
        ''' share LpgAjustePorImporteType. Swapping the two arguments therefore still compiles, yet
        ''' each value is sent under the other's element name. Parts passed as Nothing are omitted,
        ''' as in the unified adjustment.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/liquidacionAjustarContrato", RequestElementName:="ajustarContratoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="ajustarContratoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function liquidacionAjustarContrato(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ajusteBase As LpgAjusteContratoBaseType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ajusteCredito As LpgAjustePorImporteType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ajusteDebito As LpgAjustePorImporteType) As <System.Xml.Serialization.XmlElementAttribute("ajusteContratoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgAjusteContratoReturnType
            ' The argument array must keep base, credit and debit in signature order, because
            ' Invoke relies on position alone.
            Dim results() As Object = Me.Invoke("liquidacionAjustarContrato", New Object() {auth, ajusteBase, ajusteCredito, ajusteDebito})
            ' The reply is read from the ajusteContratoReturn element.
            Return CType(results(0),LpgAjusteContratoReturnType)
        End Function
        
        ''' <summary>
        ''' This convenience overload sends the contract adjustment asynchronously without a user
        ''' state.
        ''' </summary>
        Public Overloads Sub liquidacionAjustarContratoAsync(ByVal auth As LpgAuthType, ByVal ajusteBase As LpgAjusteContratoBaseType, ByVal ajusteCredito As LpgAjustePorImporteType, ByVal ajusteDebito As LpgAjustePorImporteType)
            ' It passes the four call arguments through unchanged and supplies Nothing as the user
            ' state for the completion event.
            Me.liquidacionAjustarContratoAsync(auth, ajusteBase, ajusteCredito, ajusteDebito, Nothing)
        End Sub
        
    End Class
    
End Namespace
